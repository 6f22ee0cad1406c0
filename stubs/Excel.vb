' Stand-in for Excel's interop assembly (Microsoft.Office.Interop.Excel), which needs Excel and COM.
' It has only the members that Form1.taskToExcel calls, kept in a ClosedXML workbook, so that
' SaveAs writes a real .xlsx with what the form set.

Public Class Application
    Public Property DisplayAlerts As Boolean = True
    Public Property Visible As Boolean
    Public ReadOnly Property Workbooks As New Workbooks

    Public Sub Quit()
    End Sub
End Class

Public Class Workbooks
    Public Function Add() As Workbook
        Return New Workbook
    End Function
End Class

Public Class Workbook
    Private ReadOnly Book As New XLWorkbook

    Public ReadOnly Property Sheets As Sheets

    Friend Sub New()
        Book.Worksheets.Add("Sheet1")
        Sheets = New Sheets(Book)
    End Sub

    Public Sub SaveAs(Filename As Object)
        Book.SaveAs(CStr(Filename))
    End Sub

    Public Sub Close()
        Book.Dispose()
    End Sub
End Class

Public Class Sheets
    Private ReadOnly Book As XLWorkbook

    Friend Sub New(Book As XLWorkbook)
        Me.Book = Book
    End Sub

    Default Public ReadOnly Property Item(Index As Object) As Worksheet
        Get
            Return New Worksheet(Book.Worksheet(CInt(Index)))
        End Get
    End Property
End Class

Public Class Worksheet
    Public ReadOnly Property Cells As Range
    Public ReadOnly Property Columns As Range

    Friend Sub New(Sheet As IXLWorksheet)
        Cells = New Range(Sheet, Sheet, False)
        Columns = New Range(Sheet, Sheet, True)
    End Sub
End Class

''' <summary>
''' The sheet's Cells or Columns, or one column of them, whose width Columns(n).ColumnWidth sets.
''' </summary>
Public Class Range
    Private ReadOnly Sheet As IXLWorksheet
    Private ReadOnly Target As IXLRangeBase
    Private ReadOnly OfColumns As Boolean

    Friend Sub New(Sheet As IXLWorksheet, Target As IXLRangeBase, OfColumns As Boolean)
        Me.Sheet = Sheet
        Me.Target = Target
        Me.OfColumns = OfColumns
    End Sub

    ''' <summary>
    ''' Columns(n) is column n; Cells(row, column) is the value of one cell.
    ''' </summary>
    Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
        Get
            If OfColumns Then Return New Range(Sheet, Sheet.Column(CInt(RowIndex)), False)
            Return Sheet.Cell(CInt(RowIndex), CInt(ColumnIndex)).Value
        End Get
        Set(value As Object)
            Sheet.Cell(CInt(RowIndex), CInt(ColumnIndex)).Value = value
        End Set
    End Property

    Public ReadOnly Property Font As Font
        Get
            Return New Font(Target.Style.Font)
        End Get
    End Property

    ''' <summary>
    ''' The height of every row of the sheet.
    ''' </summary>
    Public WriteOnly Property RowHeight As Object
        Set(value As Object)
            Sheet.RowHeight = CDbl(value)
        End Set
    End Property

    ''' <summary>
    ''' Kept as set; the .xlsx has its default alignments.
    ''' </summary>
    Public Property HorizontalAlignment As Object
    Public Property VerticalAlignment As Object

    Public WriteOnly Property ColumnWidth As Object
        Set(value As Object)
            CType(Target, IXLColumn).Width = CDbl(value)
        End Set
    End Property
End Class

Public Class Font
    Private ReadOnly Target As IXLFont

    Friend Sub New(Target As IXLFont)
        Me.Target = Target
    End Sub

    Public WriteOnly Property Name As Object
        Set(value As Object)
            Target.FontName = CStr(value)
        End Set
    End Property

    Public WriteOnly Property Size As Object
        Set(value As Object)
            Target.FontSize = CDbl(value)
        End Set
    End Property
End Class
