Imports System.Data.OleDb
Imports System.Security.Permissions
Partial Module Module1
    '========================================================
    '==========================================
    '#2.46-CORE SAMPLE
    '=====================================
    Function g_pdocCoreSample_PrintPage(ByVal PFileName As String, ByVal PTblName As String, ByVal mdbFile As String, ByVal mdbTable As String, ByVal TableCondition As String, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Anti-aliasing smooths only the text drawn with DrawString; lines, shapes and images use
        ' the default Graphics settings.
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        ' The margins of the page being printed: the module's own document is not the one printed,
        ' and without an installed printer its settings cannot be read.
        Dim mPrn_MarginLeft As Single = e.MarginBounds.Left
        ' The right and bottom margins are widths, not coordinates. For example, a page right edge
        ' of 850 and a margin right edge of 750 give a right margin of 100.
        Dim mPrn_MarginRight As Single = e.PageBounds.Right - e.MarginBounds.Right
        Dim mPrn_MarginTop As Single = e.MarginBounds.Top
        Dim mPrn_MarginBottom As Single = e.PageBounds.Bottom - e.MarginBounds.Bottom

        ' The print and page sizes stay 0 unless a 07 frame row with a colour fills them in.
        Dim mPrn_PrintWidth As Single
        Dim mPrn_PrintHeight As Single
        Dim mPrn_PageWidth As Single
        Dim mPrn_PageHeight As Single
        Dim mPrn_PageArea As Rectangle = New Rectangle
        ' These four Integers hold only the photo row's position and size, read from PosLeft,
        ' PosTop, PosWidth and PosHeight.
        Dim mPrn_CellLine As Integer
        Dim mPrn_TextBlockLine As Integer
        Dim mPrn_TextLine As Integer
        Dim mPrn_PhotoHeight As Integer

        Dim mPrn_strFormat As StringFormat = New StringFormat(StringFormatFlags.NoClip)
        Dim mPrn_ctlFontStyle As FontStyle = FontStyle.Regular
        Dim mPrn_FontName As String = "Times New Roman"
        Dim mPrn_FontSizeEM As Integer = 8
        ' The brush, pen, font name and font size are shared by every layout row. A row that
        ' leaves its colour, name or size blank inherits the value set by an earlier row.
        Dim mPrn_FontColor As Brush = Brushes.Black
        Dim mPrn_LnColor As Pen = Pens.Black
        Dim mPrn_ShapSize As Integer = 1

        ' Both alignments start centred. A TextAlign field replaces only the horizontal alignment,
        ' and because the object is reused, that choice stays in force for later text rows.
        Dim mPrn_TextAlign As StringFormat = New StringFormat(StringFormatFlags.NoClip)
        mPrn_TextAlign.LineAlignment = StringAlignment.Center
        mPrn_TextAlign.Alignment = StringAlignment.Center
        ' This placeholder rectangle is replaced by each text or shape row before it is drawn.
        Dim mPrn_PronStrRec As RectangleF = New RectangleF(10, 10, 10, 10)
        Dim mPrn_Top, mPrn_Left, mPrn_Width, mPrn_Height As Single

        Dim CN_Temp As New ADODB.Connection
        CN_Temp.Open(SqlProviderStr)
        Dim RTbl_Temp As New ADODB.Recordset
        With RTbl_Temp
            ' The descending sort fixes the drawing order, and later rows paint over earlier ones.
            ' With the Rtype values handled below, the photo (77) comes first, then the frame
            ' (07), shapes (04), fixed text (03) and data fields (01).
            .Open("SELECT *  FROM " & PTblName & " Order by Rtype Desc", CN_Temp, 1, 2)
            ' An empty layout table ends the function here, before anything is drawn.
            If .BOF = True And .EOF = True Then
                Exit Function
            Else
                .MoveFirst()
                While .EOF = False

                    ' Rtype selects how a layout row is drawn. A row with any other value is read
                    ' and skipped.
                    Select Case Trim(.Fields("Rtype").Value.ToString)
                        Case "07"

                            If Trim(.Fields("SDis").Value.ToString) <> "" Then
                                ' SDis is converted from text to Boolean. For example, "True" or
                                ' "1" enables the frame, while "False" or "0" skips it. Text that
                                ' cannot be converted throws.
                                If Trim(.Fields("SDis").Value) Then
                                    If Trim(.Fields("PosLeft").Value.ToString) <> "" Then
                                        ' Values from the frame row override the page's margins.
                                        ' PosWidth is read as the right margin and PosHeight as
                                        ' the bottom margin, not as sizes.
                                        e.PageSettings.Margins.Left = Val(.Fields("PosLeft").Value.ToString)
                                        mPrn_MarginLeft = Val(.Fields("PosLeft").Value.ToString)
                                    End If

                                    If Trim(.Fields("PosTop").Value.ToString) <> "" Then
                                        e.PageSettings.Margins.Top = Val(.Fields("PosTop").Value.ToString)
                                        mPrn_MarginTop = Val(.Fields("PosTop").Value.ToString)
                                    End If

                                    If Trim(.Fields("PosWidth").Value.ToString) <> "" Then
                                        e.PageSettings.Margins.Right = Val(.Fields("PosWidth").Value.ToString)
                                        mPrn_MarginRight = Val(.Fields("PosWidth").Value.ToString)
                                    End If

                                    If Trim(.Fields("PosHeight").Value.ToString) <> "" Then
                                        e.PageSettings.Margins.Bottom = Val(.Fields("PosHeight").Value.ToString)
                                        mPrn_MarginBottom = Val(.Fields("PosHeight").Value.ToString)
                                    End If

                                    ' A blank FontColor still applies the margins above but draws
                                    ' no frame.
                                    If Trim(.Fields("FontColor").Value.ToString) <> "" Then
                                        With pdocCoreSample.DefaultPageSettings.PaperSize
                                            ' The paper size comes from the module's document
                                            ' defaults, not from e. For example, a paper width of
                                            ' 827 with left and right margins of 50 gives a print
                                            ' width of 727.
                                            mPrn_PrintWidth = .Width - mPrn_MarginLeft - mPrn_MarginRight
                                            mPrn_PrintHeight = .Height - mPrn_MarginTop - mPrn_MarginBottom
                                            mPrn_PageWidth = .Width
                                            mPrn_PageHeight = .Height
                                        End With
                                        ' Rectangle takes Integers, so the Single margins and
                                        ' sizes are rounded when it is built.
                                        mPrn_PageArea = New Rectangle(mPrn_MarginLeft, mPrn_MarginTop, mPrn_PrintWidth, mPrn_PrintHeight)

                                        If Trim(.Fields("ShapSize").Value.ToString) <> "" Then
                                            mPrn_ShapSize = Val(.Fields("ShapSize").Value)
                                        Else
                                            mPrn_ShapSize = 1
                                        End If

                                        ' The frame colour is read only as a colour name. The
                                        ' numeric ARGB form is handled only by text rows.
                                        mPrn_FontColor = New SolidBrush(Color.FromName(Trim(.Fields("FontColor").Value.ToString)))
                                        ' ShapSize sets the pen width, and the default is 1. The
                                        ' pen and brush made here carry over to later rows that
                                        ' leave their colour blank.
                                        mPrn_LnColor = New Pen(mPrn_FontColor, mPrn_ShapSize)
                                        e.Graphics.DrawRectangle(mPrn_LnColor, mPrn_PageArea)
                                    End If

                                End If
                            End If

                        Case "01", "03"

                            If Trim(.Fields("MSG").Value.ToString) <> "" Then
                                ' Only the style flags are reset for each row. The font name and
                                ' size keep the values from earlier rows unless this row sets
                                ' them.
                                mPrn_ctlFontStyle = FontStyle.Regular

                                If Trim(.Fields("FontBold").Value.ToString) <> "" Then
                                    ' Only a value of 1 turns bold on. A blank field, or any other
                                    ' value, leaves the style unchanged.
                                    If .Fields("FontBold").Value = 1 Then
                                        mPrn_ctlFontStyle = mPrn_ctlFontStyle Or FontStyle.Bold
                                    End If
                                End If

                                If Trim(.Fields("FontItalic").Value.ToString) <> "" Then
                                    If Val(.Fields("FontItalic").Value) = 1 Then
                                        mPrn_ctlFontStyle = mPrn_ctlFontStyle Or FontStyle.Italic
                                    End If
                                End If

                                If Trim(.Fields("FontUnderLine").Value.ToString) <> "" Then
                                    If Val(.Fields("FontUnderLine").Value) = 1 Then
                                        mPrn_ctlFontStyle = mPrn_ctlFontStyle Or FontStyle.Underline
                                    End If
                                End If

                                If Trim(.Fields("FontStrikeOut").Value.ToString) <> "" Then
                                    If Val(.Fields("FontStrikeOut").Value) = 1 Then
                                        mPrn_ctlFontStyle = mPrn_ctlFontStyle Or FontStyle.Strikeout
                                    End If
                                End If

                                If Trim(.Fields("FontName").Value.ToString) <> "" Then
                                    mPrn_FontName = Trim(.Fields("FontName").Value.ToString)
                                End If

                                If Trim(.Fields("FontSize").Value.ToString) <> "" Then
                                    mPrn_FontSizeEM = Val(.Fields("FontSize").Value)
                                End If

                                If Trim(.Fields("FontColor").Value.ToString) <> "" Then
                                    ' A colour name, or the ARGB value that the print designer (Form67) saves.
                                    If IsNumeric(.Fields("FontColor").Value) Then
                                        mPrn_FontColor = New SolidBrush(Color.FromArgb(CInt(.Fields("FontColor").Value)))
                                    Else
                                        mPrn_FontColor = New SolidBrush(Color.FromName(Trim(.Fields("FontColor").Value.ToString)))
                                    End If
                                End If

                                If Trim(.Fields("TextAlign").Value.ToString) <> "" Then
                                    ' The number is cast to StringAlignment, where 0 is Near, 1 is
                                    ' Center and 2 is Far.
                                    mPrn_TextAlign.Alignment = Val(.Fields("TextAlign").Value)
                                End If

                                ' A blank position field falls back to 100. For example, a blank
                                ' PosLeft with PosTop 200 places the box at left 100, top 200.
                                If Trim(.Fields("PosLeft").Value.ToString) <> "" Then
                                    mPrn_Left = .Fields("PosLeft").Value
                                Else
                                    mPrn_Left = 100
                                End If

                                If Trim(.Fields("PosTop").Value.ToString) <> "" Then
                                    mPrn_Top = .Fields("PosTop").Value
                                Else
                                    mPrn_Top = 100
                                End If

                                If Trim(.Fields("PosWidth").Value.ToString) <> "" Then
                                    mPrn_Width = .Fields("PosWidth").Value
                                Else
                                    mPrn_Width = 100
                                End If

                                If Trim(.Fields("PosHeight").Value.ToString) <> "" Then
                                    mPrn_Height = .Fields("PosHeight").Value
                                Else
                                    mPrn_Height = 100
                                End If

                                mPrn_PronStrRec = New RectangleF(mPrn_Left, mPrn_Top, mPrn_Width, mPrn_Height)

                                ' A 01 row prints a value from the data table. A 03 row prints its
                                ' own MSG text.
                                If .Fields("Rtype").Value.ToString.Trim = "01" Then

                                    Dim mPrn_CN_Cust As New ADODB.Connection
                                    ' Each 01 row opens and closes its own connection and
                                    ' recordset, so a layout with many data fields runs one query
                                    ' per field.
                                    mPrn_CN_Cust.Open(SqlProviderStr)
                                    Dim mPrn_RTbl_Cust As New ADODB.Recordset
                                    With mPrn_RTbl_Cust
                                        ' The data row is chosen by TableCondition, which is
                                        ' appended to the command as WHERE text. Only the first
                                        ' record returned is read, because the recordset is never
                                        ' advanced.
                                        .Open("SELECT * FROM " & mdbTable & " WHERE " & TableCondition & "", mPrn_CN_Cust, 1, 2)
                                        If .BOF = True And .EOF = True Then
                                            ' No record: the row draws nothing and the page goes on.
                                        Else
                                            ' MSG holds the name of a data-table column, and that
                                            ' column's value is what gets printed. A blank value
                                            ' draws nothing.
                                            If Trim(.Fields(Trim(RTbl_Temp.Fields("MSG").Value.ToString)).Value.ToString) <> "" Then
                                                If Trim(RTbl_Temp.Fields("Ftype").Value.ToString) <> "" Then

                                                    ' The font size is in points. The font is disposed
                                                    ' after this single draw, so each field builds its
                                                    ' own font.
                                                    Using mPrn_FontStyle As New Font(mPrn_FontName, mPrn_FontSizeEM, mPrn_ctlFontStyle, GraphicsUnit.Point)
                                                        ' Ftype is matched exactly, without trimming. A
                                                        ' value with spaces passes the blank check above but
                                                        ' matches no case, so nothing is drawn.
                                                        Select Case RTbl_Temp.Fields("Ftype").Value.ToString
                                                            Case "S"
                                                                e.Graphics.DrawString(Trim(.Fields(Trim(RTbl_Temp.Fields("MSG").Value.ToString)).Value.ToString), mPrn_FontStyle, mPrn_FontColor, mPrn_PronStrRec, mPrn_TextAlign)
                                                            Case "N"
                                                                ' The value is shown with two decimals and no digit
                                                                ' grouping. For example, 1234.5 prints as 1234.50.
                                                                e.Graphics.DrawString(FormatNumber(.Fields(Trim(RTbl_Temp.Fields("MSG").Value.ToString)).Value, 2, , , TriState.False), mPrn_FontStyle, mPrn_FontColor, mPrn_PronStrRec, mPrn_TextAlign)
                                                            Case "D"
                                                                ' In the D, T, DD and HD cases, the column name from
                                                                ' MSG is used untrimmed, unlike in S, N and R.
                                                                e.Graphics.DrawString(Format(.Fields(RTbl_Temp.Fields("MSG").Value).Value, "dd/MM/yyyy"), mPrn_FontStyle, mPrn_FontColor, mPrn_PronStrRec, mPrn_TextAlign)
                                                            Case "T"
                                                                ' TimeValue returns a Date that holds only the time.
                                                                ' It is turned into text by the implicit conversion,
                                                                ' so the current culture sets its format.
                                                                e.Graphics.DrawString(TimeValue(.Fields(RTbl_Temp.Fields("MSG").Value).Value), mPrn_FontStyle, mPrn_FontColor, mPrn_PronStrRec, mPrn_TextAlign)
                                                            Case "DD"
                                                                Dim dt As DateTime
                                                                dt = .Fields(RTbl_Temp.Fields("MSG").Value).Value
                                                                ' A custom format of four or more d's gives the full
                                                                ' weekday name, here taken from the ar-SA culture.
                                                                e.Graphics.DrawString(dt.ToString("ddddddd", New System.Globalization.CultureInfo("ar-SA")), mPrn_FontStyle, mPrn_FontColor, mPrn_PronStrRec, mPrn_TextAlign)
                                                            Case "HD"
                                                                Dim dt As DateTime
                                                                dt = .Fields(RTbl_Temp.Fields("MSG").Value).Value
                                                                e.Graphics.DrawString(GeoToHijri_date(dt), mPrn_FontStyle, mPrn_FontColor, mPrn_PronStrRec, mPrn_TextAlign)
                                                            Case "R"
                                                                ' The image is stretched to the row's full position
                                                                ' box, with width and height used as sizes.
                                                                Dim BCdImg As New Bitmap(Code128(Trim(.Fields(Trim(RTbl_Temp.Fields("MSG").Value.ToString)).Value.ToString), "A"))
                                                                e.Graphics.DrawImage(BCdImg, mPrn_Left, mPrn_Top, mPrn_Width, mPrn_Height)
                                                        End Select
                                                    End Using
                                                End If
                                            End If
                                        End If
                                        ' The recordset and connection are closed whether or not a
                                        ' record was found.
                                        .Close()
                                    End With
                                    mPrn_CN_Cust.Close()
                                ElseIf .Fields("Rtype").Value.ToString.Trim = "03" Then
                                    If Trim(Trim(.Fields("MSG").Value.ToString)) <> "" Then
                                        If Trim(.Fields("Ftype").Value.ToString) <> "" Then
                                            Using mPrn_FontStyle As New Font(mPrn_FontName, mPrn_FontSizeEM, mPrn_ctlFontStyle, GraphicsUnit.Point)
                                                Select Case .Fields("Ftype").Value.ToString
                                                    Case "S"
                                                        e.Graphics.DrawString(Trim(.Fields("MSG").Value.ToString), mPrn_FontStyle, mPrn_FontColor, mPrn_PronStrRec, mPrn_TextAlign)
                                                    Case "D0"
                                                        ' D0 prints the date at print time in the system
                                                        ' short-date format. The MSG text is only checked
                                                        ' for being non-blank.
                                                        e.Graphics.DrawString(FormatDateTime(Now, DateFormat.ShortDate), mPrn_FontStyle, mPrn_FontColor, mPrn_PronStrRec, mPrn_TextAlign)
                                                End Select
                                            End Using
                                        End If
                                    End If
                                End If
                            End If

                        Case "04"

                            ' For shape rows, FontSize selects the shape: 0 is a line, 3 a filled
                            ' rectangle, 4 an ellipse, and any other value a rectangle. A blank
                            ' FontSize draws nothing.
                            If Trim(Trim(.Fields("FontSize").Value.ToString)) <> "" Then

                                If Trim(.Fields("FontColor").Value.ToString) <> "" Then
                                    mPrn_FontColor = New SolidBrush(Color.FromName(Trim(.Fields("FontColor").Value.ToString)))

                                    If Trim(.Fields("ShapSize").Value.ToString) <> "" Then
                                        mPrn_ShapSize = Val(.Fields("ShapSize").Value)
                                    Else
                                        mPrn_ShapSize = 1
                                    End If

                                    ' The pen takes its colour from the brush now. Replacing
                                    ' mPrn_FontColor with BColor below changes only the fill, not
                                    ' the outline.
                                    mPrn_LnColor = New Pen(mPrn_FontColor, mPrn_ShapSize)
                                End If

                                If Trim(.Fields("PosLeft").Value.ToString) <> "" Then
                                    mPrn_Left = .Fields("PosLeft").Value
                                Else
                                    mPrn_Left = 100
                                End If

                                If Trim(.Fields("PosTop").Value.ToString) <> "" Then
                                    mPrn_Top = .Fields("PosTop").Value
                                Else
                                    mPrn_Top = 100
                                End If

                                If Trim(.Fields("PosWidth").Value.ToString) <> "" Then
                                    mPrn_Width = .Fields("PosWidth").Value
                                Else
                                    mPrn_Width = 100
                                End If

                                If Trim(.Fields("PosHeight").Value.ToString) <> "" Then
                                    mPrn_Height = .Fields("PosHeight").Value
                                Else
                                    mPrn_Height = 100
                                End If

                                mPrn_PronStrRec = New RectangleF(mPrn_Left, mPrn_Top, mPrn_Width, mPrn_Height)

                                If Trim(.Fields("BColor").Value.ToString) <> "" Then
                                    ' BColor replaces the shared brush, so later rows that leave
                                    ' their colour blank inherit the fill colour.
                                    mPrn_FontColor = New SolidBrush(Color.FromName(Trim(.Fields("BColor").Value.ToString)))
                                End If

                                If Val(.Fields("FontSize").Value) = 0 Then
                                    ' DrawLine reads PosWidth and PosHeight as the end point, not
                                    ' as sizes. For example, 100, 200, 700, 200 draws a horizontal
                                    ' line from (100,200) to (700,200).
                                    e.Graphics.DrawLine(mPrn_LnColor, mPrn_Left, mPrn_Top, mPrn_Width, mPrn_Height)
                                ElseIf Val(.Fields("FontSize").Value) = 3 Then
                                    ' Shape 3 always draws the outline, using whatever pen is
                                    ' current if FontColor is blank. The fill is drawn after it
                                    ' and covers the inner half of the outline.
                                    e.Graphics.DrawRectangle(mPrn_LnColor, mPrn_Left, mPrn_Top, mPrn_Width, mPrn_Height)
                                    If Trim(.Fields("BColor").Value.ToString) <> "" Then
                                        e.Graphics.FillRectangle(mPrn_FontColor, mPrn_PronStrRec)
                                    End If
                                ElseIf Val(.Fields("FontSize").Value) = 4 Then
                                    If Trim(.Fields("FontColor").Value.ToString) <> "" Then
                                        ' For an ellipse, the outline and the fill each depend
                                        ' only on their own colour field. With both blank, nothing
                                        ' is drawn.
                                        e.Graphics.DrawEllipse(mPrn_LnColor, mPrn_Left, mPrn_Top, mPrn_Width, mPrn_Height)
                                    End If
                                    If Trim(.Fields("BColor").Value.ToString) <> "" Then
                                        e.Graphics.FillEllipse(mPrn_FontColor, mPrn_PronStrRec)
                                    End If
                                Else
                                    If Trim(.Fields("FontColor").Value.ToString) <> "" Then
                                        e.Graphics.DrawRectangle(mPrn_LnColor, mPrn_Left, mPrn_Top, mPrn_Width, mPrn_Height)
                                    End If
                                    If Trim(.Fields("BColor").Value.ToString) <> "" Then
                                        e.Graphics.FillRectangle(mPrn_FontColor, mPrn_PronStrRec)
                                    End If
                                End If

                            End If

                        Case "77"

                            ' The photo row needs a PhotoPath. A blank position field here sets
                            ' the text-row variables instead, so the photo keeps the previous
                            ' Integer, which is 0 on the first photo row.
                            If Trim(.Fields("PhotoPath").Value.ToString) <> "" Then
                                If Trim(.Fields("PosLeft").Value.ToString) <> "" Then
                                    mPrn_CellLine = Val(.Fields("PosLeft").Value)
                                Else
                                    mPrn_Left = 100
                                End If

                                If Trim(.Fields("PosTop").Value.ToString) <> "" Then
                                    mPrn_TextBlockLine = Val(.Fields("PosTop").Value)
                                Else
                                    mPrn_Top = 100
                                End If

                                If Trim(.Fields("PosWidth").Value.ToString) <> "" Then
                                    mPrn_TextLine = Val(.Fields("PosWidth").Value)
                                Else
                                    mPrn_Width = 100
                                End If

                                If Trim(.Fields("PosHeight").Value.ToString) <> "" Then
                                    mPrn_PhotoHeight = Val(.Fields("PosHeight").Value)
                                Else
                                    mPrn_Height = 100
                                End If

                                Using mPrn_FontStyle As New Font(Trim(.Fields("PhotoPath").Value.ToString), 10)
                                    ' Dir returns an empty string for a path that does not exist,
                                    ' so a missing file draws nothing.
                                    If Dir(Trim(.Fields("PhotoPath").Value.ToString)) <> "" Then
                                        Dim Logo As Bitmap = New Bitmap(Trim(.Fields("PhotoPath").Value.ToString))
                                        Dim LogoRectangle As Rectangle = New Rectangle(0, 0, Logo.Width, Logo.Height)
                                        ' The image is scaled to PosWidth by PosHeight inside a
                                        ' fixed 100 by 106 bitmap, and anything beyond that area
                                        ' is cut off. For example, 150 by 80 keeps only the left
                                        ' 100 columns.
                                        Dim T As Bitmap = New Bitmap(100, 106)
                                        Dim R As Rectangle = New Rectangle(0, 0, mPrn_TextLine, mPrn_PhotoHeight)
                                        Using g As Drawing.Graphics = Graphics.FromImage(T)
                                            g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                                            g.DrawImage(Logo, R, LogoRectangle, GraphicsUnit.Pixel)
                                        End Using
                                        ' The bitmap is placed with its top-left corner at PosLeft
                                        ' and PosTop, at its own size.
                                        e.Graphics.DrawImage(T, mPrn_CellLine, mPrn_TextBlockLine)
                                    End If
                                End Using
                            End If

                    End Select

                    ' MoveNext is outside the Select Case, so every row advances the loop,
                    ' including rows that draw nothing.
                    .MoveNext()
                End While
            End If
            .Close()
        End With
        RTbl_Temp = Nothing
        CN_Temp.Close()
        ' The whole layout fits on one page. HasMorePages is set to False, so printing ends after
        ' this page.
        e.HasMorePages = False
    End Function
End Module
