' Stand-in for Excel's automation objects (ProgId Excel.Application), which are not on this machine:
' only the members the program calls, reading and writing real workbook files through NPOI.
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Namespace Excel

    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks(Me)

        ' Excel 2016 and later report 16.0.
        Public ReadOnly Property Version As String = "16.0"

        Public Sub Quit()
            Workbooks.Books.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly Books As New List(Of Workbook)
        Private ReadOnly _app As Application

        Friend Sub New(app As Application)
            _app = app
        End Sub

        ' A new workbook holds one sheet, Sheet1, as Excel's default does.
        Public Function Add() As Workbook
            Dim book As New Workbook(_app, New XSSFWorkbook())
            book.Book.CreateSheet("Sheet1")
            Books.Add(book)
            Return book
        End Function

        Public Function Open(Filename As String) As Workbook
            Using stream As New FileStream(LocalPath(Filename), FileMode.Open, FileAccess.Read)
                Dim book As New Workbook(_app, WorkbookFactory.Create(stream))
                Books.Add(book)
                Return book
            End Using
        End Function

        ' Excel takes Windows paths: a backslash separates folders.
        Friend Shared Function LocalPath(file As String) As String
            Return file.Replace("\"c, Path.DirectorySeparatorChar)
        End Function
    End Class

    Public Class Workbook
        Friend Book As IWorkbook
        Public ReadOnly Property Application As Application

        Friend Sub New(app As Application, book As IWorkbook)
            Application = app
            Me.Book = book
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return New Sheets(Me)
            End Get
        End Property

        ' FileFormat: 51 .xlsx, 52 .xlsm, 56 and -4143 .xls. A name without an extension takes the format's own,
        ' as Excel does.
        Public Sub SaveAs(Filename As String, Optional FileFormat As Object = 51)
            Dim target As String = Workbooks.LocalPath(Filename)
            Dim format As Integer = CInt(FileFormat)
            Dim extension As String
            Select Case format
                Case 51 : extension = ".xlsx"
                Case 52 : extension = ".xlsm"
                Case 56, -4143 : extension = ".xls"
                Case Else : Throw New NotSupportedException("FileFormat " & format)
            End Select
            If Path.GetExtension(target) = "" Then target &= extension
            Dim asBinary As Boolean = (extension = ".xls")
            If asBinary <> (TypeOf Book Is HSSFWorkbook) OrElse (format = 52) <> (TypeOf Book Is XSSFWorkbook AndAlso CType(Book, XSSFWorkbook).IsMacroEnabled()) Then
                Book = CopyValues(Book, If(asBinary, CType(New HSSFWorkbook(), IWorkbook), New XSSFWorkbook(If(format = 52, XSSFWorkbookType.XLSM, XSSFWorkbookType.XLSX))))
            End If
            Using stream As New MemoryStream()
                Book.Write(stream, True)
                File.WriteAllBytes(target, stream.ToArray())
            End Using
        End Sub

        ' The program closes a workbook only after SaveAs, with SaveChanges False.
        Public Sub Close(Optional SaveChanges As Object = False)
            Application.Workbooks.Books.Remove(Me)
        End Sub

        Private Shared Function CopyValues(source As IWorkbook, result As IWorkbook) As IWorkbook
            For i As Integer = 0 To source.NumberOfSheets - 1
                Dim sheet As ISheet = source.GetSheetAt(i)
                Dim copy As ISheet = result.CreateSheet(sheet.SheetName)
                For Each row As IRow In sheet
                    For Each cell As ICell In row
                        Dim target As New Range(copy, row.RowNum, cell.ColumnIndex)
                        target.Value = New Range(sheet, row.RowNum, cell.ColumnIndex).Value
                    Next
                Next
            Next
            Return result
        End Function
    End Class

    Public Class Sheets
        Private ReadOnly _book As Workbook

        Friend Sub New(book As Workbook)
            _book = book
        End Sub

        Default Public ReadOnly Property Item(Name As String) As Worksheet
            Get
                Dim sheet As ISheet = _book.Book.GetSheet(Name)
                If sheet Is Nothing Then Throw New ArgumentException("No sheet " & Name)
                Return New Worksheet(sheet)
            End Get
        End Property

        ' The new sheet goes before the others, as Excel puts it before the active (first) sheet.
        Public Function Add() As Worksheet
            Dim number As Integer = _book.Book.NumberOfSheets + 1
            Do While _book.Book.GetSheet("Sheet" & number) IsNot Nothing
                number += 1
            Loop
            Dim sheet As ISheet = _book.Book.CreateSheet("Sheet" & number)
            _book.Book.SetSheetOrder(sheet.SheetName, 0)
            Return New Worksheet(sheet)
        End Function
    End Class

    Public Class Worksheet
        Private ReadOnly _sheet As ISheet

        Friend Sub New(sheet As ISheet)
            _sheet = sheet
        End Sub

        ' Rows and columns count from 1, as in Excel.
        Public Function Cells(RowIndex As Integer, ColumnIndex As Integer) As Range
            Return New Range(_sheet, RowIndex - 1, ColumnIndex - 1)
        End Function
    End Class

    Public Class Range
        Private ReadOnly _sheet As ISheet
        Private ReadOnly _row, _column As Integer

        Friend Sub New(sheet As ISheet, row As Integer, column As Integer)
            _sheet = sheet
            _row = row
            _column = column
        End Sub

        ' Numbers, booleans and text are stored as such; an empty cell reads as Nothing.
        Public Property Value As Object
            Get
                Dim cell As ICell = _sheet.GetRow(_row)?.GetCell(_column)
                If cell Is Nothing Then Return Nothing
                Select Case If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
                    Case CellType.Numeric : Return cell.NumericCellValue
                    Case CellType.Boolean : Return cell.BooleanCellValue
                    Case CellType.String : Return cell.StringCellValue
                    Case Else : Return Nothing
                End Select
            End Get
            Set(value As Object)
                Dim row As IRow = If(_sheet.GetRow(_row), _sheet.CreateRow(_row))
                Dim cell As ICell = If(row.GetCell(_column), row.CreateCell(_column))
                If value Is Nothing Then
                    cell.SetBlank()
                ElseIf TypeOf value Is Boolean Then
                    cell.SetCellValue(CBool(value))
                ElseIf TypeOf value Is Date Then
                    cell.SetCellValue(CDate(value))
                ElseIf TypeOf value Is String OrElse TypeOf value Is Char Then
                    cell.SetCellValue(value.ToString())
                Else
                    cell.SetCellValue(CDbl(value))
                End If
            End Set
        End Property
    End Class

End Namespace
