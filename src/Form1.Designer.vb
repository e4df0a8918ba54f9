<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lstPlotDevices = New System.Windows.Forms.ListBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lbllstDragDropTotalFiles = New System.Windows.Forms.Label()
        Me.lstDragDrop = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.btnSelectFolderListTab = New System.Windows.Forms.Button()
        Me.txtUseFolderListTab = New System.Windows.Forms.TextBox()
        Me.optFileLocationInExcel = New System.Windows.Forms.RadioButton()
        Me.optUseFolder = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtReadStartAtRow = New System.Windows.Forms.TextBox()
        Me.txtReadLookUpColumn = New System.Windows.Forms.TextBox()
        Me.txtReadSheetNumber = New System.Windows.Forms.TextBox()
        Me.btnSelectExcelFile = New System.Windows.Forms.Button()
        Me.txtReadDataFromFile = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.lblSpecifyFolderTotalFiles = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lstSpecifiedFolder = New System.Windows.Forms.ListBox()
        Me.btnSelectFolder = New System.Windows.Forms.Button()
        Me.chkUseSubFolders = New System.Windows.Forms.CheckBox()
        Me.btnPlot = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtNumberCopies = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.RegisterButton = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblFileName)
        Me.GroupBox1.Location = New System.Drawing.Point(74, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(706, 40)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Processing file:"
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(6, 16)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(10, 13)
        Me.lblFileName.TabIndex = 0
        Me.lblFileName.Text = "-"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lstPlotDevices)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 58)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(768, 145)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Print Devices"
        '
        'lstPlotDevices
        '
        Me.lstPlotDevices.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPlotDevices.FormattingEnabled = True
        Me.lstPlotDevices.Location = New System.Drawing.Point(6, 15)
        Me.lstPlotDevices.Name = "lstPlotDevices"
        Me.lstPlotDevices.Size = New System.Drawing.Size(756, 121)
        Me.lstPlotDevices.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TabControl1)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 209)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(768, 232)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Print Files Selection:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(6, 19)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(756, 207)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.Tag = ""
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lbllstDragDropTotalFiles)
        Me.TabPage1.Controls.Add(Me.lstDragDrop)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(748, 181)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Drag and Drop"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lbllstDragDropTotalFiles
        '
        Me.lbllstDragDropTotalFiles.AutoSize = True
        Me.lbllstDragDropTotalFiles.Location = New System.Drawing.Point(647, 15)
        Me.lbllstDragDropTotalFiles.Name = "lbllstDragDropTotalFiles"
        Me.lbllstDragDropTotalFiles.Size = New System.Drawing.Size(43, 13)
        Me.lbllstDragDropTotalFiles.TabIndex = 21
        Me.lbllstDragDropTotalFiles.Text = "Total: 0"
        '
        'lstDragDrop
        '
        Me.lstDragDrop.AllowDrop = True
        Me.lstDragDrop.FormattingEnabled = True
        Me.lstDragDrop.Location = New System.Drawing.Point(6, 6)
        Me.lstDragDrop.Name = "lstDragDrop"
        Me.lstDragDrop.Size = New System.Drawing.Size(736, 173)
        Me.lstDragDrop.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(748, 181)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Load File List"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GroupBox10)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.Label4)
        Me.GroupBox9.Controls.Add(Me.Label3)
        Me.GroupBox9.Controls.Add(Me.txtReadStartAtRow)
        Me.GroupBox9.Controls.Add(Me.txtReadLookUpColumn)
        Me.GroupBox9.Controls.Add(Me.txtReadSheetNumber)
        Me.GroupBox9.Controls.Add(Me.btnSelectExcelFile)
        Me.GroupBox9.Controls.Add(Me.txtReadDataFromFile)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(736, 169)
        Me.GroupBox9.TabIndex = 19
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Read File List from Excel File:"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.btnSelectFolderListTab)
        Me.GroupBox10.Controls.Add(Me.txtUseFolderListTab)
        Me.GroupBox10.Controls.Add(Me.optFileLocationInExcel)
        Me.GroupBox10.Controls.Add(Me.optUseFolder)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(6, 84)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(724, 69)
        Me.GroupBox10.TabIndex = 16
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Print File Location"
        '
        'btnSelectFolderListTab
        '
        Me.btnSelectFolderListTab.Location = New System.Drawing.Point(622, 13)
        Me.btnSelectFolderListTab.Name = "btnSelectFolderListTab"
        Me.btnSelectFolderListTab.Size = New System.Drawing.Size(96, 23)
        Me.btnSelectFolderListTab.TabIndex = 21
        Me.btnSelectFolderListTab.Text = "Select folder"
        Me.btnSelectFolderListTab.UseVisualStyleBackColor = True
        '
        'txtUseFolderListTab
        '
        Me.txtUseFolderListTab.Enabled = False
        Me.txtUseFolderListTab.Location = New System.Drawing.Point(88, 39)
        Me.txtUseFolderListTab.Name = "txtUseFolderListTab"
        Me.txtUseFolderListTab.Size = New System.Drawing.Size(630, 20)
        Me.txtUseFolderListTab.TabIndex = 23
        '
        'optFileLocationInExcel
        '
        Me.optFileLocationInExcel.AutoSize = True
        Me.optFileLocationInExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFileLocationInExcel.Location = New System.Drawing.Point(6, 19)
        Me.optFileLocationInExcel.Name = "optFileLocationInExcel"
        Me.optFileLocationInExcel.Size = New System.Drawing.Size(290, 17)
        Me.optFileLocationInExcel.TabIndex = 21
        Me.optFileLocationInExcel.Text = "Print file locations are specified in the selected Excel file."
        Me.optFileLocationInExcel.UseVisualStyleBackColor = True
        '
        'optUseFolder
        '
        Me.optUseFolder.AutoSize = True
        Me.optUseFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUseFolder.Location = New System.Drawing.Point(6, 42)
        Me.optUseFolder.Name = "optUseFolder"
        Me.optUseFolder.Size = New System.Drawing.Size(76, 17)
        Me.optUseFolder.TabIndex = 22
        Me.optUseFolder.Text = "Use folder:"
        Me.optUseFolder.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(223, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Start at Row:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(113, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "From Column:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Sheet Number:"
        '
        'txtReadStartAtRow
        '
        Me.txtReadStartAtRow.Location = New System.Drawing.Point(244, 60)
        Me.txtReadStartAtRow.Name = "txtReadStartAtRow"
        Me.txtReadStartAtRow.Size = New System.Drawing.Size(27, 20)
        Me.txtReadStartAtRow.TabIndex = 19
        Me.txtReadStartAtRow.Text = "1"
        '
        'txtReadLookUpColumn
        '
        Me.txtReadLookUpColumn.Location = New System.Drawing.Point(136, 60)
        Me.txtReadLookUpColumn.Name = "txtReadLookUpColumn"
        Me.txtReadLookUpColumn.Size = New System.Drawing.Size(27, 20)
        Me.txtReadLookUpColumn.TabIndex = 19
        '
        'txtReadSheetNumber
        '
        Me.txtReadSheetNumber.Location = New System.Drawing.Point(30, 60)
        Me.txtReadSheetNumber.Name = "txtReadSheetNumber"
        Me.txtReadSheetNumber.Size = New System.Drawing.Size(27, 20)
        Me.txtReadSheetNumber.TabIndex = 19
        Me.txtReadSheetNumber.Text = "1"
        '
        'btnSelectExcelFile
        '
        Me.btnSelectExcelFile.Location = New System.Drawing.Point(628, 17)
        Me.btnSelectExcelFile.Name = "btnSelectExcelFile"
        Me.btnSelectExcelFile.Size = New System.Drawing.Size(102, 23)
        Me.btnSelectExcelFile.TabIndex = 18
        Me.btnSelectExcelFile.Text = "Select Excel File"
        Me.btnSelectExcelFile.UseVisualStyleBackColor = True
        '
        'txtReadDataFromFile
        '
        Me.txtReadDataFromFile.Location = New System.Drawing.Point(6, 19)
        Me.txtReadDataFromFile.Name = "txtReadDataFromFile"
        Me.txtReadDataFromFile.Size = New System.Drawing.Size(616, 20)
        Me.txtReadDataFromFile.TabIndex = 17
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lblSpecifyFolderTotalFiles)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.lstSpecifiedFolder)
        Me.TabPage3.Controls.Add(Me.btnSelectFolder)
        Me.TabPage3.Controls.Add(Me.chkUseSubFolders)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(748, 181)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Specify Folder"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'lblSpecifyFolderTotalFiles
        '
        Me.lblSpecifyFolderTotalFiles.AutoSize = True
        Me.lblSpecifyFolderTotalFiles.Location = New System.Drawing.Point(647, 63)
        Me.lblSpecifyFolderTotalFiles.Name = "lblSpecifyFolderTotalFiles"
        Me.lblSpecifyFolderTotalFiles.Size = New System.Drawing.Size(43, 13)
        Me.lblSpecifyFolderTotalFiles.TabIndex = 20
        Me.lblSpecifyFolderTotalFiles.Text = "Total: 0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(196, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Print files found in the specified folder(s):"
        '
        'lstSpecifiedFolder
        '
        Me.lstSpecifiedFolder.AllowDrop = True
        Me.lstSpecifiedFolder.FormattingEnabled = True
        Me.lstSpecifiedFolder.Location = New System.Drawing.Point(6, 80)
        Me.lstSpecifiedFolder.Name = "lstSpecifiedFolder"
        Me.lstSpecifiedFolder.Size = New System.Drawing.Size(736, 95)
        Me.lstSpecifiedFolder.TabIndex = 19
        '
        'btnSelectFolder
        '
        Me.btnSelectFolder.Location = New System.Drawing.Point(6, 6)
        Me.btnSelectFolder.Name = "btnSelectFolder"
        Me.btnSelectFolder.Size = New System.Drawing.Size(92, 23)
        Me.btnSelectFolder.TabIndex = 17
        Me.btnSelectFolder.Text = "Select folder"
        Me.btnSelectFolder.UseVisualStyleBackColor = True
        '
        'chkUseSubFolders
        '
        Me.chkUseSubFolders.AutoSize = True
        Me.chkUseSubFolders.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseSubFolders.Location = New System.Drawing.Point(6, 35)
        Me.chkUseSubFolders.Name = "chkUseSubFolders"
        Me.chkUseSubFolders.Size = New System.Drawing.Size(117, 17)
        Me.chkUseSubFolders.TabIndex = 6
        Me.chkUseSubFolders.Text = "Include SubFolders"
        Me.chkUseSubFolders.UseVisualStyleBackColor = True
        '
        'btnPlot
        '
        Me.btnPlot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlot.Location = New System.Drawing.Point(672, 447)
        Me.btnPlot.Name = "btnPlot"
        Me.btnPlot.Size = New System.Drawing.Size(108, 23)
        Me.btnPlot.TabIndex = 8
        Me.btnPlot.Text = "Send"
        Me.btnPlot.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(672, 484)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(108, 23)
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtNumberCopies)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(502, 447)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(105, 65)
        Me.GroupBox8.TabIndex = 11
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Number of Copies:"
        '
        'txtNumberCopies
        '
        Me.txtNumberCopies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumberCopies.Location = New System.Drawing.Point(19, 39)
        Me.txtNumberCopies.Name = "txtNumberCopies"
        Me.txtNumberCopies.Size = New System.Drawing.Size(68, 20)
        Me.txtNumberCopies.TabIndex = 0
        Me.txtNumberCopies.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(12, 19)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(56, 33)
        Me.Image1.TabIndex = 14
        Me.Image1.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(12, 447)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(108, 23)
        Me.btnHelp.TabIndex = 15
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'RegisterButton
        '
        Me.RegisterButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterButton.Location = New System.Drawing.Point(126, 447)
        Me.RegisterButton.Name = "RegisterButton"
        Me.RegisterButton.Size = New System.Drawing.Size(108, 23)
        Me.RegisterButton.TabIndex = 15
        Me.RegisterButton.Text = "Register"
        Me.RegisterButton.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 516)
        Me.Controls.Add(Me.RegisterButton)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPlot)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstPlotDevices As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btnPlot As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNumberCopies As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents chkUseSubFolders As System.Windows.Forms.CheckBox
    Friend WithEvents btnSelectFolder As System.Windows.Forms.Button
    Friend WithEvents lstSpecifiedFolder As System.Windows.Forms.ListBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lstDragDrop As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelectFolderListTab As System.Windows.Forms.Button
    Friend WithEvents txtUseFolderListTab As System.Windows.Forms.TextBox
    Friend WithEvents optFileLocationInExcel As System.Windows.Forms.RadioButton
    Friend WithEvents optUseFolder As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtReadStartAtRow As System.Windows.Forms.TextBox
    Friend WithEvents txtReadLookUpColumn As System.Windows.Forms.TextBox
    Friend WithEvents txtReadSheetNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectExcelFile As System.Windows.Forms.Button
    Friend WithEvents txtReadDataFromFile As System.Windows.Forms.TextBox
    Friend WithEvents lblSpecifyFolderTotalFiles As System.Windows.Forms.Label
    Friend WithEvents lbllstDragDropTotalFiles As System.Windows.Forms.Label
    Friend WithEvents RegisterButton As System.Windows.Forms.Button

End Class
