' Builds and runs Form10's touch-style point-of-sale screen. On load it prepares the sales grid
' and the discount and account combos. It then fills Pnl06 with one button per item category and
' caches every jpg in PHOTO_PATH as a Bitmap. Clicking a category queries Itms for that group and
' lays out item buttons in a four-column grid in Pnl05, using scaled copies of the cached photos.
' Clicking an item passes its number to Itm_No, which fills DGV1's current row and recalculates
' charges. The Name property links the panels to the queries: category buttons carry the group ID
' and item buttons carry the item number.
Imports System.IO
Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the three companion forms before returning to the home page; if any Close throws, the
    ''' remaining steps are skipped and the failure goes to ERROR_CODE.
    ''' </summary>
    Private Sub FJVC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            FORM.Close()
            FORMT.Close()
            FORMC.Close()
            HomePageShow()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here: the grid is prepared before its headers are styled, and category buttons
    ''' are built before the photo cache exists, which is harmless because clicks cannot arrive
    ''' until Load returns. The account combos are also filled before AccUserFix and the
    ''' sales-account selection read them.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        start_time = Now
        msges()
        If LANG = 0 Then
            CmbDiscType.Items.Add("نسبة الخصم ")
            CmbDiscType.Items.Add("مبلغ الخصم ")
        ElseIf LANG = 1 Then
            CmbDiscType.Items.Add("Discount Percentage")
            CmbDiscType.Items.Add("Discount Amount")
        End If
        ' LANG must be 0 or 1; index 1 selects the amount entry, and with any other LANG the list
        ' stays empty and this assignment throws.
        CmbDiscType.SelectedIndex = 1
        GDataGV_PREPARE("DesSalPOS", "DesSalPOS", Me, DGV1, "تجهيز شبكة نقاط البيع", "102")
        DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Visual styles are turned off first; otherwise the system theme draws the headers and the
        ' light-blue back color is not shown.
        DGV1.EnableHeadersVisualStyles = False
        Dim stl = New DataGridViewCellStyle()
        stl.BackColor = Color.LightBlue
        For I = 0 To DGV1.ColumnCount - 1
            DGV1.Columns(I).HeaderCell.Style = stl
        Next
        c1_10_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesSalPOS.Mdb", "DesSalPOS")
        If BtnDelete.Enabled Then BtnDelete.Enabled = False
        LOCK_OBJECTS()
        CombNo.Visible = False
        BDN.Visible = False
        BUP.Visible = False
        PrepareDGVPopMenu(0)
        form6list = 6 : form15list = 401 : form27list = 4 : windno(10) = 1
        ' KeyPreview lets the form see key presses before the focused control does.
        Me.KeyPreview = True

        If LANG = 0 Then
            ' Both combos list only accounts with DSECONDRY = 0 from the current branch's COD
            ' table, ordered by DNum; the queries are identical for both languages, and only the
            ' displayed column changes (Dname or Dname2).
            FILL_cmbbox("\Cod", " Select * from COD" & Brn_NO & " WHERE DACC_TYPE0 = '1' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '2' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbCustName)
            FILL_cmbbox("\Cod", " Select * from COD" & Brn_NO & " WHERE DACC_TYPE0 = '3' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbSalesAcc)
        ElseIf LANG = 1 Then
            FILL_cmbbox("\Cod", " Select * from COD" & Brn_NO & " WHERE DACC_TYPE0 = '1' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '2' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbCustName)
            FILL_cmbbox("\Cod", " Select * from COD" & Brn_NO & " WHERE DACC_TYPE0 = '3' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbSalesAcc)
        End If

        Dim id As String = ""
        ' Only MaskedTextBoxes sitting directly inside a GroupBox on the form get the GotFocus
        ' handler; boxes nested deeper or outside group boxes are not hooked.
        For Each contr As Control In Me.Controls
            If TypeOf contr Is GroupBox Then
                For Each contr2 As Control In contr.Controls
                    If TypeOf contr2 Is MaskedTextBox Then
                        AddHandler contr2.GotFocus, AddressOf txtTextChanged
                    End If
                Next
            End If
        Next
        worker = New MoveResizeControl.controlHandler()
        worker.bindControls()
        worker.deselectAll()

        '************************* IMAGES *************************
        Call AddItems()
        ' The item photos are read from the program's photos folder (PHOTO_PATH); GetFiles throws
        ' if it does not exist, and Load has no Try. Every photo is decoded here, once, before any
        ' category is clicked.
        Dim fileEntries As String() = Directory.GetFiles(PHOTO_PATH)
        ' EndsWith is case-sensitive, so only names ending in lowercase "jpg" are cached; each
        ' full trimmed path sits at the same index in ImgsName as its Bitmap in images, which is
        ' how ButtCatAdd_Click finds a photo.
        For Each fileName In fileEntries
            If fileName.EndsWith("jpg") Then
                Dim img As New Bitmap(fileName)
                images.Add(img)
                ImgsName.Add(Trim(fileName))  ' List Add file name 
            End If
        Next
        If ScreenFit Then
            Dim r As New FormResizer
            r.ResizeForm(Me, 1024, 768)
        End If

        F10Validty()

        Call CheckChange()

        Me.Cursor = Cursors.Arrow

        Dim acc As String = ""
        ' The first character of the returned string sets Fix101Acc and the second sets Fix102Acc,
        ' so "10" gives True and False; a missing character reads as Val("") = 0 and leaves the
        ' flag False.
        Fix101Acc = False : Fix102Acc = False
        acc = AccUserFix(0, Fix101Acc, TxtCustNo, CmbCustName, Fix102Acc, LblSalesAccNo, CmbSalesAcc, False)
        If Val(Mid(Trim(acc), 1, 1)) = 1 Then Fix101Acc = True
        If Val(Mid(Trim(acc), 2, 1)) = 1 Then Fix102Acc = True

        ' When shown, DGV801 is prepared and filled, then every column is made unsortable so
        ' header clicks cannot reorder the filled rows; when hidden, its columns are removed.
        If DGV801.Visible Then
            dgv608_Prep()
            FillDgv608()
            For J = 0 To DGV801.ColumnCount - 1
                DGV801.Columns(J).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Else
            DGV801.Columns.Clear()
        End If
        Pnl05.AutoScroll = True
        RdQnt.Checked = True
        ' The handler is called directly after picking the first sales account so its dependent
        ' setup runs during Load; with no accounts nothing is selected.
        If CmbSalesAcc.Items.Count > 0 Then
            CmbSalesAcc.SelectedIndex = 0
            CmbSalesAcc_SelectedIndexChanged(sender, e)
        End If
    End Sub


    ''' <summary>
    ''' Builds the category column in Pnl06: a search TextBox at the top, then one button per query
    ''' row with a non-blank Name, showing progress on the MDI parent's status strip and wiring each
    ''' button to ButtCatAdd_Click.
    ''' </summary>
    Private Sub AddItems()

        MDIParent1.StatusStrip.Items("TlSp9").Visible = True
        MDIParent1.StatusStrip.Items("TlSp9").Text = "Start POS. Windows Component"
        MDIParent1.StatusStrip.Refresh()

        ' The connection is never opened here; Fill opens it and closes it again itself.
        Dim cn As New OleDb.OleDbConnection
        cn = New OleDb.OleDbConnection(SqlProviderStr)

        '********* FILL CAtegory **********
        Dim da1 As New OleDb.OleDbDataAdapter("Select * From DefCard" & Brn_NO & " Where FType = '4702' Order By ID ASC", cn)
        Dim dt1 As New DataTable("CustTbl")
        da1.Fill(dt1)
        Pnl06.Controls.Clear()


        If dt1.Rows.Count > 0 Then
            MDIParent1.StatusStrip.Items("TPrg1").Visible = True
            MDIParent1.TPrg1.Minimum = 0
            ' Maximum equals the row count and Value advances for every row, including skipped
            ' blank ones, so the bar ends full.
            MDIParent1.TPrg1.Maximum = dt1.Rows.Count
            MDIParent1.TPrg1.Value = 0
            Dim btnCat As New TextBox
            btnCat.Name = "TxtCatSearch"
            btnCat.ForeColor = Color.Black
            btnCat.Margin = New System.Windows.Forms.Padding(3, 3, 3, 3)
            btnCat.Font = New Font("Arial", 10, FontStyle.Regular)
            btnCat.Height = 24
            btnCat.Width = 103
            btnCat.Left = 2
            ' The panel was just cleared, so the search box lands at Top 0.
            btnCat.Top = Pnl06.Controls.Count * 27
            Pnl06.Controls.Add(btnCat)

            Dim BtnArt As New Button
            For i = 0 To dt1.Rows.Count - 1
                ' Rows with a blank Name are skipped even in English mode, where the caption comes
                ' from Address instead.
                If Trim(dt1.Rows(i)("Name").ToString) <> "" Then
                    BtnArt = New Button
                    ' The category ID stored in the button name is what ButtCatAdd_Click sends as
                    ' the GroupID parameter.
                    BtnArt.Name = Trim(dt1.Rows(i)("ID").ToString)
                    BtnArt.ForeColor = Color.BlueViolet
                    BtnArt.Margin = New System.Windows.Forms.Padding(3, 3, 3, 3)
                    BtnArt.Size = New Size(10, 10)
                    If LANG = 0 Then
                        ' Captions are trimmed and cut to at most 20 characters.
                        BtnArt.Text = Mid(Trim(dt1.Rows(i)("Name").ToString), 1, 20)
                    ElseIf LANG = 1 Then
                        BtnArt.Text = Mid(Trim(dt1.Rows(i)("Address").ToString), 1, 20)
                    End If
                    BtnArt.TextAlign = ContentAlignment.MiddleCenter
                    BtnArt.Font = New Font("Arial", 11, FontStyle.Regular)
                    BtnArt.Height = 40
                    BtnArt.Width = 103
                    BtnArt.BackColor = Color.WhiteSmoke
                    BtnArt.Left = 2
                    ' Top comes from the current control count, which includes the search box, so
                    ' the first category sits at 43 and the next at 86; skipped rows leave no gap.
                    BtnArt.Top = Pnl06.Controls.Count * 43
                    Pnl06.Controls.Add(BtnArt)
                End If
                MDIParent1.TPrg1.Value += 1
            Next
        End If
        dt1.Clear() : da1.Dispose() : cn.Close()

        '***********************************************************

        Pnl06.AutoScroll = True
        ' Only Buttons get the click handler; the search TextBox in the same panel is passed over.
        Dim ButtItmAdd As Button = Nothing
        For Each ctl As Control In Me.Pnl06.Controls
            If TypeOf ctl Is Button Then
                ButtItmAdd = DirectCast(ctl, Button)
                AddHandler ButtItmAdd.Click, AddressOf ButtCatAdd_Click
            End If
        Next
        MDIParent1.TPrg1.Visible = False
        MDIParent1.StatusStrip.Items("TlSp9").Text = "The Process Finish Completley At" & Format(Now, "dd-MM-yyyy_hh-mm-ss")

    End Sub

    ''' <summary>
    ''' Replaces Pnl05's contents with the items of the clicked category, using the sender's Name as
    ''' the group ID, and shows the elapsed time in LblTime.
    ''' </summary>
    Private Sub ButtCatAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            start_time = Now
            Dim cn As New OleDb.OleDbConnection
            Dim da As New OleDb.OleDbDataAdapter
            Dim dt As New DataTable
            cn = New OleDb.OleDbConnection(SqlProviderStr)
            da = New OleDb.OleDbDataAdapter("Select * From Itms Where GroupID = ? Order By DNum ASC", cn)
            da.SelectCommand.Parameters.AddWithValue("@GroupID", Trim(sender.name))
            dt = New DataTable("CustTbl")
            da.Fill(dt)
            ' The controls are copied to an array first because disposing a control removes it
            ' from Pnl05.Controls during the loop. Each button's image is a scaled copy made
            ' below, so disposing it leaves the cached Bitmaps in images intact.
            For Each old As Control In Pnl05.Controls.Cast(Of Control)().ToArray()
                If TypeOf old Is Button AndAlso CType(old, Button).Image IsNot Nothing Then CType(old, Button).Image.Dispose()
                old.Dispose()
            Next
            Pnl05.Controls.Clear()
            If dt.Rows.Count > 0 Then
                Dim btnCat As New Button
                For i = 0 To dt.Rows.Count - 1
                    ' Rows with an empty item number get no button; the item number becomes the
                    ' button name that ButtItmAdd_Click passes to Itm_No.
                    If Trim(dt.Rows(i)("ItmNo").ToString) <> "" Then
                        btnCat = New Button
                        btnCat.Name = Trim(dt.Rows(i)("ItmNo").ToString)
                        btnCat.ForeColor = Color.Brown
                        btnCat.ImageAlign = ContentAlignment.TopCenter
                        btnCat.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
                        btnCat.Size = New Size(10, 10)
                        If LANG = 0 Then
                            btnCat.Text = Trim(dt.Rows(i)("ItmName1").ToString)
                        ElseIf LANG = 1 Then
                            btnCat.Text = Trim(dt.Rows(i)("ItmName2").ToString)
                        End If
                        btnCat.TextAlign = ContentAlignment.BottomCenter
                        btnCat.Font = New Font("Arial", 8, FontStyle.Bold)
                        btnCat.Height = 85
                        btnCat.Width = 85

                        ' A photo appears only if the file exists and its exact trimmed path
                        ' string was cached at load; a path spelled differently, or a file not
                        ' ending in "jpg", yields a text-only button.
                        If File.Exists(Trim(Trim(dt.Rows(i)("Photo").ToString))) Then
                            ImgIndx = ImgsName.IndexOf(Trim(Trim(dt.Rows(i)("Photo").ToString)))
                            If ImgIndx >= 0 And ImgIndx <= ImgsName.Count Then
                                ' The cached Bitmap is scaled into a new 85 by 65 image, leaving
                                ' the bottom 20 pixels for the caption.
                                Dim m As New Bitmap(images(ImgIndx), btnCat.Width, btnCat.Height - 20)
                                btnCat.Image = m
                            End If
                        End If
                        btnCat.BackColor = Color.WhiteSmoke
                        ' Four buttons per row on an 87-pixel pitch; the sixth button (count 5)
                        ' lands at Left 87, Top 88.
                        btnCat.Left = (Pnl05.Controls.Count Mod 4) * (85 + 2)
                        btnCat.Top = (Pnl05.Controls.Count \ 4) * (85 + 2) + 1
                        Pnl05.Controls.Add(btnCat)
                    End If
                Next
            End If
            dt.Clear() : da.Dispose() : cn.Close()
            LblTime.Text = "" : LblTime.Refresh() : stop_time = Now
            LblTime.Text = stop_time.Subtract(start_time).ToString
            ' Handlers are attached after the layout loop; each new button gets exactly one, since
            ' the previous buttons were disposed.
            Dim ButtItmAdd As Button = Nothing
            For Each ctl As Control In Pnl05.Controls
                If TypeOf ctl Is Button Then
                    ButtItmAdd = DirectCast(ctl, Button)
                    AddHandler ButtItmAdd.Click, AddressOf ButtItmAdd_Click
                End If
            Next
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
   
    ''' <summary>
    ''' sender is late-bound, so Name is resolved at run time from the clicked item button.
    ''' </summary>
    Private Sub ButtItmAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Itm_No(Trim(sender.name.ToString))
    End Sub
    ''' <summary>
    ''' Does nothing when DGV1 has no current row; otherwise it fills that row from the item number
    ''' through FillDgvWithItemNoPOS, then recalculates charges for the same row index.
    ''' </summary>
    Function Itm_No(ByVal accno As String)
        If DGV1.CurrentRow Is Nothing Then
        Else
            Call FillDgvWithItemNoPOS(accno, DGV1, Nothing, "1001", "003")

            CurrCharge(DGV1.CurrentRow.Index)
        End If
    End Function

    Function ItmName_info(ByVal ItmName As String)
        Try
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Runs the same query and cleanup as ButtCatAdd_Click but builds PictureBoxes, loading each
    ''' image from the Photo path through ImageLocation instead of from the cache; no click handler
    ''' is attached here.
    ''' </summary>
    Private Sub PicItmAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            start_time = Now
            Dim cn As New OleDb.OleDbConnection
            Dim da As New OleDb.OleDbDataAdapter
            Dim dt As New DataTable
            cn = New OleDb.OleDbConnection(SqlProviderStr)
            da = New OleDb.OleDbDataAdapter("Select * From Itms Where GroupID = ? Order By DNum ASC", cn)
            da.SelectCommand.Parameters.AddWithValue("@GroupID", Trim(sender.name))
            dt = New DataTable("CustTbl")
            da.Fill(dt)
            For Each old As Control In Pnl05.Controls.Cast(Of Control)().ToArray()
                If TypeOf old Is PictureBox AndAlso CType(old, PictureBox).Image IsNot Nothing Then CType(old, PictureBox).Image.Dispose()
                old.Dispose()
            Next
            Pnl05.Controls.Clear()
            If dt.Rows.Count > 0 Then
                Dim pic As New PictureBox
                For i = 0 To dt.Rows.Count - 1
                    If Trim(dt.Rows(i)("ItmNo").ToString) <> "" Then
                        pic = New PictureBox
                        pic.Name = Trim(dt.Rows(i)("ItmNo").ToString)
                        pic.ForeColor = Color.Brown
                        pic.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
                        pic.Size = New Size(10, 10)
                        If LANG = 0 Then
                            pic.Text = Trim(dt.Rows(i)("ItmName1").ToString)
                        ElseIf LANG = 1 Then
                            pic.Text = Trim(dt.Rows(i)("ItmName2").ToString)
                        End If
                        pic.Font = New Font("Arial", 8, FontStyle.Bold)
                        pic.Height = 87
                        pic.Width = 87
                        If File.Exists(Trim(Trim(dt.Rows(i)("Photo").ToString))) Then
                            pic.ImageLocation = Trim(Trim(dt.Rows(i)("Photo").ToString))
                        End If
                        pic.BackColor = Color.WhiteSmoke
                        ' The pitch is 92 pixels with a 5-pixel offset, so the third box (count 2)
                        ' sits at Left 189, Top 5.
                        pic.Left = (Pnl05.Controls.Count Mod 4) * (87 + 5) + 5
                        pic.Top = (Pnl05.Controls.Count \ 4) * (87 + 5) + 5
                        Pnl05.Controls.Add(pic)
                    End If
                Next
            End If
            dt.Clear() : da.Dispose() : cn.Close()
            LblTime.Text = "" : LblTime.Refresh() : stop_time = Now
            LblTime.Text = stop_time.Subtract(start_time).ToString
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Builds one docked, scrolling panel per category button in Pnl06, each holding that
    ''' category's item buttons. One connection is reused for all the queries, and each photo is
    ''' decoded from disk rather than taken from the cache.
    ''' </summary>
    Private Sub ButtItmAdd_Click01()
        Try
            start_time = Now
            Dim cn As New OleDb.OleDbConnection
            Dim da As New OleDb.OleDbDataAdapter
            Dim dt As New DataTable
            cn = New OleDb.OleDbConnection(SqlProviderStr)
            Dim Pnl02 As New Panel
            Dim BtnArtList As New Button
            Dim BtnArt As New Button
            For Each ctl As Control In Pnl06.Controls
                If TypeOf ctl Is Button Then
                    BtnArtList = DirectCast(ctl, Button)
                    da = New OleDb.OleDbDataAdapter("Select * From Itms Where GroupID = ? Order By DNum ASC", cn)
                    da.SelectCommand.Parameters.AddWithValue("@GroupID", Trim(Trim(BtnArtList.Name)))
                    dt = New DataTable("CustTbl")
                    da.Fill(dt)
                    ' Categories with no items get no panel, but their adapter and table are still
                    ' cleaned up below.
                    If dt.Rows.Count > 0 Then
                        Pnl02 = New Panel
                        Pnl02.AutoScroll = True
                        Pnl02.Controls.Clear()
                        Pnl02.Name = Trim(BtnArtList.Name)
                        Pnl02.Dock = DockStyle.Fill
                        Pnl02.BorderStyle = BorderStyle.FixedSingle
                        Pnl02.Controls.Clear()
                        Pnl05.Controls.Add(Pnl02)

                        For i = 0 To dt.Rows.Count - 1
                            If Trim(dt.Rows(i)("ItmNo").ToString) <> "" Then
                                BtnArt = New Button
                                BtnArt.Name = Trim(dt.Rows(i)("ItmNo").ToString)
                                BtnArt.ForeColor = Color.Brown
                                BtnArt.ImageAlign = ContentAlignment.TopCenter
                                BtnArt.Margin = New System.Windows.Forms.Padding(1, 1, 1, 1)
                                BtnArt.Size = New Size(10, 10)
                                If LANG = 0 Then
                                    BtnArt.Text = Trim(dt.Rows(i)("ItmName1").ToString)
                                ElseIf LANG = 1 Then
                                    BtnArt.Text = Trim(dt.Rows(i)("ItmName2").ToString)
                                End If
                                BtnArt.TextAlign = ContentAlignment.BottomCenter
                                BtnArt.Font = New Font("Arial", 8, FontStyle.Bold)
                                BtnArt.Height = 85
                                BtnArt.Width = 85
                                If File.Exists(Trim(Trim(dt.Rows(i)("Photo").ToString))) Then
                                    ' The full-size decode serves only as the source for the 85 by
                                    ' 65 copy shown on the button.
                                    Dim m0 As New Bitmap(Trim(Trim(dt.Rows(i)("Photo").ToString)))
                                    Dim m As New Bitmap(m0, BtnArt.Width, BtnArt.Height - 20)
                                    BtnArt.Image = m
                                    m = Nothing
                                End If
                                BtnArt.BackColor = Color.WhiteSmoke
                                ' Positions count controls in the category's own panel, so every
                                ' panel starts its grid at 1,1 and wraps after four buttons.
                                BtnArt.Left = (Pnl02.Controls.Count Mod 4) * (85 + 2) + 1
                                BtnArt.Top = (Pnl02.Controls.Count \ 4) * (85 + 2) + 1
                                Pnl02.Controls.Add(BtnArt)
                            End If
                        Next
                        Pnl02 = Nothing
                    End If

                    dt.Clear()
                    da.Dispose()
                    Pnl02 = Nothing
                End If
            Next
            ' Closed once after all categories, since each Fill has already opened and closed the
            ' connection for its own query.
            cn.Close()
            LblTime.Text = "" : LblTime.Refresh() : stop_time = Now
            LblTime.Text = stop_time.Subtract(start_time).ToString
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
