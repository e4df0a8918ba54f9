''' <summary>
''' Finds repeated strings in an array three ways, each walking it in order so the first occurrence
''' counts as the original. DistinctStringArray compares with case, while MarkDuplicates and
''' MarkUnique use Collection keys, which ignore case.
''' </summary>
Module UniqueValues

   Public Function DistinctStringArray(ByRef OrigArray As String()) As String()
      Dim i As Integer
      Dim results As String()
      Dim resultCol As ArrayList = New ArrayList()


      ReDim results(0)

      'check for duplicates
      For i = 0 To OrigArray.Length - 1
         If Not resultCol.Contains(OrigArray(i)) Then
            resultCol.Add(OrigArray(i))
         End If
      Next

      'load results using buit-in array stuff
      ReDim results(resultCol.Count - 1)
      For i = 0 To resultCol.Count - 1
         results(i) = CType(resultCol.Item(i), String)
      Next

      DistinctStringArray = results

   End Function


   Public Sub MarkDuplicates(ByVal sOrigArray As String(), ByRef bMarkDuplicates As Boolean())

      Dim i As Integer
      Dim col As Collection = New Collection()

      ReDim bMarkDuplicates(sOrigArray.Length - 1)

      For i = 0 To sOrigArray.Length - 1
         Try
            ' A repeated key makes Add throw, and the Catch turns that into a mark: {"a","B","b"}
            ' gives {False, False, True}.
            col.Add(sOrigArray(i), sOrigArray(i))
            bMarkDuplicates(i) = False
         Catch
            bMarkDuplicates(i) = True
         End Try
      Next

   End Sub

   Public Sub MarkUnique(ByVal sOrigArray As String(), ByRef bMarkUnique As Boolean())

      Dim i As Integer
      Dim col As Collection = New Collection()

      ReDim bMarkUnique(sOrigArray.Length - 1)

      For i = 0 To sOrigArray.Length - 1
         Try
            ' Only first occurrences get True, so a value that appears twice still has one True
            ' entry.
            col.Add(sOrigArray(i), sOrigArray(i))
            bMarkUnique(i) = True
         Catch
            bMarkUnique(i) = False
         End Try
      Next

   End Sub

End Module
