Imports ClosedXML.Excel
Imports Print_File_Manager

''' <summary>
''' Each test drives Form1 through Ui: Answer handles the dialogs it opens, Messages holds the
''' message box texts shown, and Spooled lists the jobs as printer/number-name.
''' </summary>
Public Class ExcelTests

    ''' <summary>
    ''' A workbook in the test's folder (where the Excel stand-in opens it) whose column B holds a
    ''' header, then the values; Nothing leaves a cell empty.
    ''' </summary>
    Private Shared Function MakeWorkbook(ByVal ui As Ui, ByVal sName As String, ParamArray values() As String) As String
        Dim sPath As String = Path.Combine(ui.Folder, sName)
        Using oBook As New XLWorkbook()
            Dim oSheet As IXLWorksheet = oBook.AddWorksheet("Sheet1")
            ' The header takes row 1, so the values start at row 2, the start row that SendList
            ' enters.
            oSheet.Cell("B1").Value = "File"
            For i As Integer = 0 To values.Length - 1
                ' A Nothing value leaves the cell unwritten, so reading it back gives Nothing.
                If values(i) IsNot Nothing Then oSheet.Cell(i + 2, 2).Value = values(i)
            Next
            ' The Using disposes the workbook once it is saved, so the file can be opened again.
            oBook.SaveAs(sPath)
        End Using
        Return sPath
    End Function

    ''' <summary>
    ''' Picks the workbook that ends with this name in the Select Excel File dialog.
    ''' </summary>
    Private Shared Function ChooseWorkbook(ByVal oDialog As Form, ByVal sName As String, Optional ByVal listed As List(Of String) = Nothing) As Boolean
        ' Any other dialog gives False, so a caller can chain another handler with OrElse.
        Dim oFound As FormFoundExelFiles = TryCast(oDialog, FormFoundExelFiles)
        If oFound Is Nothing Then Return False
        listed?.AddRange(oFound.lstWorkbooks.Items.Cast(Of String)())
        ' The dialog lists full paths, so the name is matched by its ending; First throws, and the
        ' test fails, when no entry matches.
        oFound.lstWorkbooks.SelectedItem = oFound.lstWorkbooks.Items.Cast(Of String)().First(Function(s) s.EndsWith(sName))
        Ui.Click(oFound, "OK")
        Return True
    End Function

    ' Chooses the workbook and column B from row 2, then sends.
    Private Shared Sub SendList(ByVal f As Form1, ByVal oOption As RadioButton)
        ' The order matters: the printer and the list tab come first, then the workbook, the
        ' option, column B and row 2, and Send last.
        f.lstPlotDevices.SelectedItem = "Plotter1"
        f.TabControl1.SelectedIndex = 1
        f.btnSelectExcelFile.PerformClick()
        oOption.Checked = True
        f.txtReadLookUpColumn.Text = "B"
        f.txtReadStartAtRow.Text = "2"
        f.btnPlot.PerformClick()
    End Sub

    <Fact>
    Public Sub SelectExcelFileListsOpenWorkbooksAndTakesTheChosenOne()
        Using ui As New Ui()
            Dim sOne As String = MakeWorkbook(ui, "one.xlsx")
            Dim sTwo As String = MakeWorkbook(ui, "two.xlsx")
            Dim listed As New List(Of String)
            ui.Answer = Function(d) ChooseWorkbook(d, "two.xlsx", listed)
            ui.Run(Sub(f)
                       f.TabControl1.SelectedIndex = 1
                       f.btnSelectExcelFile.PerformClick()
                       Assert.Equal(sTwo, f.txtReadDataFromFile.Text)
                   End Sub)
            ' Sorted because the order in which the folder's files are enumerated is not fixed.
            Assert.Equal({sOne, sTwo}, listed.OrderBy(Function(s) s))
        End Using
    End Sub

    <Fact>
    Public Sub ListedFilesPrintOnceAndBlankCellsAreMarkedRed()
        Using ui As New Ui()
            Dim sA As String = ui.MakeFile("files/a.plt")
            Dim sB As String = ui.MakeFile("files/b.plt")
            ' Column B gets a in B2 and again in B4, b in B3, nothing in B5 and, in B6, the path
            ' of a file never made.
            Dim sList As String = MakeWorkbook(ui, "list.xlsx", sA, sB, sA, Nothing, Path.Combine(ui.Folder, "missing.plt"))
            ui.Answer = Function(d) ChooseWorkbook(d, "list.xlsx")
            ui.Run(Sub(f) SendList(f, f.optFileLocationInExcel))
            Assert.Equal({"Finished processing: 2 files" & vbLf & "Skipped: 2"}, ui.Messages)
            Assert.Equal({"Plotter1/00001-a.plt", "Plotter1/00002-b.plt"}, ui.Spooled())
            Using oBook As New XLWorkbook(sList)
                Dim oSheet As IXLWorksheet = oBook.Worksheet(1)
                ' Red is Excel colour index 3, which the workbook stores as indexed colour 3 + 7 =
                ' 10.
                Assert.Equal(XLColor.Red.Color.ToArgb(), oSheet.Cell("B5").Style.Fill.BackgroundColor.Color.ToArgb())
                ' The repeated a in B4 gets no fill at all.
                Assert.Equal(XLFillPatternValues.None, oSheet.Cell("B4").Style.Fill.PatternType)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub BareNamesPrintFromTheChosenFolder()
        Using ui As New Ui()
            Dim sFiles As String = Path.GetDirectoryName(ui.MakeFile("files/a.plt"))
            ui.MakeFile("files/b.plt")
            MakeWorkbook(ui, "names.xlsx", "a.plt", "b.plt")
            ' One callback serves both dialogs: ChooseWorkbook gives False for the folder dialog,
            ' and ChooseFolder then answers it.
            ui.Answer = Function(d) ChooseWorkbook(d, "names.xlsx") OrElse Ui.ChooseFolder(d, sFiles)
            ui.Run(Sub(f)
                       f.TabControl1.SelectedIndex = 1
                       f.btnSelectFolderListTab.PerformClick()
                       SendList(f, f.optUseFolder)
                   End Sub)
            ' The bare names a.plt and b.plt are found in the chosen folder, so nothing is
            ' skipped.
            Assert.Equal({"Finished processing: 2 files" & vbLf & "Skipped: 0"}, ui.Messages)
            Assert.Equal({"Plotter1/00001-a.plt", "Plotter1/00002-b.plt"}, ui.Spooled())
        End Using
    End Sub

    <Fact>
    Public Sub SendChecksTheListSettingsFirst()
        Using ui As New Ui()
            MakeWorkbook(ui, "list.xlsx", ui.MakeFile("a.plt"))
            ui.Answer = Function(d) ChooseWorkbook(d, "list.xlsx")
            ui.Run(Sub(f)
                       f.lstPlotDevices.SelectedItem = "Plotter1"
                       f.TabControl1.SelectedIndex = 1
                       ' Clicked before any workbook is chosen, so the first message asks for the
                       ' file.
                       f.btnPlot.PerformClick()
                       f.btnSelectExcelFile.PerformClick()
                       ' Each case fails one check in turn: sheet "x" is not numeric, sheet "0" is
                       ' not above 0, the column is empty, and row "0" is not above 0; the last
                       ' case passes them all but stops because no option is checked.
                       For Each oCase As String() In {({"x", "B", "2"}), ({"0", "B", "2"}), ({"1", "", "2"}), ({"1", "B", "0"}), ({"1", "B", "2"})}
                           f.txtReadSheetNumber.Text = oCase(0)
                           f.txtReadLookUpColumn.Text = oCase(1)
                           f.txtReadStartAtRow.Text = oCase(2)
                           f.btnPlot.PerformClick()
                       Next
                       ' The folder option with no folder chosen gives "Please select folder!".
                       f.optUseFolder.Checked = True
                       f.btnPlot.PerformClick()
                       f.optFileLocationInExcel.Checked = True
                       ' Every setting is valid now, and sheet 5 reaches GetSheet, whose message
                       ' ends the list.
                       f.txtReadSheetNumber.Text = "5"
                       f.btnPlot.PerformClick()
                   End Sub)
            Assert.Equal({"Please select file to read data from!",
                          "Please enter a numeric value for the sheet!",
                          "Please enter a value greater than 0 for the sheet number!",
                          "Please fill the Read Lookup Column box!",
                          "Please enter a value greater than 0 for the row number!",
                          "Please select one of the two options for the file locations!",
                          "Please select folder!",
                          "The workbook has no sheet 5!"}, ui.Messages)
            ' Each attempt stopped before anything reached the spooler.
            Assert.Empty(ui.Spooled())
        End Using
    End Sub

End Class
