''' <summary>
''' Shows the registration screen: on load it fills a user code from SymmCrypto.e(hs, chi) and shows
''' the grace-period days from lZileramase, and its buttons open the vendor site, the store page or
''' a license-key email. A typed key passes only when SymmCrypto.d with chd turns it back into hs.
''' It is then stored in the registry, and the main form's register button is hidden.
''' </summary>
Public Class RegistrationForm
    Private Sub RegistrationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UserCodeBox.Text = SymmCrypto.e(hs, chi)
        Label2.Text = "There are " & lZileramase.ToString & " day(s) left in your grace period."
    End Sub

    Private Sub Image1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image1.Click
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub

    Private Sub btnBuyNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuyNow.Click
        System.Diagnostics.Process.Start("https://store.kagi.com/cgi-bin/store.cgi?storeID=STORE_ID_PLACEHOLDER&&")
    End Sub

	Private Sub btnE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE.Click
		' The same user code is sent twice, through SendEmail and then OpenEmail, with the
		' click_au and click_ma markers telling the two apart. For title App at version 2.1.300
		' the subject reads "License key request, App ~ Ver.2.1.300".
		clsError.SendEmail("sales@vendor.example", _
			"License key request, " & My.Application.Info.Title & " ~ Ver." & _
			My.Application.Info.Version.Major.ToString & _
			"." & My.Application.Info.Version.Minor.ToString & _
			"." & My.Application.Info.Version.Build.ToString, _
			UserCodeBox.Text & vbCrLf & " click_au" & vbCrLf & CiteClickuri.ToString)
		clsError.OpenEmail("sales@vendor.example", _
			"License key request, " & My.Application.Info.Title & " ~ Ver." & _
			My.Application.Info.Version.Major.ToString & _
			"." & My.Application.Info.Version.Minor.ToString & _
			"." & My.Application.Info.Version.Build.ToString, _
			UserCodeBox.Text & vbCrLf & " click_ma" & vbCrLf & CiteClickuri.ToString)
		ex()
		preatirziu()
		' Rebuilt after ex and preatirziu so the label shows lZileramase as it stands after those
		' calls.
		Label2.Text = "There are " & lZileramase.ToString & " day(s) left in your grace period."
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub ValidateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidateButton.Click
        Dim sTmp As String = SymmCrypto.d(LicenseKeyBox.Text, chd)
        ' And evaluates both tests, and the key passes only when the result is non-empty and
        ' equals hs.
        If sTmp.Length > 0 And sTmp = hs Then
            sTmp = GetSetting(SymmCrypto.e(My.Application.Info.AssemblyName & My.Application.Info.Version.Major.ToString, chi), "position", "lk")
            ' The registry app name comes from the assembly name plus the major version, so a key
            ' saved here is not found under a later major version.
            SaveSetting(SymmCrypto.e(My.Application.Info.AssemblyName & My.Application.Info.Version.Major.ToString, chi), "position", "lk", LicenseKeyBox.Text)
            MsgBox("License key validated successfully! Thank you.")
            Form1.RegisterButton.Visible = False
            Me.Close()
        Else
            MsgBox("Validation failed! Please contact sales@vendor.example for help.")
        End If
    End Sub
End Class
