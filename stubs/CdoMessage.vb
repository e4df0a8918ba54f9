' Stand-in for CDO's Message object (ProgId "CDO.Message"), for running Print File Manager where
' there is no CDO. Send writes the message (To, Subject, body) as a file into the outbox folder,
' named by the environment variable PFM_OUTBOX (default: outbox in the working folder).
Imports System.IO
Imports System.Runtime.InteropServices

<ProgId("CDO.Message")>
Public Class CdoMessage
    Public Property [To] As String
    Public Property Subject As String
    Public Property TextBody As String

    Public Sub Send()
        Dim sOutbox As String = Environment.GetEnvironmentVariable("PFM_OUTBOX")
        If String.IsNullOrEmpty(sOutbox) Then sOutbox = "outbox"
        Directory.CreateDirectory(sOutbox)

        File.WriteAllText(Path.Combine(sOutbox, Now.ToString("yyyyMMdd-HHmmss-fff-") & Guid.NewGuid().ToString("N") & ".eml"),
                          "To: " & [To] & vbCrLf & "Subject: " & Subject & vbCrLf & vbCrLf & TextBody)
    End Sub
End Class
