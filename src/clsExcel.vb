Option Strict Off

''' <summary>
''' Reads a column of a worksheet from a running Excel, late bound to its object model.
''' </summary>
Public Class clsExcel
    Private oExcel As Object
    Private oWorkbook As Object
    Private oSheet As Object

    ''' <summary>
    ''' Attaches to the running Excel, else starts one. 1 when Excel is held, 0 when none can be had.
    ''' </summary>
    Public Function ConnectToExcel(ByVal bVisible As Boolean) As Integer
        Try
            oExcel = GetObject(, "Excel.Application")
        Catch
            Try
                oExcel = CreateObject("Excel.Application")
            Catch
                oExcel = Nothing
                Return 0
            End Try
        End Try
        oExcel.Visible = bVisible
        Return 1
    End Function

    Public Function GetAllWorkbooks() As Object()
        Dim oWorkbooks As New List(Of Object)

        For Each oBook As Object In oExcel.Workbooks
            oWorkbooks.Add(oBook)
        Next
        Return oWorkbooks.ToArray()
    End Function

    ''' <summary>
    ''' Activates the open workbook with this Name or FullName and takes its active sheet.
    ''' </summary>
    Public Function GetWorkbookAndActiveSheet(ByVal sName As String) As Boolean
        For Each oBook As Object In oExcel.Workbooks
            If oBook.Name = sName Or oBook.FullName = sName Then
                oWorkbook = oBook
                oWorkbook.Activate()
                oSheet = oWorkbook.ActiveSheet
                Return True
            End If
        Next
        MsgBox("The workbook " & sName & " is not open in Excel!")
        Return False
    End Function

    ''' <summary>
    ''' Takes a worksheet of the active workbook, by name when one is given, else by number.
    ''' </summary>
    Public Function GetSheet(ByVal iSheetNumber As Short, ByVal sSheetName As String) As Boolean
        Try
            If sSheetName <> "" Then
                oSheet = oWorkbook.Worksheets(sSheetName)
            Else
                oSheet = oWorkbook.Worksheets(iSheetNumber)
            End If
            Return True
        Catch
            MsgBox("The workbook has no sheet " & IIf(sSheetName <> "", sSheetName, iSheetNumber.ToString) & "!")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends the column's values after sData(0), from the start row to the last row, or to the
    ''' last used row when iLastRow is 0. An empty cell gives Nothing.
    ''' </summary>
    Public Sub ReadColumn(ByVal sColumn As String, ByRef sData As String(), ByVal iStartRow As Integer, ByVal iLastRow As Integer)
        If iLastRow = 0 Then
            iLastRow = oSheet.UsedRange.Row + oSheet.UsedRange.Rows.Count - 1
        End If

        For iRow As Integer = iStartRow To iLastRow
            Dim oValue As Object = oSheet.Range(sColumn & iRow).Value
            ReDim Preserve sData(sData.Length)
            sData(sData.Length - 1) = If(oValue Is Nothing, Nothing, CStr(oValue))
        Next
    End Sub

    Public Sub ColorInterior(ByVal iRow As Integer, ByVal sColumn As String, ByVal iColorIndex As Integer)
        oSheet.Range(sColumn & iRow).Interior.ColorIndex = iColorIndex
    End Sub

End Class
