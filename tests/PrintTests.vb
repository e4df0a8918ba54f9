Imports Print_File_Manager

Public Class PrintTests

    <Fact>
    Public Sub DroppedFilesPrintOncePerCopyAndFoldersAreSkipped()
        Using ui As New Ui()
            Dim sA As String = ui.MakeFile("in/a.plt")
            Dim sB As String = ui.MakeFile("in/b.prn")
            ui.Run(Sub(f)
                       f.lstPlotDevices.SelectedItem = "Plotter1"
                       f.TabControl1.SelectedIndex = 0
                       ' The drop holds two files and the folder of the first; the total counts
                       ' all three, and the folder is skipped only when sending.
                       Dim oDrop As New DataObject(DataFormats.FileDrop, {sA, sB, Path.GetDirectoryName(sA)})
                       Ui.Raise(f.lstDragDrop, "OnDragDrop", New DragEventArgs(oDrop, 0, 0, 0, DragDropEffects.All, DragDropEffects.None))
                       Assert.Equal("Total: 3", f.lbllstDragDropTotalFiles.Text)
                       ' With two copies each file is spooled twice, and the numbers run on across
                       ' files: 00001 and 00002 for a, 00003 and 00004 for b.
                       f.txtNumberCopies.Text = "2"
                       f.btnPlot.PerformClick()
                       ' A double-click removes the selected entry; the send has already happened,
                       ' so it changes no spooled job.
                       f.lstDragDrop.SelectedIndex = 0
                       Ui.Raise(f.lstDragDrop, "OnDoubleClick", EventArgs.Empty)
                       Assert.Equal({sB, Path.GetDirectoryName(sA)}, f.lstDragDrop.Items.Cast(Of String)())
                       Assert.Equal("Total: 2", f.lbllstDragDropTotalFiles.Text)
                   End Sub)
            ' "2 files" counts files, not copies; the one skipped is the dropped folder.
            Assert.Equal({"Finished processing: 2 files" & vbLf & "Skipped: 1"}, ui.Messages)
            Assert.Equal({"Plotter1/00001-a.plt", "Plotter1/00002-a.plt", "Plotter1/00003-b.prn", "Plotter1/00004-b.prn"}, ui.Spooled())
            ' MakeFile writes the file's own path into it, so this checks that the bytes reach the
            ' spool unchanged.
            Assert.Equal(sB, File.ReadAllText(Path.Combine(ui.Folder, "spool", "Plotter1", "00004-b.prn")))
        End Using
    End Sub

    <Fact>
    Public Sub CancelDuringSendStopsTheRun()
        Using ui As New Ui()
            Dim files As String() = {ui.MakeFile("a.plt"), ui.MakeFile("b.plt"), ui.MakeFile("c.plt")}
            ui.Run(Sub(f)
                       f.lstPlotDevices.SelectedItem = "Plotter1"
                       f.TabControl1.SelectedIndex = 0
                       f.lstDragDrop.Items.AddRange(files)
                       ' Once the first file shows as being sent, the button reading Cancel is clicked.
                       AddHandler f.lblFileName.TextChanged, Sub() If f.btnExit.Text = "Cancel" Then f.BeginInvoke(New MethodInvoker(AddressOf f.btnExit.PerformClick))
                       f.btnPlot.PerformClick()
                       ' Once the run stops, the button reads Exit again.
                       Assert.Equal("Exit", f.btnExit.Text)
                   End Sub)
            ' Only a was sent before the cancel, and neither of the other files counts as skipped.
            Assert.Equal({"Finished processing: 1 files" & vbLf & "Skipped: 0"}, ui.Messages)
            Assert.Equal({"Plotter1/00001-a.plt"}, ui.Spooled())
        End Using
    End Sub

    <Fact>
    Public Sub SelectedFolderListsPlotFilesOfItsSubfoldersAndSendPrintsThem()
        Using ui As New Ui()
            ui.MakeFile("plots/a.plt")
            ui.MakeFile("plots/sub/b.pdf")
            ui.MakeFile("plots/c.txt")
            ui.MakeFile("old/x.plt")
            ' The lambda captures sFolder, so changing it below makes the second dialog answer
            ' with another folder.
            Dim sFolder As String = "old"
            ui.Answer = Function(d) Ui.ChooseFolder(d, Path.Combine(ui.Folder, sFolder))
            ui.Run(Sub(f)
                       f.lstPlotDevices.SelectedItem = "Plotter1"
                       f.btnSelectFolder.PerformClick()
                       ' Choosing another folder replaces the files listed from the first.
                       sFolder = "plots"
                       f.btnSelectFolder.PerformClick()
                       ' From plots, a.plt and sub/b.pdf are listed but c.txt is not, and
                       ' old/x.plt is gone from the list.
                       Assert.Equal("Total: 2", f.lblSpecifyFolderTotalFiles.Text)
                       f.btnPlot.PerformClick()
                   End Sub)
            Assert.Equal({"Finished processing: 2 files" & vbLf & "Skipped: 0"}, ui.Messages)
            Assert.Equal({"Plotter1/00001-a.plt", "Plotter1/00002-b.pdf"}, ui.Spooled())
        End Using
    End Sub

    <Fact>
    Public Sub SendWithoutPrinterOrFilesSaysWhatIsMissing()
        Using ui As New Ui()
            ui.Run(Sub(f)
                       ' Clicked before a printer is chosen, so only the printer message shows.
                       f.btnPlot.PerformClick()
                       f.lstPlotDevices.SelectedItem = "Plotter1"
                       ' Each tab gives its own message for an empty source: 0 drag and drop, 1
                       ' the Excel list, 2 Specify Folder.
                       For Each iTab As Integer In {0, 1, 2}
                           f.TabControl1.SelectedIndex = iTab
                           f.btnPlot.PerformClick()
                       Next
                   End Sub)
            Assert.Equal({"Please select printer or plotter!",
                          "Batch Print is in drag and drop mode, but there are no files in the drag and drop file list.",
                          "Please select file to read data from!",
                          "Plot File Manager is in Specify Folder mode, but there are no files in the list."}, ui.Messages)
            Assert.Empty(ui.Spooled())
        End Using
    End Sub

    <Fact>
    Public Sub SpoolerRefusalIsReportedAndTheFileSkipped()
        Using ui As New Ui()
            Dim sFile As String = ui.MakeFile("a.plt")
            ' A file where the spool folder should be: the spooler cannot write there.
            ui.MakeFile("spool")
            ui.Run(Sub(f)
                       f.lstPlotDevices.SelectedItem = "Plotter1"
                       f.TabControl1.SelectedIndex = 0
                       f.lstDragDrop.Items.Add(sFile)
                       f.btnPlot.PerformClick()
                   End Sub)
            ' The text is the IOException that SendFileToPrinter throws when OpenPrinter fails.
            Assert.StartsWith("Error description: The spooler refused printer Plotter1.", ui.Messages(0))
            ' After the error the run goes on to the summary, counting the file as skipped.
            Assert.Equal("Finished processing: 0 files" & vbLf & "Skipped: 1", ui.Messages(1))
        End Using
    End Sub

    <Fact>
    Public Sub UnexpectedErrorReportIsMailedToSupport()
        Using ui As New Ui()
            Dim sFile As String = ui.MakeFile("a.plt")
            ui.Run(Sub(f)
                       f.lstPlotDevices.SelectedItem = "Plotter1"
                       f.TabControl1.SelectedIndex = 0
                       f.lstDragDrop.Items.Add(sFile)
                       ' A copy count of "x" fails to convert to Integer, which takes the
                       ' unexpected-error route.
                       f.txtNumberCopies.Text = "x"
                       f.btnPlot.PerformClick()
                   End Sub)
            Assert.StartsWith("Error description: Conversion from string ""x"" to type 'Integer' is not valid.", ui.Messages(0))
            Dim outbox As String = Path.Combine(ui.Folder, "outbox")
            ' The report is written as exactly one .eml file in the outbox folder.
            Dim sMessage As String = File.ReadAllText(Directory.GetFiles(outbox, "*.eml").Single())
            Assert.StartsWith("To: support@vendor.example" & vbCrLf & "Subject: Unexpected error, ", sMessage)
            Assert.Contains("Description: System.InvalidCastException", sMessage)
            Assert.EndsWith(vbCrLf & "click_au" & vbCrLf & "1", sMessage)
            ' A second report goes through the shell as one mailto line, percent-encoded: a space
            ' as %20, a comma as %2C, and each CRLF as %0D%0A.
            Dim sLine As String = File.ReadAllLines(Path.Combine(outbox, "shell.log")).Single()
            Assert.StartsWith("open mailto:support@vendor.example?subject=Unexpected%20error%2C%20", sLine)
            Assert.EndsWith("%0D%0Aclick_ma%0D%0A1", sLine)
        End Using
    End Sub

End Class
