Imports System.IO
Public Class FileInfoEx
    Public FileInfo As FileInfo = Nothing
    ''' <summary>
    ''' Wraps a FileInfo for the path; the file need not exist.
    ''' </summary>
    Public Sub New(ByVal Path As String)
        FileInfo = New FileInfo(Path)
    End Sub
    ''' <summary>
    ''' Shows only the name with extension, without the directory.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return FileInfo.Name
    End Function
End Class
