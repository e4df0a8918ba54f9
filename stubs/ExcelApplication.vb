' Stand-in for Excel's Application object (ProgId "Excel.Application"), for running Print File
' Manager where there is no Excel. Its open workbooks are the .xlsx files of the folder named by
' the environment variable PFM_EXCEL (default: the working folder), read and written with
' ClosedXML. Only the members that the program calls are here.
Imports System.IO
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

<ProgId("Excel.Application")>
Public Class ExcelApplication
    Public Property Visible As Boolean
    Public ReadOnly Property Workbooks As New List(Of Workbook)

    Public Sub New()
        Dim sFolder As String = Environment.GetEnvironmentVariable("PFM_EXCEL")
        If String.IsNullOrEmpty(sFolder) Then sFolder = Directory.GetCurrentDirectory()

        For Each sFile As String In Directory.GetFiles(sFolder, "*.xlsx")
            Workbooks.Add(New Workbook(sFile))
        Next
    End Sub
End Class

Public Class Workbook
    Private ReadOnly oBook As XLWorkbook

    Public ReadOnly Property FullName As String

    Friend Sub New(ByVal sFullName As String)
        FullName = Path.GetFullPath(sFullName)
        oBook = New XLWorkbook(FullName)
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return Path.GetFileName(FullName)
        End Get
    End Property

    ''' <summary>
    ''' The stand-in has no windows to bring forward.
    ''' </summary>
    Public Sub Activate()
    End Sub

    Public ReadOnly Property ActiveSheet As Worksheet
        Get
            Return New Worksheet(Me, If(oBook.Worksheets.FirstOrDefault(Function(s) s.TabActive), oBook.Worksheet(1)))
        End Get
    End Property

    ''' <summary>
    ''' By number from 1, or by name; throws when there is no such sheet, as Excel does.
    ''' </summary>
    Public ReadOnly Property Worksheets(ByVal Index As Object) As Worksheet
        Get
            If TypeOf Index Is String Then
                Return New Worksheet(Me, oBook.Worksheet(CStr(Index)))
            End If
            Return New Worksheet(Me, oBook.Worksheet(CInt(Index)))
        End Get
    End Property

    Friend Sub Save()
        oBook.Save()
    End Sub
End Class

Public Class Worksheet
    Private ReadOnly oWorkbook As Workbook
    Private ReadOnly oSheet As IXLWorksheet

    Friend Sub New(ByVal oParent As Workbook, ByVal oXLSheet As IXLWorksheet)
        oWorkbook = oParent
        oSheet = oXLSheet
    End Sub

    ''' <summary>
    ''' An empty sheet's used range starts at row 1 and has no rows.
    ''' </summary>
    Public ReadOnly Property UsedRange As Range
        Get
            Dim oUsed As IXLRange = oSheet.RangeUsed()
            If oUsed Is Nothing Then Return New Range(oWorkbook, oSheet.Cell(1, 1), 0)
            Return New Range(oWorkbook, oUsed.FirstCell(), oUsed.RowCount())
        End Get
    End Property

    Public ReadOnly Property Range(ByVal sAddress As String) As Range
        Get
            Return New Range(oWorkbook, oSheet.Cell(sAddress), 1)
        End Get
    End Property
End Class

''' <summary>
''' A block of rows that starts at one cell; Value and Interior are that cell's.
''' </summary>
Public Class Range
    Private ReadOnly oWorkbook As Workbook
    Private ReadOnly oCell As IXLCell
    Private ReadOnly iRowCount As Integer

    Friend Sub New(ByVal oParent As Workbook, ByVal oFirstCell As IXLCell, ByVal iRows As Integer)
        oWorkbook = oParent
        oCell = oFirstCell
        iRowCount = iRows
    End Sub

    Public ReadOnly Property Row As Integer
        Get
            Return oCell.Address.RowNumber
        End Get
    End Property

    Public ReadOnly Property Rows As RowCollection
        Get
            Return New RowCollection(iRowCount)
        End Get
    End Property

    ''' <summary>
    ''' Nothing for an empty cell, as Excel gives.
    ''' </summary>
    Public ReadOnly Property Value As Object
        Get
            If oCell.Value.IsBlank Then Return Nothing
            Return oCell.Value.ToString()
        End Get
    End Property

    Public ReadOnly Property Interior As Interior
        Get
            Return New Interior(oWorkbook, oCell)
        End Get
    End Property
End Class

Public Class RowCollection
    Public ReadOnly Property Count As Integer

    Friend Sub New(ByVal iCount As Integer)
        Count = iCount
    End Sub
End Class

Public Class Interior
    Private ReadOnly oWorkbook As Workbook
    Private ReadOnly oCell As IXLCell

    Friend Sub New(ByVal oParent As Workbook, ByVal oXLCell As IXLCell)
        oWorkbook = oParent
        oCell = oXLCell
    End Sub

    ''' <summary>
    ''' Excel's colour index (3 is red) fills the cell, and the workbook is saved so that the mark
    ''' can be seen. Excel's index n is the file format's indexed colour n + 7.
    ''' </summary>
    Public WriteOnly Property ColorIndex As Integer
        Set(ByVal iColorIndex As Integer)
            oCell.Style.Fill.BackgroundColor = XLColor.FromIndex(iColorIndex + 7)
            oWorkbook.Save()
        End Set
    End Property
End Class
