Option Strict Off
Option Explicit On

Imports Print_File_Manager.clsPrint

Public Class Form1
    Private cExcel As New clsExcel
    Private sSelectedPlotter As String
    Private iMediaSizeIndex As Integer
    Private shPlotArea As Short
    Private sUseFilesFrom As String
    Private sPlotSpecifiedFolder As String
    Private sFolderListTab As String
    Private lFilesFound As Integer
    Private lFilesNotFound As Integer
    Private oPaperSize As Drawing.Printing.PaperSize
    Private oPrinterSettings As New Drawing.Printing.PrinterSettings
    Private bCancel As Boolean
    Public Shared oAllWorkbooks() As Object
    Private sAllFileNames As String()

    Public Sub New()
        ' Call your form's normal constructor 
        ' But don't add any statements here 
        MyBase.New()

        Try
            ' First call InitializeComponent, giving it a chance to set up 
            ' the form. But you can only refer to existing components 
            ' defined by the Windows Form Designer. 
            Me.InitializeComponent()

            ' Add any additional constructors that you need here.
            ' Now start adding your code here.  
            Dim sInstPSQPrinter As String
            Dim oThread As Threading.Thread

            Visible = True
            oThread = New Threading.Thread(AddressOf ShowSplash)
            oThread.Start()

            Text = My.Application.Info.Title & " ~ Ver." & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Build.ToString & " ~ BriteVio"

            ' Restore previuos Form position on the screen
            Left = GetSetting(My.Application.Info.AssemblyName, "FormPosition", "Left", "100")
            Top = GetSetting(My.Application.Info.AssemblyName, "FormPosition", "Top", "100")

            ' Restore previuos selected printer/plotter
            sSelectedPlotter = GetSetting(My.Application.Info.AssemblyName, "LastSettings", "SelectedPlotter", "")
            sUseFilesFrom = GetSetting(My.Application.Info.AssemblyName, "LastSettings", "UseFilesFrom", "2")
            sPlotSpecifiedFolder = GetSetting(My.Application.Info.AssemblyName, "LastSettings", "PlotSpecifiedFolder", "")
            sFolderListTab = GetSetting(My.Application.Info.AssemblyName, "LastSettings", "FolderListTab", "")

            txtNumberCopies.Text = "1"
            bCancel = False

            ' Set help tips
            ToolTip1.SetToolTip(lstDragDrop, "Drag and drop files here.")

            Me.Activate()

            'Restore chkUSeSubFolders initial value
            chkUseSubFolders.Checked = True

            txtUseFolderListTab.Text = sFolderListTab

            ' The saved value is used as a tab index. The default "2" opens the Specify Folder tab
            ' on first run.
            TabControl1.SelectTab(CInt(sUseFilesFrom))

            ' List installed printers
            For Each sInstPSQPrinter In Drawing.Printing.PrinterSettings.InstalledPrinters
                lstPlotDevices.Items.Add(sInstPSQPrinter)
                ' The saved printer is selected only if it is still installed. Otherwise nothing
                ' is selected and Send asks for a device.
                If sSelectedPlotter = sInstPSQPrinter Then
                    lstPlotDevices.Text = sSelectedPlotter
                End If
            Next
        Catch oException As Exception
            clsError.FormatErrorText(oException, "")
        End Try

        ' This runs outside the Try, so the registration check happens even if setup above failed.
        If Not ClickTracker.ein() Then
            RegisterButton.Visible = True
            Dim daysRemained As Long = ClickTracker.preatirziu()
            Dim findes As RegistrationForm = New RegistrationForm
            findes.ShowDialog()
        Else
            RegisterButton.Visible = False
        End If
    End Sub
    Private Sub RegisterButton_Click(sender As Object, e As EventArgs) Handles RegisterButton.Click
        Dim findes As RegistrationForm = New RegistrationForm
        findes.ShowDialog()
    End Sub
    Private Sub ShowSplash()
        Dim ScreenSplash As SplashScreen1
        ScreenSplash = New SplashScreen1
        ScreenSplash.ShowDialog()
    End Sub
    Private Sub lstPlotDevices_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstPlotDevices.SelectedIndexChanged
        sSelectedPlotter = lstPlotDevices.Text
    End Sub
    Private Sub btnPlot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPlot.Click
        ' While RegisterButton is visible, each Send records a click. When
        ' ClickTracker.lZileramase is below 1, the registration dialog opens and nothing is sent.
        If RegisterButton.Visible = True Then
            ClickTracker.InregClickuri()
            If ClickTracker.lZileramase < 1 Then

                Dim findes As RegistrationForm = New RegistrationForm
                findes.ShowDialog()
                Exit Sub
            End If
        End If

        ' Everything is disabled first. Then the Exit/Cancel button and the progress label are
        ' turned back on, so the run can be cancelled and the current file name stays visible.
        DisableInterface()
        btnExit.Enabled = True
        btnExit.Text = "Cancel"
        GroupBox1.Enabled = True
        lblFileName.Enabled = True

        If lstPlotDevices.SelectedIndex = -1 Then
            lstPlotDevices.Focus()
            MsgBox("Please select printer or plotter!")
            GoTo ExitPlot
        End If

        lFilesFound = 0
        lFilesNotFound = 0

        ' The mode is chosen by tab caption, so renaming a tab in the designer silently makes Send
        ' do nothing. The stored mode "0", "1" or "2" must match the tab order, because the
        ' constructor restores it with SelectTab(CInt(...)).
        If TabControl1.SelectedTab.Text = "Drag and Drop" Then
            sUseFilesFrom = "0"
            PlotFromDragAndDropList()
        ElseIf TabControl1.SelectedTab.Text = "Load File List" Then
            sUseFilesFrom = "1"
            If txtReadDataFromFile.Text = "" Then
                MsgBox("Please select file to read data from!")
                GoTo ExitPlot
            End If

            If Not IsNumeric(txtReadSheetNumber.Text) Then
                MsgBox("Please enter a numeric value for the sheet!")
                txtReadSheetNumber.Focus()
                GoTo ExitPlot
            ElseIf txtReadSheetNumber.Text < 1 Then
                MsgBox("Please enter a value greater than 0 for the sheet number!")
                txtReadSheetNumber.Focus()
                GoTo ExitPlot
            End If

            If txtReadLookUpColumn.Text = "" Then
                MsgBox("Please fill the Read Lookup Column box!")
                txtReadLookUpColumn.Focus()
                GoTo ExitPlot
            End If

            If Not IsNumeric(txtReadStartAtRow.Text) Then
                MsgBox("Please enter a numeric value for the row number!")
                txtReadStartAtRow.Focus()
                GoTo ExitPlot
            ElseIf txtReadStartAtRow.Text < 1 Then
                MsgBox("Please enter a value greater than 0 for the row number!")
                txtReadStartAtRow.Focus()
                GoTo ExitPlot
            End If

            If (optFileLocationInExcel.Checked = False And optUseFolder.Checked = False) Then
                MsgBox("Please select one of the two options for the file locations!")
                GoTo ExitPlot
            ElseIf Len(txtUseFolderListTab.Text) = 0 And optUseFolder.Checked = True Then
                MsgBox("Please select folder!")
                GoTo ExitPlot
            End If

            ProcessExcelList()
        ElseIf TabControl1.SelectedTab.Text = "Specify Folder" Then
            sUseFilesFrom = "2"
            PlotSpecifiedFolder()
        End If

        ' Settings are saved only when a mode ran. Every validation failure jumps past this to
        ' ExitPlot.
        lblFileName.Text = ""
        ' Save last settings
        SaveSetting(My.Application.Info.AssemblyName, "LastSettings", "SelectedPlotter", sSelectedPlotter)
        SaveSetting(My.Application.Info.AssemblyName, "LastSettings", "PlotArea", CStr(shPlotArea))
        SaveSetting(My.Application.Info.AssemblyName, "LastSettings", "UseFilesFrom", sUseFilesFrom)
        SaveSetting(My.Application.Info.AssemblyName, "LastSettings", "PlotSpecifiedFolder", sPlotSpecifiedFolder)
        SaveSetting(My.Application.Info.AssemblyName, "LastSettings", "FolderListTab", sFolderListTab)
