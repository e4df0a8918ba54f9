Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' Sends a file's bytes raw to a printer through the spooler API in winspool.drv.
''' </summary>
Public Class clsPrint

    ''' <summary>
    ''' Sequential layout with Ansi strings lays the three fields out in order as ANSI string
    ''' pointers, the shape StartDocPrinterA reads at level 1; pOutputFile stays Nothing, so no
    ''' output file is named.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Private Structure DOCINFOA
        Public pDocName As String
        Public pOutputFile As String
        Public pDataType As String
    End Structure

    ''' <summary>
    ''' The Ansi declarations with the A aliases pass the printer name as an ANSI string, matching
    ''' DOCINFOA.
    ''' </summary>
    Private Declare Ansi Function OpenPrinter Lib "winspool.drv" Alias "OpenPrinterA" (ByVal pPrinterName As String, ByRef phPrinter As IntPtr, ByVal pDefault As IntPtr) As Boolean
    Private Declare Ansi Function StartDocPrinter Lib "winspool.drv" Alias "StartDocPrinterA" (ByVal hPrinter As IntPtr, ByVal Level As Integer, ByRef pDocInfo As DOCINFOA) As Integer
    Private Declare Function StartPagePrinter Lib "winspool.drv" (ByVal hPrinter As IntPtr) As Boolean
    Private Declare Function WritePrinter Lib "winspool.drv" (ByVal hPrinter As IntPtr, ByVal pBuf As Byte(), ByVal cbBuf As Integer, ByRef pcWritten As Integer) As Boolean
    Private Declare Function EndPagePrinter Lib "winspool.drv" (ByVal hPrinter As IntPtr) As Boolean
    Private Declare Function EndDocPrinter Lib "winspool.drv" (ByVal hPrinter As IntPtr) As Boolean
    Private Declare Function ClosePrinter Lib "winspool.drv" (ByVal hPrinter As IntPtr) As Boolean

    ''' <summary>
    ''' Prints the file once per copy, each copy as a document of its own. Throws when the
    ''' spooler refuses.
    ''' </summary>
    Public Shared Sub SendFileToPrinter(ByVal sPrinterName As String, ByVal sFileFullName As String, ByVal iCopies As Integer)
        ' The file is read once and reused for every copy; a missing file throws here, before any
        ' printer handle is opened.
        Dim bData As Byte() = File.ReadAllBytes(sFileFullName)
        Dim hPrinter As IntPtr
        Dim oDocInfo As New DOCINFOA
        Dim iWritten As Integer

        ' Folders may be joined with "\" also where it is not the separator.
        oDocInfo.pDocName = Path.GetFileName(sFileFullName.Replace("\"c, Path.DirectorySeparatorChar))
        ' "RAW" has the spooler pass the bytes to the device unchanged, so the file must already
        ' be in the printer's own format.
        oDocInfo.pDataType = "RAW"

        ' The throw comes before the Try, so ClosePrinter is never called with a handle that was
        ' not opened.
        If Not OpenPrinter(sPrinterName, hPrinter, IntPtr.Zero) Then
            Throw New IOException("The spooler refused printer " & sPrinterName & ".")
        End If
        Try
            ' Each copy is a document of its own: with iCopies 2 the file is spooled twice as two
            ' jobs, and with 0 or less nothing is sent but the printer is still opened and closed.
            For iCopy As Integer = 1 To iCopies
                If StartDocPrinter(hPrinter, 1, oDocInfo) = 0 Then
                    Throw New IOException("The spooler refused the document " & oDocInfo.pDocName & ".")
                End If
                StartPagePrinter(hPrinter)
                ' The write's result is checked only after EndPagePrinter and EndDocPrinter, so
                ' the document is closed even when the write falls short.
                Dim bWritten As Boolean = WritePrinter(hPrinter, bData, bData.Length, iWritten)
                EndPagePrinter(hPrinter)
                EndDocPrinter(hPrinter)
                If Not bWritten Or iWritten <> bData.Length Then
                    Throw New IOException("The spooler did not take all of " & oDocInfo.pDocName & ".")
                End If
            Next
        Finally
            ' Runs on success and on every throw inside the loop, so the handle is always
            ' released.
            ClosePrinter(hPrinter)
        End Try
    End Sub

End Class
