' Reports unexpected errors to the user and, if the user agrees, to support by mail.
' FormatErrorText builds a report from the exception and the current Err number. For one specific
' error number it shows only a not-responding warning; otherwise it asks whether to report. OK
' sends the report through SendEmail and then opens it in the mail client through OpenEmail, while
' Cancel ends the program. Both mail helpers answer False instead of throwing.
Imports System.Runtime.InteropServices
Class clsError

    ''' <summary>
    ''' ANSI entry point of ShellExecute; for a mailto: URI the shell starts the registered mail
    ''' client.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" ( _
                        ByVal hwnd As Integer, _
                        ByVal lpOperation As String, _
                        ByVal lpFile As String, _
                        ByVal lpParameters As String, _
                        ByVal lpDirectory As String, _
                        ByVal nShowCmd As Integer) As Integer

    Private Const SW_SHOW As Short = 5

    ''' <summary>
    ''' An empty sCustomMessage yields a header with the Err number and assembly name, and any other
    ''' value replaces that header. The exception source and full ToString text follow in both
    ''' cases.
    ''' </summary>
    Public Shared Sub FormatErrorText(ByVal ex As Exception, Optional ByVal sCustomMessage As String = "")
        Dim sMessage As String

        If sCustomMessage = "" Then
            sMessage = "Error Number: " + Str(Err.Number)
            sMessage += vbCrLf + "Application Name: " + My.Application.Info.AssemblyName
        Else
            sMessage = sCustomMessage
        End If

        sMessage += vbCrLf + "Exception Source: " + ex.Source

        sMessage += vbCrLf + "Description: " + ex.ToString

        If Err.Number = -2147418111 Then
            MessageBox.Show("AutoCAD is not responding!" + vbCrLf + "Please verify if AutoCAD is " + _
            "waiting for a user input, and then try again.", "Attention!", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' The dialog shows only ex.Message; the fuller sMessage goes only into the mail
            ' bodies.
            If (MessageBox.Show("Error description: " + ex.Message + vbCrLf + _
                vbCrLf + "Please notify us now about this error to help " + _
                "improve the software." + vbCrLf + "An e-mail will be automatically " + _
                "created." + vbCrLf + vbCrLf + "(Cancel button will exit the " + _
                "application.)", "Unexpected error", MessageBoxButtons.OKCancel, _
                MessageBoxIcon.Exclamation) = DialogResult.OK) Then
                ' Both deliveries run one after the other with the same subject, and their bodies
                ' differ only in the marker line before the appended click value.
                SendEmail("support@vendor.example", "Unexpected error, " + _
                My.Application.Info.Title + " ~ Ver." + My.Application.Info.Version.Major.ToString + _
                "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Build.ToString, _
                sMessage + vbCrLf + "click_au" + vbCrLf + ClickTracker.CiteClickuri().ToString)
                OpenEmail("support@vendor.example", "Unexpected error, " + _
                My.Application.Info.Title + " ~ Ver." + My.Application.Info.Version.Major.ToString + _
                "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Build.ToString, _
                sMessage + vbCrLf + "click_ma" + vbCrLf + ClickTracker.CiteClickuri().ToString)
            Else
                End
            End If
        End If
    End Sub


    ''' <summary>
    ''' Subject and Body are ByRef but never reassigned here, so the caller's values stay unchanged.
    ''' A target that already starts with mailto: in any letter case is kept as it is.
    ''' </summary>
    Public Shared Function OpenEmail(Optional ByVal sTo As String = "", _
    Optional ByRef Subject As String = "", Optional ByRef Body As String = "") As Boolean

        Dim RetVal As Integer, hwnd As Integer

        Try

            If sTo = "" Then sTo = "support@vendor.example"

            Dim sShell As String
            sShell = sTo
            If Not LCase(sShell).StartsWith("mailto:") Then
                sShell = "mailto:" & sShell
            End If

            If Len(Subject) > 0 Then
                sShell = sShell & "?subject=" & Uri.EscapeDataString(Subject)
            End If
            If Len(Body) > 0 Then
                ' The first query field needs "?" and later ones "&", e.g.
                ' mailto:x?subject=S&body=B, or mailto:x?body=B without a subject. Both values are
                ' percent-encoded, so spaces, "&" and line breaks reach the mail client intact.
                sShell = sShell & IIf(Subject = "", "?", "&")
                sShell = sShell & "body=" & Uri.EscapeDataString(Body)
            End If

            ' hwnd is never assigned, so ShellExecute receives 0 as the owner window.
            RetVal = ShellExecute(hwnd, "open", sShell, vbNullString, _
                                 vbNullString, SW_SHOW)

            ' ShellExecute answers a value above 32 on success and an error code otherwise.
            Return RetVal > 32

        Catch ex As Exception
            ' An exception while building or launching the URI gives the same False as a failed
            ' launch.
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Sends without any user interaction. An empty sTo falls back to a different default recipient
    ''' than OpenEmail uses.
    ''' </summary>
    Public Shared Function SendEmail(Optional ByVal sTo As String = "", _
        Optional ByVal sSubject As String = "", Optional ByVal sMessage As String = "") As Boolean

        Dim objEmail As Object 'declare object as late binding

        Try


            ' With late binding, a missing CDO component only shows up at run time, as an
            ' exception caught below.
            objEmail = CreateObject("CDO.Message")


            objEmail.Subject = sSubject
            If sTo = "" Then sTo = "sales@vendor.example"
            objEmail.To = sTo
            objEmail.TextBody = sMessage 'body of the email

            ' Send uses whatever CDO configuration the machine provides, and a failure here also
            ' ends in the Catch with False.
            objEmail.Send()

            objEmail = Nothing

            Return True

        Catch ex As Exception
            Return False
        End Try


    End Function


End Class