ExitPlot:
        btnExit.Text = "Exit"

        EnableInterface()
    End Sub
    Private Sub PlotFromDragAndDropList()
        Dim iList As Integer

        If lstDragDrop.Items.Count = 0 Then
            MsgBox("Batch Print is in drag and drop mode, but there are no files in the drag and drop file list.")
            Exit Sub
        End If

        For iList = 0 To lstDragDrop.Items.Count - 1
            ' DoEvents lets a Cancel click be handled between files. The flag is cleared when
            ' acted on, so the next run starts uncancelled.
            Application.DoEvents()
            If bCancel Then
                bCancel = False
                Exit For
            End If
            ' The label shows the file being sent before the call, so a slow printer leaves its
            ' name on screen.
            lblFileName.Text = lstDragDrop.Items(iList).ToString
            If SendToPloter(sSelectedPlotter, lstDragDrop.Items(iList).ToString) Then
                lFilesFound = lFilesFound + 1
            Else
                lFilesNotFound = lFilesNotFound + 1
            End If
        Next

        MsgBox("Finished processing: " & lFilesFound & " files" & vbLf & "Skipped: " & lFilesNotFound)

    End Sub
    ''' <summary>
    ''' True only means the file existed and the hand-off raised no exception.
    ''' </summary>
    Private Function SendToPloter(ByVal sPrinterName As String, ByRef sFileFullName As String) As Boolean
        Dim oPD As New Windows.Forms.PrintDialog

        Try
            ' Check if file exists
            If System.IO.File.Exists(sFileFullName) Then
                ' Pass the print raw data
                ' Create new printer setting and assign the required printer name
                oPD.PrinterSettings = New Drawing.Printing.PrinterSettings
                oPD.PrinterSettings.PrinterName = sPrinterName
                ' A non-numeric copies value makes CInt throw. The catch below reports it, and
                ' each file counts as not sent.
                clsPrint.SendFileToPrinter(oPD.PrinterSettings.PrinterName, sFileFullName, CInt(txtNumberCopies.Text))
                Return True
            Else
                Return False
            End If
        Catch oException As Exception
            clsError.FormatErrorText(oException, "")
            Return False
        End Try

    End Function


    Private Sub btnSelectExcelFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectExcelFile.Click
        Dim oFormExcelWorkbooks As FormFoundExelFiles

        ' Only a return value of 1 is taken as a connection to Excel.
        If cExcel.ConnectToExcel(True) = 1 Then
            oAllWorkbooks = cExcel.GetAllWorkbooks()

            oFormExcelWorkbooks = New FormFoundExelFiles(oAllWorkbooks)
            oFormExcelWorkbooks.ShowDialog()
            ' The text box changes only when the dialog leaves a Tag; otherwise the earlier file
            ' name stays.
            If oFormExcelWorkbooks.Tag IsNot Nothing Then
                txtReadDataFromFile.Text = oFormExcelWorkbooks.Tag.ToString
            End If
            oFormExcelWorkbooks.Dispose()

        Else
            MsgBox("Excel is not running! Open an Excel file and try again.")
        End If

    End Sub

    Private Sub optUseFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseFolder.CheckedChanged
        If optUseFolder.Checked Then
            txtUseFolderListTab.Enabled = True

        Else
            txtUseFolderListTab.Enabled = False

        End If
    End Sub
    Private Sub btnSelectFolderListTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFolderListTab.Click
        Dim DR As System.Windows.Forms.DialogResult

        'Prevent showing New Folder button
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        'If a folder has already been selected, set it, in case it has changed
        If Len(sFolderListTab) <> 0 Then
            Me.FolderBrowserDialog1.SelectedPath = sFolderListTab
        End If
        'Fill the Description property with some text
        Me.FolderBrowserDialog1.Description = "Select a Folder"
        'show the dialog and check if user has clicked OK button
        DR = Me.FolderBrowserDialog1.ShowDialog

        'If a new folder has been seleted in the FolderbrowserDialog then set sFolder to that folder
        If DR = Windows.Forms.DialogResult.OK Then
            sFolderListTab = Me.FolderBrowserDialog1.SelectedPath
            ' Add "\" in case it's not added
            If Mid(sFolderListTab, Len(sFolderListTab), 1) <> "\" Then
                sFolderListTab = FolderBrowserDialog1.SelectedPath & "\"
            End If

            'Put selected folder path in the command button
            txtUseFolderListTab.Text = sFolderListTab

        End If
    End Sub
    Private Sub ProcessExcelList()
        Dim bRet As Boolean
        Dim sRegularPath As String
        Dim sSheetData() As String
        Dim bUnique() As Boolean
        Dim sFullFileName As String
        Dim iList As Integer
        Dim iCountSent As Integer
        Dim iCountSkipped As Integer

        sFullFileName = txtReadDataFromFile.Text

        ' Keeps only the part after the last backslash. For example, "C:\Data\List.xlsx" becomes
        ' "List.xlsx". With no backslash, InStrRev gives 0 and the whole text is kept.
        sFullFileName = Mid$(sFullFileName, InStrRev(sFullFileName, "\") + 1)

        bRet = cExcel.GetWorkbookAndActiveSheet(sFullFileName)

        ' Set active workbook
        If bRet = False Then
            Exit Sub
        End If

        ' Set active sheet
        bRet = cExcel.GetSheet(CShort(txtReadSheetNumber.Text), "")
        If bRet = False Then
            Exit Sub
        End If


        ReDim sSheetData(0)
        ReDim bUnique(0)

        ' File lookup column
        cExcel.ReadColumn(txtReadLookUpColumn.Text, sSheetData, CShort(txtReadStartAtRow.Text), 0)

        ' Copies section
        UniqueValues.MarkUnique(sSheetData, bUnique)

        ' if we use folder for looking up the files then set a variable
        sFullFileName = ""
        If optUseFolder.Checked Then
            sRegularPath = txtUseFolderListTab.Text
        Else
            ' For this code there must be other solutions
            ' but this path is assgned to force plot
            sRegularPath = ""
        End If

        ' For determining amount of files successfuly plotted and not
        iCountSent = 0
        iCountSkipped = 0
        ' Index 0 is never sent. bUnique is read with the same index as sSheetData, so both arrays
        ' must stay the same length.
        For iList = 1 To sSheetData.Length - 1
            Application.DoEvents()
            If bCancel Then
                bCancel = False
                Exit For
            End If
            ' Rows not marked unique are neither sent nor counted, so duplicates do not appear in
            ' either total.
            If bUnique(iList) = True Then
                If Len(sSheetData(iList)) > 0 Then
                    lblFileName.Text = sSheetData(iList)
                    If SendToPloter(sSelectedPlotter, sRegularPath & sSheetData(iList)) Then
                        iCountSent = iCountSent + 1
                    Else
                        iCountSkipped = iCountSkipped + 1
                    End If
                Else
                    ' Color red the cells that can not be used because are not contain file name
                    cExcel.ColorInterior(iList + CInt(txtReadStartAtRow.Text) - 1, txtReadLookUpColumn.Text, 3)
                    ' A blank cell among the unique rows counts as skipped, the same as a file
                    ' that could not be sent.
                    iCountSkipped = iCountSkipped + 1
                End If
            End If
        Next iList

        MsgBox("Finished processing: " & iCountSent & " files" & vbLf & "Skipped: " & iCountSkipped)

    End Sub
    Private Sub btnChangeFolder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSelectFolder.Click
        Dim DR As System.Windows.Forms.DialogResult

        DisableInterface()
        btnExit.Enabled = True
        btnExit.Text = "Cancel"
        bCancel = False
        ReDim sAllFileNames(0)

        'Prevent showing New Folder button
        FolderBrowserDialog1.ShowNewFolderButton = False
        'If a folder has already been selected, set it, in case it has changed
        If Len(sPlotSpecifiedFolder) <> 0 Then
            FolderBrowserDialog1.SelectedPath = sPlotSpecifiedFolder
        End If
        'Fill the Description property with some text
        FolderBrowserDialog1.Description = "Select a Folder"
        'show the dialog and check if user has clicked OK button
        DR = FolderBrowserDialog1.ShowDialog

        'If a new folder has been seleted in the FolderbrowserDialog then set sFolder to that folder
        If DR <> Windows.Forms.DialogResult.Cancel Then
            sPlotSpecifiedFolder = FolderBrowserDialog1.SelectedPath
            ' The new folder's files replace those listed before.
            lstSpecifiedFolder.Items.Clear()
            lblSpecifyFolderTotalFiles.Text = "Total: 0"
            ' Add "\" in case it's not added
            If Mid(sPlotSpecifiedFolder, Len(sPlotSpecifiedFolder), 1) <> "\" Then
                sPlotSpecifiedFolder = FolderBrowserDialog1.SelectedPath & "\"
            End If

            ' The pattern matches every file whose extension starts with "p".
            RecursiveSearch(sPlotSpecifiedFolder, "*.p*", sAllFileNames)

            ' RecursiveSearch only appends after slot 0, which ReDim left as Nothing. So a
            ' one-slot array with an empty slot 0 means no file matched, and the loop below starts
            ' at 1.
            If sAllFileNames.Length = 1 And sAllFileNames(0) = Nothing Then
                'Nothing found.
                MsgBox("No plot/print files found in the specified folder.")
                GoTo ExitSearch
            End If

            ' Add all file names found in the directory to the list
            For iList As Integer = 1 To sAllFileNames.Length - 1
                lstSpecifiedFolder.Items.Add(sAllFileNames(iList))
            Next

            'Display total files count
            lblSpecifyFolderTotalFiles.Text = "Total: " & lstSpecifiedFolder.Items.Count.ToString
        End If
ExitSearch:
        ' A Cancel during the search must not stop the next Send.
        bCancel = False
        btnExit.Text = "Exit"
        EnableInterface()
    End Sub
    Private Sub PlotSpecifiedFolder()
        Dim iList As Integer

        If lstSpecifiedFolder.Items.Count = 0 Then
            MsgBox("Plot File Manager is in Specify Folder mode, but there are no files in the list.")
            Exit Sub
        End If

        For iList = 0 To lstSpecifiedFolder.Items.Count - 1
            Application.DoEvents()
            If bCancel Then
                bCancel = False
                Exit For
            End If
            lblFileName.Text = lstSpecifiedFolder.Items(iList).ToString
            If SendToPloter(sSelectedPlotter, lstSpecifiedFolder.Items(iList).ToString) Then
                lFilesFound = lFilesFound + 1
            Else
                lFilesNotFound = lFilesNotFound + 1
            End If
        Next
        MsgBox("Finished processing: " & lFilesFound & " files" & vbLf & "Skipped: " & lFilesNotFound)
    End Sub
    Private Sub lstSpecifiedFolder_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSpecifiedFolder.DoubleClick
        'Removes selected file from the processing list
        If lstSpecifiedFolder.SelectedIndex <> -1 Then
            ' With nothing selected, the double-click only refreshes the total.
            lstSpecifiedFolder.Items.RemoveAt(lstSpecifiedFolder.SelectedIndex)
        End If
        'Display total number of files in lstWithFiles list
        lblSpecifyFolderTotalFiles.Text = "Total: " & lstSpecifiedFolder.Items.Count.ToString
    End Sub
    Private Sub RecursiveSearch(ByVal sPath As String, ByVal strPattern As String, ByRef sAllFileNames As String())

        Dim oFileInfoEx As FileInfoEx
        Dim oFileInfo As System.IO.FileInfo

        Dim sDir As String()
        Dim sFile As String()
        Dim sSubDirectory As String

        Dim sFilFound As String

        Application.DoEvents()
        ' Cancel is checked once per folder, so a search stops at the next folder it enters. The
        ' flag is not reset here; btnChangeFolder_Click clears it before and after searching.
        If bCancel Then
            Exit Sub
        End If

        Try
            'Get all / another sub-directory within current directory
            sDir = System.IO.Directory.GetDirectories(sPath)

            'Get all the files found in the current directory
            sFile = System.IO.Directory.GetFiles(sPath, strPattern)

            oFileInfoEx = Nothing

            'Add file names found in the current directory
            For Each sFilFound In sFile
                oFileInfoEx = New FileInfoEx(sFilFound) 'Instantiate the class FileInfoEx 
                oFileInfo = oFileInfoEx.FileInfo

                ' Adjust the size of the array prior adding new name that was discovered
                ReDim Preserve sAllFileNames(UBound(sAllFileNames) + 1)
                sAllFileNames(UBound(sAllFileNames)) = oFileInfo.DirectoryName & "\" & oFileInfo.Name

            Next sFilFound


            ' If Include SubFolders is checked than proceed with the next sub-directory
            If chkUseSubFolders.CheckState = CheckState.Checked Then
                'Do the above (recursive search) for the next sub-directory
                For Each sSubDirectory In sDir
                    'Use recursion
                    RecursiveSearch(sSubDirectory, strPattern, sAllFileNames)
                Next sSubDirectory
            End If
        Catch
            'Catching all generated exceptions
        End Try
    End Sub
    Private Sub btnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExit.Click
        ' While a run or search is active, this button acts as Cancel. It only sets bCancel; the
        ' loops see it after their next DoEvents.
        If btnExit.Text = "Cancel" Then
            EnableInterface()
            bCancel = True
            btnExit.Text = "Exit"
            Exit Sub
        End If

        ' Save Form position on the screen
        SaveSetting(My.Application.Info.AssemblyName, "FormPosition", "Left", CStr(Left))
        SaveSetting(My.Application.Info.AssemblyName, "FormPosition", "Top", CStr(Top))

        System.GC.Collect()
        Application.Exit()
    End Sub
#Region "Enable Disable Form Controls"
    Private Sub DisableInterface()
        Dim oControl As Windows.Forms.Control

        For Each oControl In Controls
            ' Only top-level controls are walked. Controls inside a disabled GroupBox are disabled
            ' with their container.
            If TypeOf oControl Is Button Or TypeOf oControl Is ListBox Or TypeOf oControl Is TextBox Or TypeOf oControl Is System.Windows.Forms.CheckBox Or TypeOf oControl Is DataGridView Or TypeOf oControl Is GroupBox Then
                oControl.Enabled = False
            End If
        Next
    End Sub      'Disable all form controls

    Private Sub EnableInterface()
        Dim oControl As Windows.Forms.Control

        btnExit.Tag = "Exit"
        ' Every top-level control is re-enabled, including any that were disabled before
        ' DisableInterface ran.
        For Each oControl In Controls
            oControl.Enabled = True
        Next
    End Sub       'Enable all form controls
#End Region
#Region "DragnDrop"
    Private Sub lstDragDrop_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstDragDrop.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub
    Private Sub lstDragDrop_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstDragDrop.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim sDroppedPaths As String() = e.Data.GetData(DataFormats.FileDrop)
            Dim iPath As Integer

            ' Every dropped path is added, including folders and duplicates. Folders are later
            ' counted as skipped.
            For iPath = 0 To sDroppedPaths.Length - 1
                lstDragDrop.Items.Add(sDroppedPaths(iPath))
            Next iPath
            'Display total files in the lstWithFiles List
            lbllstDragDropTotalFiles.Text = "Total: " & lstDragDrop.Items.Count.ToString
        End If
    End Sub
    Private Sub lstDragDrop_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDragDrop.DoubleClick
        If lstDragDrop.SelectedIndex <> -1 Then
            lstDragDrop.Items.RemoveAt(lstDragDrop.SelectedIndex)
        End If
        lbllstDragDropTotalFiles.Text = "Total: " & lstDragDrop.Items.Count.ToString
    End Sub
#End Region

    Private Sub Image1_Click(sender As Object, e As EventArgs) Handles Image1.Click
        System.Diagnostics.Process.Start("http://www.britevio.example")
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        System.Diagnostics.Process.Start("http://www.britevio.example")
    End Sub
End Class
