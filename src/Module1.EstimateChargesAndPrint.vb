' Computes per-row charge totals in an estimate grid and prints a DataGridView as a paged report.
' GCurrCharge fills blank numeric cells of one row with defaults, then multiplies the cost factors
' by quantity, applies a discount percentage and a tax percentage, and writes every result back
' into cells of the same row. EstablisStat reads the wshow table through OLE DB and reports
' whether it returned more than one row. G_PrintReport draws one page per call from a PrintPage
' handler. Static row and page counters carry progress between calls, HasMorePages is set while
' rows remain, and both counters reset after the last row so the next print job starts at the top.
Imports ADODB
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Security

Partial Module Module1

    ''' <summary>
    ''' Works only on fixed cell indexes of the given row, so the grid's column order must match
    ''' them. Multiplicative factors default to 1 so an unfilled factor leaves the product
    ''' unchanged, while quantity, discount and amount cells default to 0.
    ''' </summary>
    Function GCurrCharge(ByVal CurrRowNo As Integer, ByVal TDgv1 As System.Windows.Forms.DataGridView)
        ' A blank cell 1 leaves the whole row untouched: nothing is defaulted and nothing is
        ' computed.
        If Trim(TDgv1.Rows(CurrRowNo).Cells(1).Value) = "" Then Exit Function
        ' _____________________تكلفه الوحده قبل الخصم
        If Trim(TDgv1.Rows(CurrRowNo).Cells(6).Value) = "" Then
            TDgv1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(1, CInt(DECIMAL_NO))
        End If
        ' ____________________تكلفه الوحده النهائيه
        If Trim(TDgv1.Rows(CurrRowNo).Cells(16).Value) = "" Then
            TDgv1.Rows(CurrRowNo).Cells(16).Value = FormatNumber(1, CInt(DECIMAL_NO))
        End If
        ' ___________________تكلفه نقل الوحده
        If Trim(TDgv1.Rows(CurrRowNo).Cells(17).Value) = "" Then
            TDgv1.Rows(CurrRowNo).Cells(17).Value = FormatNumber(1, CInt(DECIMAL_NO))
        End If
        ' ______________________تكلفه المقاول الرئسى
        If Trim(TDgv1.Rows(CurrRowNo).Cells(18).Value) = "" Then
            TDgv1.Rows(CurrRowNo).Cells(18).Value = FormatNumber(1, CInt(DECIMAL_NO))
        End If
        ' _______________________الكميه
        If Trim(TDgv1.Rows(CurrRowNo).Cells(7).Value) = "" Then
            ' With quantity defaulting to 0, a freshly entered row totals 0 until a quantity is
            ' typed.
            TDgv1.Rows(CurrRowNo).Cells(7).Value = FormatNumber(0, CInt(DECIMAL_NO))
        End If
        ' _______________________نسبه الخصم
        If Trim(TDgv1.Rows(CurrRowNo).Cells(8).Value) = "" Then
            TDgv1.Rows(CurrRowNo).Cells(8).Value = FormatNumber(0, CInt(DECIMAL_NO))
        End If
        ' ______________________ سعر الوحده
        If Trim(TDgv1.Rows(CurrRowNo).Cells(30).Value) = "" Then
            TDgv1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, CInt(DECIMAL_NO))
        End If
        ' ______________________ سعر القطعه
        If Trim(TDgv1.Rows(CurrRowNo).Cells(31).Value) = "" Then
            TDgv1.Rows(CurrRowNo).Cells(31).Value = FormatNumber(0, CInt(DECIMAL_NO))
        End If
        ' Cell 29 is only given a placeholder here; it is overwritten with the product just below.
        If Trim(TDgv1.Rows(CurrRowNo).Cells(29).Value) = "" Then
            TDgv1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(0, CInt(DECIMAL_NO))
        End If
        ' _________________________تكلفه المستلزمات
        If Trim(TDgv1.Rows(CurrRowNo).Cells(9).Value) = "" Then
            TDgv1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(0, CInt(DECIMAL_NO))
        End If
        ' _______________________نسبه المهندس
        If Trim(TDgv1.Rows(CurrRowNo).Cells(12).Value) = "" Then
            ' Cell 12 defaults to 1 because it is the divisor for cell 13 at the end; with 1, cell
            ' 13 simply equals cell 9.
            TDgv1.Rows(CurrRowNo).Cells(12).Value = FormatNumber(1, CInt(DECIMAL_NO))
        End If
        ' ______________________ضريبه المبيعات
        If Trim(TDgv1.Rows(CurrRowNo).Cells(13).Value) = "" Then
            TDgv1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(0, CInt(DECIMAL_NO))
        End If
        ' _____________________ضريبه القيمه المضافه
        If Trim(TDgv1.Rows(CurrRowNo).Cells(32).Value) = "" Then
            TDgv1.Rows(CurrRowNo).Cells(32).Value = FormatNumber(0, CInt(DECIMAL_NO))
        End If
        If Trim(TDgv1.Rows(CurrRowNo).Cells(33).Value) = "" Then
            TDgv1.Rows(CurrRowNo).Cells(33).Value = FormatNumber(0, CInt(DECIMAL_NO))
        End If
        ' _______________________تكلفه الوحده بعد الخصم
        TDgv1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(TDgv1.Rows(CurrRowNo).Cells(6).Value * _
                                                TDgv1.Rows(CurrRowNo).Cells(16).Value * TDgv1.Rows(CurrRowNo).Cells(17).Value * TDgv1.Rows(CurrRowNo).Cells(18).Value * _
                                                TDgv1.Rows(CurrRowNo).Cells(wm_settingChange).Value * _
                                                TDgv1.Rows(CurrRowNo).Cells(7).Value, CInt(DECIMAL_NO))
        ' Cell 8 was defaulted above, so a zero discount takes this branch. Example: cells 6, 16,
        ' 17 and 18 and the wm_settingChange column all 1 with quantity 10 give cell 29 = 10. A
        ' discount of 0 copies 10 into cell 9 and sets cell 30 to 0.
        If Trim(TDgv1.Rows(CurrRowNo).Cells(8).Value) = "" Or TDgv1.Rows(CurrRowNo).Cells(8).Value = 0 Then
            TDgv1.Rows(CurrRowNo).Cells(9).Value = TDgv1.Rows(CurrRowNo).Cells(29).Value
            TDgv1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, CInt(DECIMAL_NO))
        Else
            ' Cell 30 receives the discount amount, the same product times the percentage over
            ' 100, and it is not passed through FormatNumber. With the product 10 and a discount
            ' of 5 it is 10 / 100 * 5 = 0.5.
            TDgv1.Rows(CurrRowNo).Cells(30).Value = TDgv1.Rows(CurrRowNo).Cells(6).Value * _
                                                    TDgv1.Rows(CurrRowNo).Cells(16).Value * TDgv1.Rows(CurrRowNo).Cells(17).Value * TDgv1.Rows(CurrRowNo).Cells(18).Value * _
                                                    TDgv1.Rows(CurrRowNo).Cells(wm_settingChange).Value * _
                                                    TDgv1.Rows(CurrRowNo).Cells(7).Value / 100 * TDgv1.Rows(CurrRowNo).Cells(8).Value
            ' Cell 9 becomes the net value after the discount, for example 10 - 0.5 = 9.5. The tax
            ' line that follows writes the LOCALE_SLONGDATE column as the LOCALE_SSHORTDATE
            ' column's percentage of this net value, so a rate of 14 on 9.5 gives 1.33.
            TDgv1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(TDgv1.Rows(CurrRowNo).Cells(29).Value - _
                                                TDgv1.Rows(CurrRowNo).Cells(30).Value, CInt(DECIMAL_NO))
        End If
        ' _______________________ القيمه بعد الخصم
        ' ___________________________tax
        TDgv1.Rows(CurrRowNo).Cells(LOCALE_SLONGDATE).Value = FormatNumber(TDgv1.Rows(CurrRowNo).Cells(LOCALE_SSHORTDATE).Value * TDgv1.Rows(CurrRowNo).Cells(9).Value / 100, CInt(DECIMAL_NO))
        ' Cell 33 is the net value plus cell 32, parsed as Double from the text the cells hold.
        TDgv1.Rows(CurrRowNo).Cells(33).Value = Double.Parse(TDgv1.Rows(CurrRowNo).Cells(9).Value) + Double.Parse(TDgv1.Rows(CurrRowNo).Cells(32).Value)
        ' Cell 13 is the net value divided by cell 12. For example, 9.5 / 2 gives 4.75.
        TDgv1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(TDgv1.Rows(CurrRowNo).Cells(9).Value / TDgv1.Rows(CurrRowNo).Cells(12).Value, CInt(DECIMAL_NO))

    End Function
    ''' <summary>
    ''' Because the parameter is ByRef, a Nothing or empty argument is also replaced by "0" in the
    ''' caller's variable. Convert.ToInt32 throws on text that is not an integer.
    ''' </summary>
    Function ConvertToInteger(ByRef value As String) As Integer
        If String.IsNullOrEmpty(value) Then
            value = "0"
        End If
        Return Convert.ToInt32(value)
    End Function

    ''' <summary>
    ''' Returns True only when wshow yields two or more rows; an empty table or a single row both
    ''' give False.
    ''' </summary>
    Function EstablisStat()

        EstablisStat = False
        Dim MyConnection As New System.Data.OleDb.OleDbConnection
        Dim MyDataAdapter As New System.Data.OleDb.OleDbDataAdapter
        Dim DtSet As New System.Data.DataTable
        MyConnection = New System.Data.OleDb.OleDbConnection(SqlProviderStr)
        MyDataAdapter = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM wshow", MyConnection)
        DtSet = New System.Data.DataTable("CustTbl")
        ' Fill opens the closed connection for the query and closes it again, so no explicit Open
        ' is needed.
        MyDataAdapter.Fill(DtSet)
        If DtSet.Rows.Count > 1 Then
            EstablisStat = True
        Else
            EstablisStat = False
        End If
        DtSet.Clear()
        MyDataAdapter.Dispose()
        MyConnection.Close()
    End Function

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Draws a single page and lays columns out right to left, starting at x = PLoop. A
    ''' PaperOrintation of 1 uses the wider 1080 start, and any other value uses 779.
    ''' </summary>
    Public Function G_PrintReport(ByVal RepText As String, ByVal CurrForm As Form, ByVal DGV As DataGridView, ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal PaperOrintation As Integer)
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Dim PLoop As Integer = 0
        If PaperOrintation = 1 Then
            PLoop = 1080
        Else
            PLoop = 779
        End If
        Dim MoreLines As Boolean = True
        ' These Static counters survive between calls and are shared by every caller, so one
        ' report must finish printing before another starts.
        Static CurrRow As Integer = 0
        Static CurrPage As Integer = 0
        Dim y As Integer = 0
        Dim str As StringFormat = New StringFormat(StringFormatFlags.NoClip)
        Dim str1 As StringFormat = New StringFormat(StringFormatFlags.NoClip)
        str.LineAlignment = StringAlignment.Center
        str.Alignment = StringAlignment.Far
        str1.Alignment = StringAlignment.Center
        ' The box at x 450–750 frames the form's title, which is centred at x 625.
        e.Graphics.DrawRectangle(Pens.Green, 450, 110, 300, 40)
        Using FontT = New Font("Times New Roman", 14, FontStyle.Bold)
            e.Graphics.DrawString(CurrForm.Text, FontT, Brushes.Blue, 625, 120, str1)
        End Using
        ' FX walks leftwards as each column is drawn, while TX stays at the table's right edge.
        ' The header band runs from y 200 (TY) down to y 230 (FY).
        Dim FX As Integer = PLoop
        Dim TX As Integer = PLoop
        Dim FY As Integer = 230
        Dim TY As Integer = 200
        ' ________________________________________________________Pic
        If File.Exists(PHOTO_PATH & "\Ras01.Jpg") Then
            Dim picSource As Bitmap
            Dim rectSource As Rectangle
            ' The header image is copied into a same-size bitmap and drawn at (3,15) when
            ' PaperOrintation is 0 and at (120,15) when it is 1. Other values draw no image. When
            ' the file is missing, the company and branch names are drawn in its place.
            picSource = New Bitmap(PHOTO_PATH & "\Ras01.Jpg")
            rectSource = New Rectangle(0, 0, picSource.Width, picSource.Height)
            Dim picDest As New Bitmap( _
            picSource.Width, picSource.Height)
            Dim rectDest As New Rectangle(0, 0, _
                picSource.Width, picSource.Height)
            Using gr_dest As Graphics = Graphics.FromImage(picDest)
                gr_dest.InterpolationMode = _
                    Drawing2D.InterpolationMode.HighQualityBicubic
                gr_dest.DrawImage(picSource, rectDest, _
                    rectSource, GraphicsUnit.Pixel)
            End Using
            If PaperOrintation = 0 Then
                e.Graphics.DrawImage(picDest, 3, 15)
            End If
            If PaperOrintation = 1 Then
                e.Graphics.DrawImage(picDest, 120, 15)
            End If
            picDest.Dispose()
            picSource.Dispose()
        Else
            Using fnt = New Font("Times New Roman", 16, FontStyle.Bold)
                e.Graphics.DrawString(CompName, fnt, Brushes.Black, 665, 25, str1)
            End Using
            Using fnt = New Font("Times New Roman", 16, FontStyle.Regular)
                e.Graphics.DrawString(Brn_name, fnt, Brushes.Black, 670, 55, str1)
            End Using
        End If
        ' __________________________________________________
        If File.Exists(PHOTO_PATH & "\TaZ01.Jpg") Then
            Dim picSource As Bitmap
            Dim rectSource As Rectangle
            ' The footer image is drawn the same way, at y 1000 when PaperOrintation is 0 and at y
            ' 700 when it is 1.
            picSource = New Bitmap(PHOTO_PATH & "\TaZ01.Jpg")
            rectSource = New Rectangle(0, 0, _
                    picSource.Width, picSource.Height)
            Dim picDest As New Bitmap( _
                picSource.Width, _
                picSource.Height)
            Dim rectDest As New Rectangle(0, 0, _
                picSource.Width, picSource.Height)
            Using gr_dest As Graphics = _
                Graphics.FromImage(picDest)
                gr_dest.InterpolationMode = _
                    Drawing2D.InterpolationMode.HighQualityBicubic
                gr_dest.DrawImage(picSource, rectDest, _
                    rectSource, GraphicsUnit.Pixel)
            End Using
            If PaperOrintation = 0 Then
                e.Graphics.DrawImage(picDest, 3, 1000)
            End If
            If PaperOrintation = 1 Then
                e.Graphics.DrawImage(picDest, 120, 700)
            End If
            picDest.Dispose()
            picSource.Dispose()

        End If
        Using fnt = New Font("Times New Roman", 11, FontStyle.Regular)
            e.Graphics.DrawString(Get_BranAdress(Brn_NO), fnt, Brushes.Black, 685, 87, str1)
        End Using

        ' _______________________________________
        Dim item As Integer
        ' Visible columns are printed in on-screen order rather than collection order. Display
        ' indexes 3, 0 and 2 sort to 0, 2 and 3, and DgvIndex then receives the matching column
        ' indexes in that order.
        Dim OrdDispIndex As New List(Of Integer)()
        Dim DgvIndex As New List(Of Integer)()
        For I = 0 To DGV.ColumnCount - 1
            If DGV.Columns(I).Visible Then
                OrdDispIndex.Add(DGV.Columns(I).DisplayIndex)
            End If
        Next
        OrdDispIndex.Sort()
        For I = 0 To OrdDispIndex.Count - 1
            For IC = 0 To DGV.ColumnCount - 1
                If DGV.Columns(IC).DisplayIndex = OrdDispIndex(I) Then
                    DgvIndex.Add(DGV.Columns(IC).Index)
                    Exit For
                End If
            Next
        Next

        '_______________________________________________adding Of Tajheez & logo__________
        If HaFPrintCase = 10 Then
            ' When HaFPrintCase is 10, both images are drawn again, stretched into fixed-size
            ' bitmaps at the top-left corner and near y 1065, on top of whatever was drawn
            ' earlier.
            Using fnt = New Font("time New romans", 10)
                If Dir(PHOTO_PATH & "\Ras01.jpg") <> "" Then
                    Dim picSource As Bitmap
                    Dim rectSource As Rectangle
                    picSource = New Bitmap(PHOTO_PATH & "\Ras01.jpg")
                    rectSource = New Rectangle(0, 0, _
                            picSource.Width, picSource.Height)
                    Dim picDest As New Bitmap( _
                        783, _
                        106)
                    Dim rectDest As New Rectangle(0, 0, _
                        800, 75)
                    Using gr_dest As Graphics = _
                        Graphics.FromImage(picDest)
                        gr_dest.InterpolationMode = _
                            Drawing2D.InterpolationMode.HighQualityBicubic
                        gr_dest.DrawImage(picSource, rectDest, _
                            rectSource, GraphicsUnit.Pixel)
                    End Using
                    e.Graphics.DrawImage(picDest, 2, 2)
                    picDest.Dispose()
                    picSource.Dispose()
                End If
                If Dir(PHOTO_PATH & "\Taz01.jpg") <> "" Then
                    Dim picSource As Bitmap
                    Dim rectSource As Rectangle
                    picSource = New Bitmap(PHOTO_PATH & "\Taz01.jpg")
                    rectSource = New Rectangle(0, 0, picSource.Width, _
                    picSource.Height)
                    Dim picDest As New Bitmap(783, 60)
                    Dim rectDest As New Rectangle(0, 0, 800, 75)
                    Using gr_dest As Graphics = _
                        Graphics.FromImage(picDest)
                        gr_dest.InterpolationMode = _
                            Drawing2D.InterpolationMode.HighQualityBicubic
                        gr_dest.DrawImage(picSource, rectDest, _
                            rectSource, GraphicsUnit.Pixel)
                    End Using

                    e.Graphics.DrawImage(picDest, 2, 1065)
                    picDest.Dispose()
                    picSource.Dispose()
                End If
            End Using
        End If
        Using fontH = New Font("Times New Roman", 13, FontStyle.Bold)
            e.Graphics.DrawString(":رقــم الصفحــة", fontH, Brushes.Blue, 200, 130, str)
            ' CurrPage counts from 0, so the first page shows 1.
            e.Graphics.DrawString(CurrPage + 1, fontH, Brushes.Blue, 105, 130, str)
            e.Graphics.DrawString(":تاريخ الطبـاعة", fontH, Brushes.Blue, 200, 160, str)
            e.Graphics.DrawString(Format(DateValue(Now), "yyyy/MM/dd"), fontH, Brushes.Blue, 105, 160, str)
            ' The report text's right edge sits at x 740 when PaperOrintation is 0 and at x 870
            ' when it is 1.
            e.Graphics.DrawString(Trim(RepText), fontH, Brushes.Blue, 740 + PaperOrintation * 130, 185, str)
            ' _______________________________________________Columns____________
            For itemC = 0 To DgvIndex.Count - 1
                e.Graphics.DrawLine(Pens.Black, FX, FY, FX, TY)

                If Trim(DGV.Columns(DgvIndex(itemC)).HeaderText) <> "" Then

                    ' Header text is right-aligned 2 units inside the column's right border and
                    ' vertically centred at y 215 in the band.
                    e.Graphics.DrawString(DGV.Columns(DgvIndex(itemC)).HeaderText.ToString, fontH, Brushes.Black, FX - 2, FY + (TY - FY) / 2, str)

                End If
                ' Each column's on-screen width is scaled by 1.2 on paper, so a 100-wide column
                ' takes 120 units.
                FX = FX - DGV.Columns(DgvIndex(itemC)).Width * 1.2
            Next
            ' These close the header with its left border and with rules along both band edges,
            ' back to TX.
            e.Graphics.DrawLine(Pens.Black, FX, FY, FX, TY)
            e.Graphics.DrawLine(Pens.Black, FX, FY, TX, FY)
            e.Graphics.DrawLine(Pens.Black, FX, TY, TX, TY)
        End Using
        '_____________________________________________Coulmns Content_______________
        y = 230
        Dim ly1 As Integer = 230
        ' Each row is 30 units tall. y is the row's bottom edge, and the cell text is centred 15
        ' units above it.
        While MoreLines
            y = y + 30
            FX = PLoop
            For item = 0 To DgvIndex.Count - 1
                Using fnt = New Font("Times New Roman", 12, FontStyle.Regular)
                    ' Blank cells print no text but still get their right-hand divider.
                    If Trim(DGV.Rows(CurrRow).Cells(DgvIndex(item)).Value) <> "" Then
                        e.Graphics.DrawString(DGV.Rows(CurrRow).Cells(DgvIndex(item)).Value.ToString, fnt, Brushes.Black, FX - 1, y - 15, str)
                    End If
                    e.Graphics.DrawLine(Pens.Black, FX, y, FX, y - 30)
                    FX = FX - DGV.Columns(DgvIndex(item)).Width * 1.2
                End Using
            Next
            CurrRow = CurrRow + 1
            e.Graphics.DrawLine(Pens.Black, FX, y, FX, y - 30)
            e.Graphics.DrawLine(Pens.Black, FX, y, TX, y)
            ' This line runs from the header's top (ly1 - 30 = 200) to the current row's top,
            ' extending the table's left border on each row.
            e.Graphics.DrawLine(Pens.Black, FX, ly1 - 30, FX, y - 30)
            ' Printing stops after the grid's last row, or once y passes 25 units above the bottom
            ' margin. The next row then begins the following page.
            MoreLines = CurrRow <= DGV.RowCount - 1

            If MoreLines = True Then
                MoreLines = y <= e.MarginBounds.Bottom - 25
            End If
        End While
        ' The state resets and the document ends once every row is printed. Otherwise the next
        ' page is requested.
        If CurrRow >= DGV.RowCount Then
            ' Resetting here lets the next print job start again at row 0, page 1.
            CurrRow = 0
            CurrPage = 0
        Else

            ' HasMorePages makes the print document raise PrintPage again, and the next call
            ' resumes at CurrRow.
            e.HasMorePages = True
            CurrPage = CurrPage + 1
        End If
    End Function

End Module
