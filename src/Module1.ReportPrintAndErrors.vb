' Shared helpers for printing, lookups, labels and logging. G_PrintReport01 prints a DataGridView
' as a right-to-left table, one page per call. Its row and page counters are Static, so each
' PrintPage call continues where the previous one stopped. Most of the other functions open an
' OleDb connection from SqlProviderStr, let a data adapter fill a DataTable, and return one value
' or fill a control. ENG_DESIGN reads label texts through ADODB instead, AddEvent appends to a
' text log, and ERROR_CODE shows an error window with a screenshot.
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Text
Partial Module Module1

    ''' <summary>
    ''' Handles one PrintPage event and draws one page: the header block, the column headers, then
    ''' as many 30-unit rows as fit. It sets e.HasMorePages when rows remain, so PrintDocument calls
    ''' it again for the next page. The Static counters are reset only after the last grid row has
    ''' been drawn.
    ''' </summary>
    Public Function G_PrintReport01(ByVal RepText As String, ByVal CurrForm As Form, ByVal DGV As DataGridView, ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs, ByVal PaperOrintation As Integer)
        Dim LineposY As Integer = 0
        ' The value 1 puts the table's right edge at x 1080; any other value gives 779. Columns
        ' are then laid out leftwards from that edge.
        If PaperOrintation = 1 Then
            PaperOrintation = 1080
        Else
            PaperOrintation = 779
        End If

        ' Static locals keep their values between calls. This is how the next page resumes at the
        ' first unprinted row and shows the right page number.
        Static rowcount As Integer = 0
        Dim rowcountLine As Boolean = True
        Static Page As Integer = 0
        ' Far alignment makes text drawn at a point end at that x, which suits the right-to-left
        ' layout. LineAlignment Center centres the text vertically on the given y.
        Dim StringFormat = New StringFormat(Drawing.StringFormatFlags.NoClip)
        Dim StringFormatHeader = New StringFormat(Drawing.StringFormatFlags.NoClip)

        StringFormat.LineAlignment = StringAlignment.Center
        StringFormat.Alignment = StringAlignment.Far

        StringFormatHeader.Alignment = StringAlignment.Center

        e.Graphics.DrawRectangle(Pens.Green, 450, 90, 300, 40)


        Using ff As New Font("Times New Roman", 14, FontStyle.Bold)
            e.Graphics.DrawString(CurrForm.Text, ff, Brushes.Blue, 625, 100, StringFormatHeader)
        End Using

        ' XAxix walks left across the column borders. XAxix1 stays on the right edge, so
        ' horizontal lines can span from the left edge back to it.
        Dim XAxix As Integer = PaperOrintation

        Dim XAxix1 As Integer = PaperOrintation


        ' The header band runs between y 160 and y 190; its text is centred at y 175.
        Dim LineposY1 As Integer = 190
        Dim LineposY2 As Integer = 160

        Using fff As New Font("Times New Roman", 16, FontStyle.Bold)
            e.Graphics.DrawString(CompName, fff, Brushes.Black, 665, 25, StringFormatHeader)
        End Using
        Using fff As New Font("Times New Roman", 16, FontStyle.Regular)
            e.Graphics.DrawString(Brn_name, fff, Brushes.Black, 670, 55, StringFormatHeader)
        End Using
        Using fff As New Font("Times New Roman", 11, FontStyle.Regular)
            e.Graphics.DrawString(Get_BranAdress(Brn_NO), fff, Brushes.Black, 685, 87, StringFormatHeader)
        End Using

        Dim VList As New List(Of Integer)
        Dim VROWList As New List(Of Integer)

        ' Collects the DisplayIndex of every visible column and sorts it, so the printed order
        ' follows the on-screen order rather than the column index.
        For M = 0 To DGV.ColumnCount - 1
            If DGV.Columns(M).Visible Then
                VROWList.Add(DGV.Columns(M).DisplayIndex)
            End If
        Next

        VROWList.Sort()

        ' Maps each sorted DisplayIndex back to its column Index. For example, visible columns 0,
        ' 1 and 2 with DisplayIndex 2, 0 and 1 give VList = [1, 2, 0].
        For RR = 0 To VROWList.Count - 1
            For RR1 = 0 To DGV.ColumnCount - 1
                If DGV.Columns(RR1).DisplayIndex = VROWList(RR) Then
                    VList.Add(DGV.Columns(RR1).Index)
                    Exit For
                End If
            Next
        Next

        ' When HaFPrintCase is 1, a header image and a footer image are drawn, each only if its
        ' file exists.
        If HaFPrintCase = 1 Then
            Using PFONTNI As New Font("time New romans", 10)


                ' Dir returns an empty string when the file is missing, so the image is skipped.
                If Dir(PHOTO_PATH + "\Ras01.jpg", FileAttribute.Normal) <> "" Then
                    Dim imgSource As New Bitmap(PHOTO_PATH + "\Ras01.jpg")
                    Dim rectSource As New Rectangle(0, 0, imgSource.Width, imgSource.Height)
                    'rectSource specifies a part of the source image to be drawn
                    Dim imgDest As New Bitmap(783, 106)
                    ' The whole source image is scaled into an 800×75 area. The destination bitmap
                    ' is 783×106, so only the part of that area inside the bitmap is kept.
                    Dim rectDest As New Rectangle(0, 0, 800, 75)
                    ' rectDest  specifies the part of the destination image to which the source image has to be drawn.
                    Using g As Graphics = Graphics.FromImage(imgDest)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.DrawImage(imgSource, rectDest, rectSource, GraphicsUnit.Pixel)
                    End Using
                    ' The scaled header bitmap is placed at the page's top-left corner.
                    e.Graphics.DrawImage(imgDest, 2, 2)
                    imgDest.Dispose()
                    imgSource.Dispose()
                End If

                If Dir(PHOTO_PATH + "\Taz01.jpg", FileAttribute.Normal) <> "" Then
                    Dim imgSource As New Bitmap(PHOTO_PATH + "\Taz01.jpg")
                    Dim rectSource As New Rectangle(0, 0, imgSource.Width, imgSource.Height)
                    'rectSource specifies a part of the source image to be drawn
                    Dim imgDest As New Bitmap(783, 60)
                    ' Here the destination bitmap is only 60 high, so just the top 60 of the 75
                    ' scaled rows survive.
                    Dim rectDest As New Rectangle(0, 0, 800, 75)
                    ' rectDest  specifies the part of the destination image to which the source image has to be drawn.
                    Using g As Graphics = Graphics.FromImage(imgDest)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.DrawImage(imgSource, rectDest, rectSource, GraphicsUnit.Pixel)
                    End Using
                    ' Drawn near the bottom of the page at y 1065 as a footer.
                    e.Graphics.DrawImage(imgDest, 2, 1065)
                    imgDest.Dispose()
                    imgSource.Dispose()
                End If
            End Using
        End If


        Using ff As New Font("Times New Roman", 13, FontStyle.Bold)

            e.Graphics.DrawString(":رقم الصفحة", ff, Brushes.Blue, 190, 100, StringFormat)
            ' Page is zero-based, so the first page prints 1.
            e.Graphics.DrawString(Page + 1, ff, Brushes.Blue, 105, 100, StringFormat)
            e.Graphics.DrawString(":تاريخ الطبـاعة", ff, Brushes.Blue, 190, 120, StringFormat)
            e.Graphics.DrawString(Format(DateValue(Now), "yyyy/MM/dd"), ff, Brushes.Blue, 105, 120, StringFormat)

            e.Graphics.DrawString(Trim(RepText), ff, Brushes.Blue, 675, 145, StringFormat)

            ' For each column, draws its right border and its header text 2 units inside that
            ' border. It then moves left by 1.2 × the column's width: with the right edge at 1080,
            ' a 100-wide column puts the next border at 960.
            For Colu = 0 To VList.Count - 1
                e.Graphics.DrawLine(Pens.Black, XAxix, LineposY1, XAxix, LineposY2)
                If Trim(DGV.Columns(VList(Colu)).HeaderText) <> "" Then
                    e.Graphics.DrawString(DGV.Columns(VList(Colu)).HeaderText.ToString, ff, Brushes.Black, XAxix - 2, LineposY1 + (LineposY2 - LineposY1) / 2, StringFormat)
                End If
                XAxix = XAxix - (DGV.Columns(VList(Colu)).Width * 1.2)

            Next
            ' Closes the header band with its left border and its top and bottom lines, drawn from
            ' the final left edge to the right edge.
            e.Graphics.DrawLine(Pens.Black, XAxix, LineposY1, XAxix, LineposY2)
            e.Graphics.DrawLine(Pens.Black, XAxix, LineposY1, XAxix1, LineposY1)
            e.Graphics.DrawLine(Pens.Black, XAxix, LineposY2, XAxix1, LineposY2)

        End Using

        '    Draw the rows
        LineposY = 190

        ' LineposY01 stays at 190 and anchors the left border that is redrawn down from the header
        ' after every row.
        Dim LineposY01 As Integer = 190

        ' Each pass prints one row 30 units high. The first row's bottom is at 220, and its text
        ' is centred 15 units above that bottom.
        While rowcountLine
            LineposY = LineposY + 30
            XAxix = PaperOrintation
            For Coll = 0 To VList.Count - 1
                Using ffff As New Font("Times New Roman", 12, FontStyle.Regular)
                    ' Convert.ToString turns Nothing and DBNull into an empty string. Empty cells
                    ' therefore get borders but no text.
                    If Trim(Convert.ToString(DGV.Rows(rowcount).Cells(VList(Coll)).Value)) <> "" Then
                        e.Graphics.DrawString(DGV.Rows(rowcount).Cells(VList(Coll)).Value.ToString, ffff, Brushes.Black, XAxix - 1, LineposY - 15, StringFormat)
                    End If
                    e.Graphics.DrawLine(Pens.Black, XAxix, LineposY, XAxix, LineposY - 30)
                    XAxix = XAxix - (DGV.Columns(VList(Coll)).Width * 1.2)
                End Using
            Next

            'update Row Count
            rowcount = rowcount + 1
            ' Draws the row's left border, its bottom line up to the right edge, and a left line
            ' reaching from the header down to this row.
            e.Graphics.DrawLine(Pens.Black, XAxix, LineposY, XAxix, LineposY - 30)
            e.Graphics.DrawLine(Pens.Black, XAxix, LineposY, XAxix1, LineposY)
            e.Graphics.DrawLine(Pens.Black, XAxix, LineposY01 - 30, XAxix, LineposY - 30)

            ' Printing stops once every grid row has been drawn.
            rowcountLine = rowcount <= DGV.RowCount - 1

            If rowcountLine Then
                ' This test comes after a row is drawn, so the last row on a page can end up to 30
                ' units below MarginBounds.Bottom.
                rowcountLine = LineposY <= e.MarginBounds.Bottom
            End If

        End While

        ' After the final row, both counters return to 0 so the next print job starts fresh.
        ' Otherwise HasMorePages asks PrintDocument for another page.
        If rowcount >= DGV.RowCount Then
            rowcount = 0
            Page = 0
        Else
            e.HasMorePages = True
            Page = Page + 1
        End If


    End Function

    ''' <summary>
    ''' Returns the first serial above CurrSer that no row in TblName uses. CurrSer is a string, so
    ''' the + 1 converts it to a number. For example, CurrSer "41" with rows 42 and 43 already
    ''' present tests 42, then 43, then 44, and returns "44".
    ''' </summary>
    Public Function GetNextserial(ByVal CurrSer As String, ByVal TDbName As String, ByVal TblName As String, ByVal SrialField As String, TidField As String)
        Dim ExistCase As String = ""

        Dim SqlCon As New OleDbConnection
        Dim SDB_Adapter08 As New OleDbDataAdapter
        Dim SDB_Table08 As New DataTable

        SqlCon = New OleDb.OleDbConnection(SqlProviderStr)
' Each loop pass increments the candidate and queries for it again.
NextCode:

        CurrSer = CurrSer + 1

        ' Table and field names are concatenated into the SQL, so they must be valid identifiers.
        ' Only the serial value is a parameter.
        SDB_Adapter08 = New OleDb.OleDbDataAdapter("SELECT " + SrialField + " , " + TidField + "   from " + TblName + " WHERE " + SrialField + " = ?   order by " + SrialField + " Asc", SqlCon)
        ' OleDb parameters bind by position to the ? marks, so the name passed here has no effect.
        SDB_Adapter08.SelectCommand.Parameters.AddWithValue("?", CurrSer)

        SDB_Table08 = New DataTable("CustTbl")
        ' Fill opens the closed connection itself and closes it again afterwards.
        SDB_Adapter08.Fill(SDB_Table08)

        If SDB_Table08.Rows.Count > 0 Then
            SDB_Table08.Clear()
            SDB_Adapter08.Dispose()


            GoTo NextCode
        End If
        ExistCase = CurrSer
        SDB_Table08.Clear()
        SDB_Adapter08.Dispose()
        Return (ExistCase)

    End Function

    ''' <summary>
    ''' Looks up the PRICE for currency CurrName in the branch's Curr table. It is rounded to
    ''' DECIMAL_NO decimals through FormatNumber and stored back as a Double. If no row matches, it
    ''' returns 0.
    ''' </summary>
    Public Function GetChangePrice(ByVal CurrName As String)
        Dim StaticPrice As Double = 0

        Dim SqlCon As New OleDbConnection
        Dim SDB_Adapter08 As New OleDbDataAdapter
        Dim SDB_Table08 As New DataTable


        SqlCon = New OleDb.OleDbConnection(SqlProviderStr)

        SDB_Adapter08 = New OleDb.OleDbDataAdapter("SELECT * FROM Curr" + Brn_NO + " Where CURR = ? ", SqlCon)
        ' A Nothing name is sent as an empty string rather than as a null parameter.
        SDB_Adapter08.SelectCommand.Parameters.AddWithValue("?", If(CurrName, ""))

        SDB_Table08 = New DataTable("CustTbl")
        SDB_Adapter08.Fill(SDB_Table08)
        If SDB_Table08.Rows.Count > 0 Then
            StaticPrice = FormatNumber(SDB_Table08.Rows(0).Item("PRICE"), DECIMAL_NO)
        End If

        SDB_Table08.Clear()
        SDB_Adapter08.Dispose()
        SqlCon.Close()

        Return (StaticPrice)

    End Function

    ''' <summary>
    ''' Returns True when TblName has a column whose trimmed name equals the trimmed SField. All
    ''' rows are fetched just to read the column list.
    ''' </summary>
    Public Function SearchFieldInFile(ByVal DBnameFull As String, ByVal TblName As String, ByVal SField As String)
        Dim FindCase As Boolean = False
        Dim SqlCon As New OleDbConnection
        Dim SDB_Adapter08 As New OleDbDataAdapter
        Dim SDB_Table08 As New DataTable

        SqlCon = New OleDb.OleDbConnection(SqlProviderStr)

        SDB_Adapter08 = New OleDb.OleDbDataAdapter("SELECT * FROM " + TblName + " ", SqlCon)

        SDB_Table08 = New DataTable("CustTbl")
        SDB_Adapter08.Fill(SDB_Table08)
        Dim i As Integer

        If SDB_Table08.Columns.Count > 0 Then
            For i = 0 To SDB_Table08.Columns.Count - 1
                If Trim(SDB_Table08.Columns(i).ColumnName) = Trim(SField) Then
                    FindCase = True
                End If

            Next

        End If
        SDB_Table08.Clear()
        SDB_Adapter08.Dispose()
        SqlCon.Close()

        Return (FindCase)

    End Function

    ''' <summary>
    ''' Returns the earliest FDate in the branch's Vou table. When the table has no dated rows, MIN
    ''' yields NULL and the Date default value is returned.
    ''' </summary>
    Public Function GetMinDateForVou(ByVal BrnNumber As String)
        Dim VouDate01 As Date
        Dim SqlCon As New OleDbConnection
        Dim SDB_Adapter08 As New OleDbDataAdapter
        Dim SDB_Table08 As New DataTable

        SqlCon = New OleDb.OleDbConnection(SqlProviderStr)

        ' The table name comes from the global Brn_NO. An aggregate query without GROUP BY always
        ' returns one row.
        SDB_Adapter08 = New OleDb.OleDbDataAdapter("SELECT Count(*) as dd ,  min(FDate) as minFDate FROM Vou" + Brn_NO + " ", SqlCon)

        SDB_Table08 = New DataTable("CustTbl")

        SDB_Adapter08.Fill(SDB_Table08)
        If SDB_Table08.Rows.Count > 0 Then

            ' Taking only the Date part drops any time part.
            If Not IsDBNull(SDB_Table08.Rows(0).Item("minFDate")) Then VouDate01 = CDate(SDB_Table08.Rows(0).Item("minFDate")).Date

        End If
        SDB_Table08.Clear()
        SDB_Adapter08.Dispose()
        SqlCon.Close()

        Return (VouDate01)
    End Function


    ''' <summary>
    ''' Same as GetMinDateForVou, but for the latest FDate. The Date default is returned when there
    ''' is none.
    ''' </summary>
    Public Function GetMaxDateForVou(ByVal BrnNumber As String)
        Dim VoDate01 As Date
        Dim SqlCon As New OleDbConnection
        Dim SDB_Adapter08 As New OleDbDataAdapter
        Dim SDB_Table08 As New DataTable

        SqlCon = New OleDb.OleDbConnection(SqlProviderStr)

        SDB_Adapter08 = New OleDb.OleDbDataAdapter("Select max(FDate) As maxFDate FROM Vou" + Brn_NO + " ", SqlCon)

        SDB_Table08 = New DataTable("CustTbl")
        SDB_Adapter08.Fill(SDB_Table08)
        If SDB_Table08.Rows.Count > 0 Then
            If Not IsDBNull(SDB_Table08.Rows(0).Item("maxFDate")) Then VoDate01 = CDate(SDB_Table08.Rows(0).Item("maxFDate")).Date
        End If

        SDB_Table08.Clear()
        SDB_Adapter08.Dispose()
        SqlCon.Close()

        Return (VoDate01)

    End Function

    ''' <summary>
    ''' Applies English labels from the lang table to the form's controls. For each row whose
    ''' ObgName matches a control name, ignoring case, it sets that control's Text to LblEn. Rows
    ''' with an empty ObgName or LblEn change nothing.
    ''' </summary>
    Public Sub ENG_DESIGN(ByVal dfrm As Form)
        Dim contrl As Control

        Dim cContainer As Control
        Dim connaa = New ADODB.Connection
        Dim nrsaa = New ADODB.Recordset

        connaa.Open(SqlProviderStr)

        With nrsaa
            ' The form name goes straight into the SQL, so single quotes are doubled to keep the
            ' literal intact.
            .Open("Select * FROM lang WHERE FrmName = '" & Replace(Trim(dfrm.Name), "'", "''") & "' ", connaa, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
            Else
                .MoveFirst()
                While Not .EOF
                    For Each contrl In dfrm.Controls
                        ' A control with children is never renamed itself; only its direct
                        ' children are searched, and deeper levels are not.
                        If contrl.HasChildren Then
                            For Each cContainer In contrl.Controls
                                If Trim(.Fields("ObgName").Value.ToString) <> "" Then
                                    If Trim(cContainer.Name.ToString.ToUpper) = .Fields("ObgName").Value.ToString.ToUpper Then
                                        If Trim(.Fields("LblEn").Value.ToString) <> "" Then
                                            cContainer.Text = .Fields("LblEn").Value.ToString
                                            ' This Exit For leaves only the inner loop over the
                                            ' container's children. The scan of the remaining
                                            ' top-level controls continues.
                                            Exit For
                                        End If
                                    End If
                                End If
                            Next
                        Else
                            If Trim(.Fields("ObgName").Value.ToString) <> "" Then
                                If Trim(contrl.Name.ToString.ToUpper) = .Fields("ObgName").Value.ToString.ToUpper Then
                                    If Trim(.Fields("LblEn").Value.ToString) <> "" Then
                                        contrl.Text = .Fields("LblEn").Value.ToString
                                        ' This Exit For leaves the loop over top-level controls
                                        ' after the first match.
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    Next
                    .MoveNext()
                End While

            End If
            .Close()
            nrsaa = Nothing
            connaa.Close()
        End With

    End Sub
    ''' <summary>
    ''' Appends one line to Evet.txt under DATA_PATH and creates the file first if it is missing.
    ''' Only IOException is caught and shown; any other exception reaches the caller.
    ''' </summary>
    Public Sub AddEvent(ByVal frmnam As String, ByVal EventName As String)
        Try
            If Dir(DATA_PATH + "\Evet.txt", FileAttribute.Normal) = "" Then
                File.Create(DATA_PATH + "\Evet.txt").Dispose()
            End If
            Dim Tsw As TextWriter = New StreamWriter(DATA_PATH + "\Evet.txt", True)
            ' Fields are joined with " & ": user number, user name, date in the current culture, a
            ' 24-hour time followed by the AM/PM designator, form name, and event name.
            Tsw.WriteLine(USERNO & " & " & USERNAME & " & " & CStr(Date.Today) & " & " & Format(Date.Now, "HH:mm:ss tt") & " & " & frmnam & " & " & EventName)
            Tsw.Flush()
            Tsw.Close()

        Catch ex As IOException
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows an FRMERR window listing the error description, the form name and APP_ERR_NO in a
    ''' two-column grid, plus a screenshot. It disables the main MDI window, and nothing here
    ''' enables it again.
    ''' </summary>
    Public Sub ERROR_CODE(ByVal ERR_DESC As String, ByVal FORM_NAME As String, Optional ByVal EVENT_NAME As String = "", Optional ByVal ERR_NO As String = "", Optional ByVal APP_ERR_NO As String = "")

        Dim FRM As New FRMERR
        My.Forms.MDIParent1.Enabled = False

        FRM.DGV1.Columns.Clear()
        FRM.DGV1.ColumnCount = 2
        FRM.DGV1.Columns(0).HeaderText = " Title "
        FRM.DGV1.Columns(0).Width = 125
        FRM.DGV1.Columns(1).HeaderText = " Description "
        FRM.DGV1.Columns(1).Width = 350

        FRM.DGV1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        FRM.DGV1.Columns(0).Width = 130
        FRM.DGV1.Rows.Add("Error Description:", ERR_DESC)
        FRM.DGV1.Rows.Add("Error Windows:", FORM_NAME)
        FRM.DGV1.Rows.Add("Error Line Number:", APP_ERR_NO)

        FRM.PicError.SizeMode = PictureBoxSizeMode.StretchImage
        ' TakeScreenShot runs before FRM.Show, so the error window is not yet on screen when it
        ' runs.
        FRM.PicError.Image = TakeScreenShot()
        ' Show is modeless, so ERROR_CODE returns without waiting for the window to close.
        FRM.Show()

    End Sub

    ''' <summary>
    ''' Returns an item's stock balance as opening plus in minus out. The column names are built
    ''' from TCenter and Brn_NO. A blank item number exits early and returns Nothing.
    ''' </summary>
    Public Function ItmQntInfo(ByVal TCenter As Integer, ByVal TItmNo As String, ByVal datagridCalc As Integer, ByVal DGV As DataGridView)
        Dim TBalnce As Double = 0
        If Trim(TItmNo) = "" Then
            Exit Function
        End If

        Dim SqlCon As New OleDbConnection
        Dim SDB_Adapter08 As New OleDbDataAdapter
        Dim SDB_Table08 As New DataTable


        ' The warehouse query is set up only when TCenter is 4.
        If TCenter = 4 Then
            SqlCon = New OleDb.OleDbConnection(SqlProviderStr)
            SDB_Adapter08 = New OleDb.OleDbDataAdapter("SELECT * FROM Whs" + Brn_NO + " WHERE ItmNo = ? ", SqlCon)
            SDB_Adapter08.SelectCommand.Parameters.AddWithValue("?", TItmNo)
        End If

        SDB_Table08 = New DataTable("CustTbl")
        SDB_Adapter08.Fill(SDB_Table08)
        If SDB_Table08.Rows.Count > 0 Then
            ' With TCenter 4 and Brn_NO "1", the columns read are OpenQnt41, InQnt41 and OutQnt41.
            ' Values 10 + 5 − 3 give 12.
            TBalnce = (SDB_Table08.Rows(0).Item("OpenQnt" & TCenter & Brn_NO) + SDB_Table08.Rows(0).Item("InQnt" & TCenter & Brn_NO)) - SDB_Table08.Rows(0).Item("OutQnt" & TCenter & Brn_NO)
        End If
        SDB_Table08.Clear()
        SDB_Adapter08.Dispose()

        SqlCon.Close()

        Return (TBalnce)

    End Function

    ''' <summary>
    ''' Fills TxtCost and TxtLastSales from the item's row. TBalnce is never changed, so it returns
    ''' 0, or Nothing when the item number is blank.
    ''' </summary>
    Public Function ItmInfo(ByVal Tcase As Integer, ByVal TItmNo As String, ByVal TxtCost As TextBox, ByVal TxtLastSales As TextBox)
        Dim TBalnce As Double = 0
        If Trim(TItmNo) = "" Then
            Exit Function
        End If

        Dim SqlCon As New OleDbConnection
        Dim SDB_Adapter08 As New OleDbDataAdapter
        Dim SDB_Table08 As New DataTable

        SqlCon = New OleDb.OleDbConnection(SqlProviderStr)
        SDB_Adapter08 = New OleDb.OleDbDataAdapter("SELECT ItmCOST , LastSalesAmount from itms" + Brn_NO + " WHERE ItmNo = ? ", SqlCon)
        SDB_Adapter08.SelectCommand.Parameters.AddWithValue("?", TItmNo)

        SDB_Table08 = New DataTable("CustTbl")
        SDB_Adapter08.Fill(SDB_Table08)
        If SDB_Table08.Rows.Count > 0 Then
            ' Both boxes are cleared once the item is found. Tcase 1 refills them; any other Tcase
            ' leaves them blank. If the item is not found, the boxes are not touched.
            TxtCost.Text = ""
            TxtLastSales.Text = ""
            If Tcase = 0 Then
            ElseIf Tcase = 1 Then
                If Trim(SDB_Table08.Rows(0).Item("ItmCOST").ToString) <> "" Then
                    TxtCost.Text = SDB_Table08.Rows(0).Item("ItmCOST")
                End If

                If Trim(SDB_Table08.Rows(0).Item("LastSalesAmount").ToString) <> "" Then
                    TxtLastSales.Text = SDB_Table08.Rows(0).Item("LastSalesAmount")
                End If
            End If

        End If
        SDB_Table08.Clear()
        SDB_Adapter08.Dispose()

        SqlCon.Close()

        Return (TBalnce)

    End Function

    ''' <summary>
    ''' Refills the combo box with the distinct ONumber values of vouchers that match the location,
    ''' original type and type. Its text is cleared at the end so that no entry appears chosen.
    ''' </summary>
    Public Sub FIL_Import_LIST_Copy01(ByVal ComList As System.Windows.Forms.ComboBox, ByVal OriFtype As String, ByVal FtypeNo As String, ByVal LocInfo As String)
        ComList.Items.Clear()
        Dim SqlCon As New OleDbConnection
        Dim SDB_Adapter08 As New OleDbDataAdapter
        Dim SDB_Table08 As New DataTable
        SqlCon = New OleDb.OleDbConnection(SqlProviderStr)
        SDB_Adapter08 = New OleDb.OleDbDataAdapter("SELECT distinct Onumber  FROM VOU" + Brn_NO + " WHERE CODE2 = ? AND OriFTYPE = ? AND FTYPE = ? order by Onumber", SqlCon)
        ' Parameters must be added in the same order as the ? marks: CODE2, OriFTYPE, then FTYPE.
        ' A Nothing value is sent as an empty string.
        SDB_Adapter08.SelectCommand.Parameters.AddWithValue("?", If(LocInfo, ""))
        SDB_Adapter08.SelectCommand.Parameters.AddWithValue("?", If(OriFtype, ""))
        SDB_Adapter08.SelectCommand.Parameters.AddWithValue("?", If(FtypeNo, ""))

        SDB_Table08 = New DataTable("CustTbl")
        SDB_Adapter08.Fill(SDB_Table08)
        Dim cc As Integer
        For cc = 0 To SDB_Table08.Rows.Count - 1
            ' DataTable column lookup falls back to a case-insensitive match, so "ONumber" finds
            ' the selected Onumber column.
            ComList.Items.Add(SDB_Table08.Rows(cc).Item("ONumber"))
        Next

        SDB_Adapter08.Dispose()
        SqlCon.Close()
        ComList.Text = ""
    End Sub

    ''' <summary>
    ''' Same as FIL_Import_LIST_Copy01, but it runs the caller's TSqlStr as given. The result must
    ''' contain an ONumber column.
    ''' </summary>
    Public Sub GFIL_Import_LIST_Copy02(ByVal TFileFullPath As String, ByVal TTbleName As String, ByVal TSqlStr As String, ByVal ComList As System.Windows.Forms.ComboBox, ByVal OriFtype As String, ByVal FtypeNo As String, ByVal LocInfo As String)
        ComList.Items.Clear()
        Dim SqlCon As New OleDbConnection
        Dim SDB_Adapter08 As New OleDbDataAdapter
        Dim SDB_Table08 As New DataTable
        SqlCon = New OleDb.OleDbConnection(SqlProviderStr)
        SDB_Adapter08 = New OleDb.OleDbDataAdapter(TSqlStr, SqlCon)

        SDB_Table08 = New DataTable("CustTbl")
        SDB_Adapter08.Fill(SDB_Table08)
        Dim cc As Integer
        For cc = 0 To SDB_Table08.Rows.Count - 1
            ComList.Items.Add(SDB_Table08.Rows(cc).Item("ONumber"))
        Next

        SDB_Adapter08.Dispose()
        SqlCon.Close()
        ComList.Text = ""
    End Sub

    ''' <summary>
    ''' Returns a List(Of String) of VatAccNo values from the branch's VatPrep table, ordered by Id.
    ''' The list is empty when the table has no rows.
    ''' </summary>
    Public Function GetAllVatAccNo(ByVal VNBrnNo As String)
        Dim PAccList As New List(Of String)
        PAccList.Clear()
        Dim SqlCon As New OleDbConnection
        Dim SDB_Adapter08 As New OleDbDataAdapter
        Dim SDB_Table08 As New DataTable

        SqlCon = New OleDb.OleDbConnection(SqlProviderStr)
        SDB_Adapter08 = New OleDb.OleDbDataAdapter("SELECT VatAccNo  FROM VatPrep" + Brn_NO + " order by Id ASC", SqlCon)

        SDB_Table08 = New DataTable("CustTbl")
        SDB_Adapter08.Fill(SDB_Table08)
        If SDB_Table08.Rows.Count > 0 Then
            Dim zz As Integer
            For zz = 0 To SDB_Table08.Rows.Count - 1
                PAccList.Add(SDB_Table08.Rows(zz).Item("VatAccNo").ToString)
            Next
        End If
        SDB_Adapter08.Dispose()
        SqlCon.Close()
        Return (PAccList)
    End Function
End Module
