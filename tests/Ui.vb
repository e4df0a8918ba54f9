Imports System.Reflection
Imports System.Threading
Imports Print_File_Manager

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main form as the program does and answers its dialogs from a timer, as a
''' user would. Each test gets fresh settings and its own folder for the spool, outbox and Excel.
''' </summary>
Friend Class Ui
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "pfm-" & Guid.NewGuid().ToString("N"))
    ' What each message box said, in order, and the names of the forms seen open.
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Seen As New HashSet(Of String)
    ' Answers a dialog other than a message box; message boxes get OK unless it answers them.
    Public Answer As Func(Of Form, Boolean) = Function(f) False
    Private ReadOnly Handled As New HashSet(Of Form)
    ' Whether the main form was enabled while the splash was still open after the form was made.
    Public EnabledBesideSplash As Boolean

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Environment.SetEnvironmentVariable("PFM_SPOOL", Path.Combine(Folder, "spool"))
        Environment.SetEnvironmentVariable("PFM_OUTBOX", Path.Combine(Folder, "outbox"))
        Environment.SetEnvironmentVariable("PFM_EXCEL", Folder)
        For Each sApp As String In {AppName, TrialAppName}
            Try
                DeleteSetting(sApp)
            Catch
            End Try
        Next
    End Sub

    ' The names the program keeps its settings under. My.Application.Info would name this assembly
    ' when called from here.
    Public Shared ReadOnly AppName As String = GetType(Form1).Assembly.GetName().Name
    Public Shared ReadOnly TrialAppName As String = SymmCrypto.e(AppName & GetType(Form1).Assembly.GetName().Version.Major.ToString, ClickTracker.chi)

    ''' <summary>
    ''' On a thread of its own: makes Form1 as the program does, waits for the splash to close,
    ''' runs the job and closes the form.
    ''' </summary>
    Public Sub Run(ByVal job As Action(Of Form1))
        Dim oFailure As Exception = Nothing
        Dim oThread As New Thread(
            Sub()
                Dim oTimer As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler oTimer.Tick, AddressOf Tick
                oTimer.Start()
                Try
                    Dim oMain As Form1 = Print_File_Manager.My.MyProject.Forms.Form1
                    Dim dEnd As Date = Now.AddSeconds(20)
                    Do
                        Dim bSplash As Boolean = OpenForms().Any(Function(f) TypeOf f Is SplashScreen1)
                        If oMain.Enabled And Not bSplash Then Exit Do
                        EnabledBesideSplash = EnabledBesideSplash Or oMain.Enabled
                        Assert.True(Now < dEnd, "The splash screen did not close.")
                        Application.DoEvents()
                        Thread.Sleep(20)
                    Loop
                    job(oMain)
                Catch ex As Exception
                    oFailure = ex
                Finally
                    oTimer.Stop()
                    Print_File_Manager.My.MyProject.Forms.Form1 = Nothing
                End Try
            End Sub)
        oThread.SetApartmentState(ApartmentState.STA)
        oThread.Start()
        oThread.Join()
        If oFailure IsNot Nothing Then Throw New Exception(oFailure.Message, oFailure)
    End Sub

    Private Shared Function OpenForms() As Form()
        Try
            Return Application.OpenForms.Cast(Of Form)().ToArray()
        Catch ex As InvalidOperationException
            ' The splash thread changed the list meanwhile; the next tick sees it.
            Return {}
        End Try
    End Function

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each oForm As Form In OpenForms()
            Seen.Add(oForm.GetType().Name)
            If TypeOf oForm Is Form1 OrElse TypeOf oForm Is SplashScreen1 OrElse Not oForm.Visible OrElse Not oForm.Enabled OrElse Not Handled.Add(oForm) Then Continue For
            ' A dialog shown again, such as the folder dialog, is answered again.
            Dim oShown As Form = oForm
            AddHandler oForm.VisibleChanged, Sub() If Not oShown.Visible Then Handled.Remove(oShown)
            ' Answered from the dialog's own loop, so that a dialog the answer opens is answered too.
            oForm.BeginInvoke(New MethodInvoker(Sub() Respond(oShown)))
        Next
    End Sub

    Private Sub Respond(ByVal oForm As Form)
        If oForm.GetType().Name = "MessageBoxForm" Then
            Messages.Add(CStr(oForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(oForm)))
            If Not Answer(oForm) Then oForm.DialogResult = DialogResult.OK
        ElseIf Not Answer(oForm) Then
            oForm.Close()
        End If
    End Sub

    ''' <summary>
    ''' Answers the main form's folder dialog with OK on this folder.
    ''' </summary>
    Public Shared Function ChooseFolder(ByVal oDialog As Form, ByVal sPath As String) As Boolean
        If oDialog.GetType().Name <> "DialogForm" Then Return False
        Print_File_Manager.My.MyProject.Forms.Form1.FolderBrowserDialog1.SelectedPath = sPath
        Click(oDialog, "OK")
        Return True
    End Function

    ''' <summary>
    ''' Clicks the button with this text on a form or any of its panels.
    ''' </summary>
    Public Shared Sub Click(ByVal oParent As Control, ByVal sText As String)
        Dim oButton As Button = Buttons(oParent).First(Function(b) b.Text = sText)
        oButton.PerformClick()
    End Sub

    Private Shared Function Buttons(ByVal oParent As Control) As IEnumerable(Of Button)
        Return oParent.Controls.OfType(Of Button)().Concat(oParent.Controls.Cast(Of Control)().SelectMany(AddressOf Buttons))
    End Function

    ''' <summary>
    ''' Raises a protected event method of a control, such as OnDragDrop or OnDoubleClick.
    ''' </summary>
    Public Shared Sub Raise(ByVal oControl As Control, ByVal sMethod As String, ByVal oArgs As EventArgs)
        GetType(Control).GetMethod(sMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oControl, {oArgs})
    End Sub

    ''' <summary>
    ''' The documents in the spool as printer/file name, in the order they were printed.
    ''' </summary>
    Public Function Spooled() As String()
        Dim sSpool As String = Path.Combine(Folder, "spool")
        If Not Directory.Exists(sSpool) Then Return {}
        Return Directory.GetFiles(sSpool, "*", SearchOption.AllDirectories).Select(Function(s) s.Substring(sSpool.Length + 1)).OrderBy(Function(s) s).ToArray()
    End Function

    ''' <summary>
    ''' Makes a file in the test's folder, with its own path as content.
    ''' </summary>
    Public Function MakeFile(ByVal sName As String) As String
        Dim sPath As String = Path.Combine(Folder, sName)
        Directory.CreateDirectory(Path.GetDirectoryName(sPath))
        File.WriteAllText(sPath, sPath)
        Return sPath
    End Function

    Public Function Setting(ByVal sApp As String, ByVal sSection As String, ByVal sKey As String) As String
        Return GetSetting(sApp, sSection, sKey, "")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub
End Class
