Imports Print_File_Manager

Public Class StartTests

    <Fact>
    Public Sub StartRestoresWhatTheLastSendAndExitSaved()
        Using ui As New Ui()
            Dim sFolder As String = Path.GetDirectoryName(ui.MakeFile("list/a.plt"))
            ui.Answer = Function(d) Ui.ChooseFolder(d, sFolder)
            ui.Run(Sub(f)
                       ' The registration form is shown at start, before this lambda runs.
                       Assert.Contains("RegistrationForm", ui.Seen)
                       Assert.Contains("Plotter1", f.lstPlotDevices.Items.Cast(Of String)())
                       ' On the first run no printer is selected and the Specify Folder tab is
                       ' open.
                       Assert.Equal(-1, f.lstPlotDevices.SelectedIndex)
                       Assert.Equal("Specify Folder", f.TabControl1.SelectedTab.Text)
                       f.lstPlotDevices.SelectedItem = "Plotter1"
                       ' The same folder is chosen on the Specify Folder tab and on the list tab;
                       ' the Send on tab 0 then finds an empty list.
                       f.btnSelectFolder.PerformClick()
                       f.TabControl1.SelectedIndex = 1
                       f.btnSelectFolderListTab.PerformClick()
                       f.TabControl1.SelectedIndex = 0
                       f.btnPlot.PerformClick()
                       f.Left = 140
                       f.Top = 90
                       ' Exit saves the printer, the tab, the folder and the window position, and
                       ' the second run restores them.
                       f.btnExit.PerformClick()
                   End Sub)
            ui.Run(Sub(f)
                       Assert.Equal("Plotter1", f.lstPlotDevices.Text)
                       Assert.Equal("Drag and Drop", f.TabControl1.SelectedTab.Text)
                       ' The folder is saved with a trailing backslash.
                       Assert.Equal(sFolder & "\", f.txtUseFolderListTab.Text)
                       Assert.Equal(140, f.Left)
                       Assert.Equal(90, f.Top)
                   End Sub)
            ' The setting is read again after both runs, under LastSettings.
            Assert.Equal(sFolder & "\", ui.Setting(Ui.AppName, "LastSettings", "PlotSpecifiedFolder"))
        End Using
    End Sub

    <Fact>
    Public Sub SplashShowsAtStartThenClosesByItself()
        Using ui As New Ui()
            ui.Run(Sub(f)
                       ' The splash was shown and has already closed by the time the main form's
                       ' lambda runs, leaving the main form enabled.
                       Assert.Contains("SplashScreen1", ui.Seen)
                       Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(o) TypeOf o Is SplashScreen1)
                       Assert.True(f.Enabled)
                   End Sub)
            ' The registration dialog is closed at once, before the splash's timer closes it.
            Assert.True(ui.EnabledBesideSplash, "The splash disabled the main window.")
        End Using
    End Sub

End Class
