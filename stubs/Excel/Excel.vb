' Stand-in for Microsoft.Office.Interop.Excel (Excel automation), which cannot be had here: the
' objects and members that the program calls (the Excel import screen Form97 and the grid export
' TransToExc), reading and writing real workbook files through the ClosedXML package.
' CreateObject("Excel.Application") finds Application by its ProgId. Files are written in the
' .xlsx format whatever name they are given (the export names its file .xls, which Excel opens).
Imports System.IO
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Namespace Global.Microsoft.Office.Interop.Excel

    <ComVisible(True), ProgId("Excel.Application")>
    Public Class Application
        Private ReadOnly mWorkbooks As Workbooks
        Private mVisible As Boolean

        Public Sub New()
            mWorkbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return mWorkbooks
            End Get
        End Property

        Public Property ActiveWorkbook As Workbook

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return ActiveWorkbook.ActiveSheet
            End Get
        End Property

        ' The cells of the active sheet.
        Public ReadOnly Property Cells As Range
            Get
                Return ActiveSheet.Cells
            End Get
        End Property

        ' The block from Cell1 to Cell2 (two Range objects of one sheet).
        Public Function Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            ' Cell1 and Cell2 must be Range objects here. An address string such as "A1:B2", which
            ' Excel accepts, fails this conversion.
            Dim A As Range = Cell1
            Dim B As Range = If(Cell2 Is Nothing, A, CType(Cell2, Range))
            Return New Range(A.Sheet, Math.Min(A.Row1, B.Row1), Math.Min(A.Col1, B.Col1), Math.Max(A.Row2, B.Row2), Math.Max(A.Col2, B.Col2))
        End Function

        ' Showing Excel shows the open workbooks: each one that has a file is opened in the
        ' desktop's program for its type. Where the desktop has none the file stays as saved.
        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                If Not value Then Exit Property
                For Each wb As Workbook In mWorkbooks
                    If wb.FullName <> "" Then
                        Try
                            Process.Start(New ProcessStartInfo(wb.FullName) With {.UseShellExecute = True})
                        Catch ex As Exception
                        End Try
                    End If
                Next
            End Set
        End Property

        ' The stand-in runs in this process and has no window of its own.
        Public ReadOnly Property Hwnd As Integer
            Get
                Return 0
            End Get
        End Property

        Public Sub Quit()
            ' Each workbook is closed and its unsaved changes are dropped without a prompt, unlike
            ' Excel, which asks about unsaved workbooks unless alerts are turned off.
            For Each wb As Workbook In mWorkbooks.ToArray()
                wb.Close()
            Next
        End Sub
    End Class

    Public Class Workbooks
        Inherits List(Of Workbook)

        Private ReadOnly App As Application

        Friend Sub New(ByVal owner As Application)
            App = owner
        End Sub

        ' A new workbook with one empty sheet.
        Public Overloads Function Add() As Workbook
            Dim XL As New XLWorkbook()
            XL.AddWorksheet("Sheet1")
            Return Track(New Workbook(App, XL, ""))
        End Function

        Public Function Open(ByVal Filename As String) As Workbook
            Dim XL As XLWorkbook
            Using fs As New FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                XL = New XLWorkbook(fs)
            End Using
            Return Track(New Workbook(App, XL, Path.GetFullPath(Filename)))
        End Function

        Private Function Track(ByVal wb As Workbook) As Workbook
            MyBase.Add(wb)
            App.ActiveWorkbook = wb
            Return wb
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly App As Application
        Friend ReadOnly XL As XLWorkbook
        Private ReadOnly mSheets As Sheets
        Private mFullName As String

        Friend Sub New(ByVal owner As Application, ByVal book As XLWorkbook, ByVal file As String)
            App = owner
            XL = book
            mFullName = file
            mSheets = New Sheets(Me)
        End Sub

        Public ReadOnly Property FullName As String
            Get
                Return mFullName
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return mSheets
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                ' This is always the first sheet, where Excel returns whichever sheet is currently
                ' active.
                Return New Worksheet(XL.Worksheet(1))
            End Get
        End Property

        Public Sub SaveAs(ByVal Filename As String)
            Using fs As New FileStream(Filename, FileMode.Create, FileAccess.Write)
                XL.SaveAs(fs)
            End Using
            mFullName = Path.GetFullPath(Filename)
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            ' SaveChanges is ignored, so nothing is written on close even when it is True, unlike
            ' Excel.
            App.Workbooks.Remove(Me)
            If App.ActiveWorkbook Is Me Then App.ActiveWorkbook = If(App.Workbooks.Count > 0, App.Workbooks(App.Workbooks.Count - 1), Nothing)
            XL.Dispose()
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly Book As Workbook

        Friend Sub New(ByVal owner As Workbook)
            Book = owner
        End Sub

        ' Index is the sheet's position (from 1) or its name.
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then Return New Worksheet(Book.XL.Worksheet(CStr(Index)))
                Return New Worksheet(Book.XL.Worksheet(CInt(Index)))
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Book.XL.Worksheets.Count
            End Get
        End Property
    End Class

    Public Class Worksheet
        Friend ReadOnly Sheet As IXLWorksheet

        Friend Sub New(ByVal ws As IXLWorksheet)
            Sheet = ws
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Sheet.Name
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Sheet, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Sheet, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber, Range.CountKind.Columns)
            End Get
        End Property

        ' From A1 to the last cell that holds something (A1 alone on an empty sheet).
        Public ReadOnly Property UsedRange As Range
            Get
                Dim Used As IXLRange = Sheet.RangeUsed()
                If Used Is Nothing Then Return New Range(Sheet, 1, 1, 1, 1)
                ' Excel's UsedRange starts at the first used cell, but this block always starts at
                ' A1. Its row and column counts therefore include any empty leading rows and
                ' columns.
                Return New Range(Sheet, 1, 1, Used.RangeAddress.LastAddress.RowNumber, Used.RangeAddress.LastAddress.ColumnNumber)
            End Get
        End Property
    End Class

    ' A block of cells of one sheet, rows Row1 to Row2 and columns Col1 to Col2 (from 1).
    Public Class Range
        Friend Enum CountKind
            Cells
            Rows
            Columns
        End Enum

        Friend ReadOnly Sheet As IXLWorksheet
        Friend ReadOnly Row1, Col1, Row2, Col2 As Integer
        Private ReadOnly Kind As CountKind

        Friend Sub New(ByVal ws As IXLWorksheet, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer, Optional ByVal k As CountKind = CountKind.Cells)
            Sheet = ws
            Row1 = r1 : Col1 = c1 : Row2 = r2 : Col2 = c2
            Kind = k
        End Sub

        Private ReadOnly Property XLRange As IXLRange
            Get
                Return Sheet.Range(Row1, Col1, Row2, Col2)
            End Get
        End Property

        Private ReadOnly Property FirstCell As IXLCell
            Get
                Return Sheet.Cell(Row1, Col1)
            End Get
        End Property

        ' The cell at RowIndex, ColumnIndex counted from this block's top left cell. Setting it
        ' sets that cell's value (as in oExcel.Cells(2, 1) = "Name").
        Default Public Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                Dim R As Integer = Row1 + CInt(RowIndex) - 1, C As Integer = Col1 + CInt(ColumnIndex) - 1
                Return New Range(Sheet, R, C, R, C)
            End Get
            Set(ByVal value As Object)
                Dim R As Integer = Row1 + CInt(RowIndex) - 1, C As Integer = Col1 + CInt(ColumnIndex) - 1
                Sheet.Cell(R, C).Value = ToCellValue(value)
            End Set
        End Property

        Private Shared Function ToCellValue(ByVal value As Object) As XLCellValue
            If TypeOf value Is Range Then value = CType(value, Range).Value
            If value Is Nothing OrElse IsDBNull(value) Then Return Blank.Value
            Return XLCellValue.FromObject(value)
        End Function

        Public Property Value As Object
            Get
                ' Only the first cell's value is read, even for a block of many cells, for which
                ' Excel returns a two-dimensional array.
                Dim V As XLCellValue = FirstCell.Value
                If V.IsBlank Then Return Nothing
                If V.IsBoolean Then Return V.GetBoolean()
                If V.IsNumber Then Return V.GetNumber()
                If V.IsDateTime Then Return V.GetDateTime()
                If V.IsTimeSpan Then Return V.GetTimeSpan()
                Return V.ToString()
            End Get
            Set(ByVal value As Object)
                XLRange.Value = ToCellValue(value)
            End Set
        End Property

        ' The first cell as shown: its value in the cell's number format.
        Public ReadOnly Property Text As String
            Get
                Return FirstCell.GetFormattedString()
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Sheet, Row1, Col1, Row2, Col2, CountKind.Rows)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Sheet, Row1, Col1, Row2, Col2, CountKind.Columns)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Select Case Kind
                    Case CountKind.Rows : Return Row2 - Row1 + 1
                    Case CountKind.Columns : Return Col2 - Col1 + 1
                    Case Else : Return (Row2 - Row1 + 1) * (Col2 - Col1 + 1)
                End Select
            End Get
        End Property

        Public Sub Merge()
            XLRange.Merge()
        End Sub

        ' Fits the widths of this block's columns that hold something to their contents.
        Public Sub AutoFit()
            ' Only column widths are fitted, also for a Rows range, where Excel would fit row
            ' heights instead.
            For Each Col As IXLColumn In Sheet.ColumnsUsed()
                If Col.ColumnNumber >= Col1 AndAlso Col.ColumnNumber <= Col2 Then Col.AdjustToContents()
            Next
        End Sub

        ' Takes Excel's alignment constants (xlLeft -4131, xlCenter -4108, xlRight -4152,
        ' xlGeneral 1) or a Windows Forms HorizontalAlignment.
        Public Property HorizontalAlignment As Object
            Get
                ' Any other alignment, such as justify or fill, reads back as 1 (xlGeneral) here,
                ' whereas Excel returns that alignment's own constant.
                Select Case FirstCell.Style.Alignment.Horizontal
                    Case XLAlignmentHorizontalValues.Left : Return -4131
                    Case XLAlignmentHorizontalValues.Center : Return -4108
                    Case XLAlignmentHorizontalValues.Right : Return -4152
                    Case Else : Return 1
                End Select
            End Get
            Set(ByVal value As Object)
                ' Other constants, such as xlJustify (-4130), leave the block General here, where
                ' Excel would apply them.
                Dim H As XLAlignmentHorizontalValues = XLAlignmentHorizontalValues.General
                If TypeOf value Is System.Windows.Forms.HorizontalAlignment Then
                    Select Case CType(value, System.Windows.Forms.HorizontalAlignment)
                        Case System.Windows.Forms.HorizontalAlignment.Left : H = XLAlignmentHorizontalValues.Left
                        Case System.Windows.Forms.HorizontalAlignment.Center : H = XLAlignmentHorizontalValues.Center
                        Case System.Windows.Forms.HorizontalAlignment.Right : H = XLAlignmentHorizontalValues.Right
                    End Select
                Else
                    Select Case CInt(value)
                        Case -4131 : H = XLAlignmentHorizontalValues.Left
                        Case -4108 : H = XLAlignmentHorizontalValues.Center
                        Case -4152 : H = XLAlignmentHorizontalValues.Right
                    End Select
                End If
                XLRange.Style.Alignment.Horizontal = H
            End Set
        End Property
    End Class

End Namespace
