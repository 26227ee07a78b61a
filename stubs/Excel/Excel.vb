' Stand-in for Excel's automation library, which this machine lacks: only the members that
' excelappdform.append_Click calls, doing the work on real .xls files through NPOI.

Public Enum XlCellType
    xlCellTypeLastCell = 11
End Enum

Public Class Application
    Public Property DisplayAlerts As Boolean = True
    Public ReadOnly Property Workbooks As New Workbooks()

    Public Sub Quit()
        ' No Excel process stands behind this stand-in, so there is nothing left to end.
    End Sub
End Class

Public Class Workbooks
    ' A new workbook holds one empty sheet, as Excel's does.
    Public Function Add() As Workbook
        Dim book As New HSSFWorkbook()
        book.CreateSheet("Sheet1")
        Return New Workbook(book)
    End Function

    Public Function Open(Filename As String) As Workbook
        Using stream As New IO.FileStream(Filename, IO.FileMode.Open, IO.FileAccess.Read)
            Return New Workbook(New HSSFWorkbook(stream))
        End Using
    End Function
End Class

Public Class Workbook
    Private ReadOnly book As HSSFWorkbook

    Friend Sub New(book As HSSFWorkbook)
        Me.book = book
    End Sub

    Public ReadOnly Property Worksheets As Sheets
        Get
            Return New Sheets(book)
        End Get
    End Property

    Public Sub SaveAs(Filename As String)
        Using stream As New IO.FileStream(Filename, IO.FileMode.Create)
            book.Write(stream)
        End Using
    End Sub

    ' Only SaveAs writes a file: the workbook is let go unsaved whatever SaveChanges says.
    Public Sub Close(SaveChanges As Boolean)
        book.Close()
    End Sub
End Class

Public Class Sheets
    Private ReadOnly book As HSSFWorkbook

    Friend Sub New(book As HSSFWorkbook)
        Me.book = book
    End Sub

    ' Puts the new sheet in front of the others and makes it the active one.
    Public Function Add() As Worksheet
        Dim sheet As ISheet = book.CreateSheet("Sheet" & (book.NumberOfSheets + 1))
        book.SetSheetOrder(sheet.SheetName, 0)
        book.SetActiveSheet(0)
        book.SetSelectedTab(0)
        Return New Worksheet(sheet)
    End Function

    Public Function Item(Index As Integer) As Worksheet
        Return New Worksheet(book.GetSheetAt(Index - 1))
    End Function
End Class

Public Class Worksheet
    Private ReadOnly sheet As ISheet

    Friend Sub New(sheet As ISheet)
        Me.sheet = sheet
    End Sub

    ' Every cell of an .xls sheet: 65536 rows by 256 columns.
    Public ReadOnly Property Cells As Range
        Get
            Return New Range(sheet, 0, 0, 65535, 255)
        End Get
    End Property

    Public ReadOnly Property UsedRange As Range
        Get
            Return Cells.UsedCells()
        End Get
    End Property
End Class

Public Class Range
    Friend ReadOnly sheet As ISheet
    Friend ReadOnly firstRow, firstColumn, lastRow, lastColumn As Integer
    Private ReadOnly byRows As Boolean

    Friend Sub New(sheet As ISheet, firstRow As Integer, firstColumn As Integer, lastRow As Integer, lastColumn As Integer, Optional byRows As Boolean = False)
        Me.sheet = sheet
        Me.firstRow = firstRow
        Me.firstColumn = firstColumn
        Me.lastRow = lastRow
        Me.lastColumn = lastColumn
        Me.byRows = byRows
    End Sub

    ' The number of the range's first row.
    Public ReadOnly Property Row As Integer
        Get
            Return firstRow + 1
        End Get
    End Property

    ' The same cells, counted by row.
    Public ReadOnly Property Rows As Range
        Get
            Return New Range(sheet, firstRow, firstColumn, lastRow, lastColumn, True)
        End Get
    End Property

    Public ReadOnly Property Columns As Range
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Dim height As Integer = lastRow - firstRow + 1
            Return If(byRows, height, height * (lastColumn - firstColumn + 1))
        End Get
    End Property

    ' Cell1 and Cell2 are addresses such as "B12", read from this range's top-left cell, or ranges.
    Public Function Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
        Dim first As Range = Resolve(Cell1)
        Dim last As Range = If(Cell2 Is Nothing, first, Resolve(Cell2))
        Return New Range(sheet, first.firstRow, first.firstColumn, last.lastRow, last.lastColumn)
    End Function

    Private Function Resolve(cell As Object) As Range
        If TypeOf cell Is Range Then Return cell
        Dim address As New CellReference(CStr(cell))
        Return New Range(sheet, firstRow + address.Row, firstColumn + address.Col, firstRow + address.Row, firstColumn + address.Col)
    End Function

    ' From the first used row and column of the sheet to the last used row and column. On an
    ' empty sheet top and left are never lowered, so the Min calls bring the range back to A1.
    Friend Function UsedCells() As Range
        Dim top As Integer = Integer.MaxValue, left As Integer = Integer.MaxValue, bottom As Integer = 0, right As Integer = 0
        Dim rows As IEnumerator = sheet.GetRowEnumerator()
        While rows.MoveNext()
            Dim used As IRow = rows.Current
            If used.LastCellNum > 0 Then
                top = Math.Min(top, used.RowNum)
                left = Math.Min(left, used.FirstCellNum)
                bottom = Math.Max(bottom, used.RowNum)
                right = Math.Max(right, used.LastCellNum - 1)
            End If
        End While
        Return New Range(sheet, Math.Min(top, bottom), Math.Min(left, right), bottom, right)
    End Function

    ' The cell at the last used row and the last used column of the sheet; A1 on an empty sheet.
    Public Function SpecialCells(Type As XlCellType) As Range
        Dim used As Range = UsedCells()
        Return New Range(sheet, used.lastRow, used.lastColumn, used.lastRow, used.lastColumn)
    End Function

    ' Puts each cell's value (a formula's result) at the same place from the destination's
    ' top-left cell.
    Public Sub Copy(Destination As Range)
        For r As Integer = firstRow To lastRow
            Dim source As IRow = sheet.GetRow(r)
            If source Is Nothing Then Continue For
            For c As Integer = firstColumn To Math.Min(lastColumn, source.LastCellNum - 1)
                Dim cell As ICell = source.GetCell(c)
                If cell Is Nothing Then Continue For
                Dim at As Integer = Destination.firstRow + r - firstRow
                Dim target As IRow = If(Destination.sheet.GetRow(at), Destination.sheet.CreateRow(at))
                Dim copy As ICell = target.CreateCell(Destination.firstColumn + c - firstColumn)
                Select Case If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
                    Case CellType.String : copy.SetCellValue(cell.StringCellValue)
                    Case CellType.Numeric : copy.SetCellValue(cell.NumericCellValue)
                    Case CellType.Boolean : copy.SetCellValue(cell.BooleanCellValue)
                End Select
            Next
        Next
    End Sub

    Public Sub AutoFit()
        For c As Integer = firstColumn To lastColumn
            sheet.AutoSizeColumn(c)
        Next
    End Sub
End Class
