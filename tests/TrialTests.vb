Imports Print_File_Manager

''' <summary>
''' Each test runs the program through Ui, which starts Form1 on its own thread and answers dialogs
''' from a timer. Settings and folders are fresh for every test.
''' </summary>
Public Class TrialTests

    ''' <summary>
    ''' Returns False for any form that is not the registration dialog, so Ui gives that form its
    ''' default answer. After the job runs, the dialog is cancelled so that Run can go on.
    ''' </summary>
    Private Shared Function Registration(ByVal oDialog As Form, ByVal job As Action(Of RegistrationForm)) As Boolean
        Dim oRegistration As RegistrationForm = TryCast(oDialog, RegistrationForm)
        If oRegistration Is Nothing Then Return False
        job(oRegistration)
        oRegistration.btnCancel.PerformClick()
        Return True
    End Function

    <Fact>
    Public Sub FirstStartOpensRegistrationWithUserCodeAndRegisterOpensItAgain()
        Using ui As New Ui()
            Dim shown As New List(Of String)
            ' Records the user code and the grace-period label as one string each time the dialog
            ' opens, so the two openings can be compared whole.
            ui.Answer = Function(d) Registration(d, Sub(r) shown.Add(r.UserCodeBox.Text & " " & r.Label2.Text))
            ui.Run(Sub(f)
                       Assert.True(f.RegisterButton.Visible)
                       f.RegisterButton.PerformClick()
                   End Sub)
            Assert.Equal(2, shown.Count)
            ' The first entry comes from the first start and the second from RegisterButton. Equal
            ' entries show that reopening the dialog changes neither the code nor the days left.
            Assert.Matches("^[0-9A-F]{32,} There are 30 day\(s\) left in your grace period\.$", shown(0))
            Assert.Equal(shown(0), shown(1))
        End Using
    End Sub

    <Fact>
    Public Sub SendUserCodeMailsTheCodeToSalesAndExtendsTheTrialOnce()
        Using ui As New Ui()
            Dim sCode As String = Nothing
            Dim labels As New List(Of String)
            Dim outbox As String = Path.Combine(ui.Folder, "outbox")
            ui.Answer = Function(d) Registration(d, Sub(r)
                                                         sCode = r.UserCodeBox.Text
                                                         ' With fresh settings the first start shows 30 days.
                                                         ' One send raises this to 40, and the second click
                                                         ' below leaves it at 40.
                                                         r.btnE.PerformClick()
                                                         labels.Add(r.Label2.Text)
                                                         ' The outbox holds two files after the first send.
                                                         labels.Add(Directory.GetFiles(outbox).Length.ToString())
                                                         r.btnE.PerformClick()
                                                         labels.Add(r.Label2.Text)
                                                     End Sub)
            ui.Run(Sub(f) Assert.True(f.RegisterButton.Visible))

            Assert.Equal({"There are 40 day(s) left in your grace period.", "2", "There are 40 day(s) left in your grace period."}, labels)
            ' Takes the first .eml by name, in case the second click wrote another.
            Dim sMessage As String = File.ReadAllText(Directory.GetFiles(outbox, "*.eml").OrderBy(Function(s) s).First())
            Assert.StartsWith("To: sales@vendor.example" & vbCrLf & "Subject: License key request, ", sMessage)
            Assert.EndsWith(vbCrLf & vbCrLf & sCode & vbCrLf & " click_au" & vbCrLf & "0", sMessage)
            Dim sLine As String = File.ReadAllLines(Path.Combine(outbox, "shell.log"))(0)
            Assert.StartsWith("open mailto:sales@vendor.example?subject=License%20key%20request%2C%20", sLine)
            ' The same body is percent-encoded in the mailto line: CRLF becomes %0D%0A and a space
            ' becomes %20. This line ends with click_ma, where the .eml ends with click_au.
            Assert.EndsWith("&body=" & sCode & "%0D%0A%20click_ma%0D%0A0", sLine)
        End Using
    End Sub

    <Fact>
    Public Sub WrongOrEmptyKeyFailsValidationAndSavesNothing()
        Using ui As New Ui()
            ui.Answer = Function(d) Registration(d, Sub(r)
                                                         ' A well-formed 32-hex-digit key that is not
                                                         ' accepted, and then an empty key. Both give the
                                                         ' same message box.
                                                         r.LicenseKeyBox.Text = "00112233445566778899AABBCCDDEEFF"
                                                         r.ValidateButton.PerformClick()
                                                         r.LicenseKeyBox.Text = ""
                                                         r.ValidateButton.PerformClick()
                                                     End Sub)
            ui.Run(Sub(f) Assert.True(f.RegisterButton.Visible))
            Assert.Equal(Enumerable.Repeat("Validation failed! Please contact sales@vendor.example for help.", 2), ui.Messages)
            ' Setting returns "" when the key is absent, so this also covers the case where
            ' nothing was ever saved.
            Assert.Equal("", ui.Setting(Ui.TrialAppName, "position", "lk"))
        End Using
    End Sub

    <Fact>
    Public Sub SendCountsClicksAndStopsWhenTheGracePeriodIsOver()
        Using ui As New Ui()
            Dim sFile As String = ui.MakeFile("a.plt")
            Dim iRegistrations As Integer
            ui.Answer = Function(d) Registration(d, Sub(r) iRegistrations += 1)
            ' Picks the plotter and the first tab, queues the file and clicks Plot.
            Dim send As Action(Of Form1) = Sub(f)
                                               f.lstPlotDevices.SelectedItem = "Plotter1"
                                               f.TabControl1.SelectedIndex = 0
                                               f.lstDragDrop.Items.Add(sFile)
                                               f.btnPlot.PerformClick()
                                           End Sub
            ui.Run(send)
            Assert.Equal(1, ClickTracker.CiteClickuri())
            ' The file is spooled under the printer's folder with a 00001- prefix.
            Assert.Equal({"Plotter1/00001-a.plt"}, ui.Spooled())

            ' Moves the first-run date back 31 days, one past the 30-day grace period.
            SaveSetting(Ui.TrialAppName, "position", "fr", Today.AddDays(-31).ToString("yyyy-MM-dd"))
            iRegistrations = 0
            ui.Run(send)
            Assert.Equal(2, iRegistrations)
            ' Nothing new is spooled. Messages accumulates across both runs, so this whole test
            ' showed only one message box.
            Assert.Equal({"Plotter1/00001-a.plt"}, ui.Spooled())
            Assert.Equal(1, ui.Messages.Count)
        End Using
    End Sub

End Class
