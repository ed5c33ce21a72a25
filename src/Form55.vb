''' <summary>
''' Shows maintenance orders as cards on a five-column board and lets the user move an order between
''' stages. AddNewCard reads the branch's MntOrd rows for the current location and builds one
''' GroupBox card per row. It places each card in one of five panels according to LastEvntIndx 0–4.
''' Inside a card, the handlers find labels by Tag: "11" holds the document number, "22" the
''' customer and "44" the stage name. The "Levels" link stores the card's DocNo and GroupBox name in
''' WCardNo/WGrbName and opens popUpMenu. Choosing a menu item writes the new stage to the database,
''' moves the card and recounts the headers through FlpRename.
''' </summary>
Public Class Form55
    ''' <summary>
    ''' DocNo text of the card whose "Levels" link was clicked last. PopNew_Click refuses to act
    ''' while this is blank.
    ''' </summary>
    Dim WCardNo As String = ""
    ''' <summary>
    ''' Name of that card's GroupBox. PopNew_Click finds the card again by this name.
    ''' </summary>
    Dim WGrbName As String = ""
    Private Sub BtnRefresh_Click(sender As Object, e As EventArgs) Handles BtnRefresh.Click
        ' Every flag is 1, so all five panels are emptied before the reload; otherwise the old
        ' cards would stay beside the new ones. FlpRename runs afterwards so the header counts
        ' match the new cards.
        AddNewCard(1, 1, 1, 1, 1)
        FlpRename()
    End Sub
    ''' <summary>
    ''' A flag equal to 1 clears its panel, and any other value keeps the panel's cards. New cards
    ''' are then appended in DocNo order. Any exception is passed to ERROR_CODE and skips the
    ''' cleanup at the end.
    ''' </summary>
    Private Sub AddNewCard(ByVal ClearFlpNew As Byte, ByVal ClearFlpRec As Byte, ByVal ClearFlpWrk As Byte, ByVal ClearFlpEnd As Byte, ByVal ClearFlpBak As Byte)
        Try
            If ClearFlpNew = 1 Then
                ClearCards(FLPNew)
            End If
            If ClearFlpRec = 1 Then
                ClearCards(FLPREc)
            End If
            If ClearFlpWrk = 1 Then
                ClearCards(FLPWrk)
            End If
            If ClearFlpEnd = 1 Then
                ClearCards(FLPEnd)
            End If
            If ClearFlpBak = 1 Then
                ClearCards(FLPBak)
            End If
            Dim OleDbCon1 As New OleDb.OleDbConnection
            Dim OleDbDa1 As New OleDb.OleDbDataAdapter
            Dim Dt1 As New DataTable
            ' The connection is never opened here; OleDbDataAdapter.Fill opens a closed connection
            ' and closes it again itself.
            OleDbCon1 = New OleDb.OleDbConnection(SqlProviderStr)
            ' The table name is built from Brn_NO, so each branch reads its own MntOrd table.
            ' OleDb binds "?" by position, so the parameter name added below is only a label.
            OleDbDa1 = New OleDb.OleDbDataAdapter("SELECT dISTINCT dOCNO , LastEvntIndx , EmpRecDate , CustName, CustMobile, CustId, CarLwhano,CarVehicleNo,LastEvntNameAr FROM MntOrd" & Brn_NO & " WHERE CODE2 = ?  Order by DocNo ASC", OleDbCon1)
            ' The location key is LOC_TYPE joined to GetLocNo(LOC_TYPE), then trimmed.
            OleDbDa1.SelectCommand.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            Dim MGrb As GroupBox
            Dim Pic1 As PictureBox
            Dim Lnk1, Lnk2, Lnk3, Lnk4, Lnk5, Lnk6, Lnk7, Lnk8 As LinkLabel
            Dt1 = New DataTable("C5501T")
            OleDbDa1.Fill(Dt1)
            ' With no rows the progress bar is never shown and the cleared panels stay empty.
            If Dt1.Rows.Count > 0 Then
                Prg1.Minimum = 0
                Prg1.Value = 0
                Prg1.Visible = True
                ' Value rises once per row, skipped rows included, so it ends exactly at Maximum.
                ' For example, 12 rows end at 12.
                Prg1.Maximum = Dt1.Rows.Count
                For i1 As Integer = 0 To Dt1.Rows.Count - 1
                    ' A row with a blank stage index produces no card but still advances the
                    ' progress bar.
                    If Trim(Dt1.Rows(i1)("LastEvntIndx").ToString) <> "" Then
                        MGrb = New GroupBox
                        ' Every card takes 85% of FLPNew's width, whatever panel it lands in. The
                        ' child widths below are fractions of this width.
                        MGrb.Width = FLPNew.Width * 0.85
                        MGrb.Height = 225
                        MGrb.RightToLeft = Windows.Forms.RightToLeft.Yes
                        ' The name joins the stage index and the row position. For example, stage
                        ' 2 at row 7 gives "GRB27". The name is not changed when the card moves
                        ' later.
                        MGrb.Name = "GRB" & Val(Dt1.Rows(i1)("LastEvntIndx")) & i1
                        MGrb.BackColor = Color.FromArgb(244, 244, 244)
                        Pic1 = New PictureBox
                        Pic1.Left = 1
                        Pic1.Top = 7
                        Pic1.Height = 50
                        Pic1.Width = MGrb.Width * 0.4
                        Pic1.BorderStyle = Windows.Forms.BorderStyle.None
                        ' Each card loads its own Image from the file. ClearCards disposes it when
                        ' the card is removed.
                        Pic1.Image = Image.FromFile(IO.Path.Combine(Img_PATH, "ToyotaIcon.ICO"))
                        Pic1.SizeMode = PictureBoxSizeMode.StretchImage
                        MGrb.Controls.Add(Pic1)
                        Lnk1 = New LinkLabel
                        Lnk1.Width = MGrb.Width * 0.57
                        ' Right-aligned: Left equals the card width minus the link width minus 1.
                        Lnk1.Left = MGrb.Width - Lnk1.Width - 1
                        Lnk1.Top = 8
                        Lnk1.Height = 50
                        Lnk1.BorderStyle = Windows.Forms.BorderStyle.None
                        Lnk1.ForeColor = Color.Blue
                        Lnk1.Text = "Empty"
                        Lnk1.Font = New Font("Arial", 12, FontStyle.Bold)
                        Lnk1.TextAlign = ContentAlignment.MiddleCenter
                        ' The link keeps "Empty" when DocNo is blank. Tag "11" is what both click
                        ' handlers search for to read the card number.
                        If Trim(Dt1.Rows(i1)("DocNo").ToString) <> "" Then
                            Lnk1.Text = Trim(Dt1.Rows(i1)("DocNo").ToString)
                        End If
                        Lnk1.Tag = "11"
                        MGrb.Controls.Add(Lnk1)
                        Lnk2 = New LinkLabel
                        Lnk2.Width = MGrb.Width * 0.95
                        Lnk2.Left = 1
                        Lnk2.Top = 57
                        Lnk2.Height = 38
                        Lnk2.ImageList = ImageList2
                        Lnk2.ImageIndex = 0
                        Lnk2.ImageAlign = ContentAlignment.MiddleLeft
                        Lnk2.BorderStyle = Windows.Forms.BorderStyle.None
                        Lnk2.ForeColor = Color.Blue
                        Lnk2.Font = New Font("Arial", 9, FontStyle.Bold)
                        Lnk2.TextAlign = ContentAlignment.MiddleCenter
                        ' The text is the name, then the mobile number on a new line. BtnExe_Click
                        ' copies this whole text as the customer name. Name becomes CustId only
                        ' when one is present.
                        If Trim(Dt1.Rows(i1)("CustName").ToString) <> "" Then
                            Lnk2.Text = Trim(Dt1.Rows(i1)("CustName").ToString)
                        End If
                        If Trim(Dt1.Rows(i1)("CustMobile").ToString) <> "" Then
                            Lnk2.Text &= vbNewLine & Trim(Dt1.Rows(i1)("CustMobile").ToString)
                        End If
                        If Trim(Dt1.Rows(i1)("CustId").ToString) <> "" Then
                            Lnk2.Name = Trim(Dt1.Rows(i1)("CustId").ToString)
                        End If
                        Lnk2.Tag = "22"
                        MGrb.Controls.Add(Lnk2)

                        Lnk3 = New LinkLabel
                        Lnk3.Width = MGrb.Width * 0.95
                        Lnk3.Left = 1
                        ' The rows are stacked by adding the previous link's Height to its Top:
                        ' 57+38=95, then 115, 135 and 155.
                        Lnk3.Top = Lnk2.Top + Lnk2.Height
                        Lnk3.Height = 20
                        Lnk3.ImageList = ImageList2
                        Lnk3.ImageIndex = 1
                        Lnk3.ImageAlign = ContentAlignment.MiddleLeft
                        Lnk3.Font = New Font("Arial", 9, FontStyle.Bold)
                        Lnk3.TextAlign = ContentAlignment.MiddleCenter
                        If Trim(Dt1.Rows(i1)("CarLwhano").ToString) <> "" Then
                            Lnk3.Text = Trim(Dt1.Rows(i1)("CarLwhano").ToString)
                        End If
                        Lnk3.BorderStyle = Windows.Forms.BorderStyle.None
                        Lnk3.ForeColor = Color.Blue
                        MGrb.Controls.Add(Lnk3)

                        Lnk4 = New LinkLabel
                        Lnk4.Width = MGrb.Width * 0.95
                        Lnk4.Left = 1
                        Lnk4.Top = Lnk3.Top + Lnk3.Height
                        Lnk4.Height = 20
                        Lnk4.ImageList = ImageList2
                        Lnk4.ImageIndex = 1
                        Lnk4.ImageAlign = ContentAlignment.MiddleLeft
                        Lnk4.Font = New Font("Arial", 9, FontStyle.Bold)
                        Lnk4.TextAlign = ContentAlignment.MiddleCenter
                        If Trim(Dt1.Rows(i1)("CarVehicleNo").ToString) <> "" Then
                            Lnk4.Text = Trim(Dt1.Rows(i1)("CarVehicleNo").ToString)
                        End If
                        Lnk4.BorderStyle = Windows.Forms.BorderStyle.None
                        Lnk4.ForeColor = Color.Blue
                        MGrb.Controls.Add(Lnk4)

                        Lnk5 = New LinkLabel
                        Lnk5.Width = MGrb.Width * 0.95
                        Lnk5.Left = 1
                        Lnk5.Top = Lnk4.Top + Lnk4.Height
                        Lnk5.Height = 20
                        Lnk5.ImageList = ImageList2
                        Lnk5.ImageIndex = 2
                        Lnk5.ImageAlign = ContentAlignment.MiddleLeft
                        Lnk5.TextAlign = ContentAlignment.MiddleCenter
                        ' No Font is set on this link, so it uses the card's own font; ClearCards
                        ' relies on that to skip it.
                        If Trim(Dt1.Rows(i1)("EmpRecDate").ToString) <> "" Then
                            Lnk5.Text = Trim(Dt1.Rows(i1)("EmpRecDate").ToString)
                        End If
                        Lnk5.BorderStyle = Windows.Forms.BorderStyle.None
                        Lnk5.ForeColor = Color.Blue
                        MGrb.Controls.Add(Lnk5)

                        Lnk6 = New LinkLabel
                        Lnk6.Width = MGrb.Width * 0.95
                        Lnk6.Left = 1
                        Lnk6.Top = Lnk5.Top + Lnk5.Height
                        Lnk6.Height = 20
                        Lnk6.ImageList = ImageList2
                        Lnk6.ImageIndex = 3
                        Lnk6.ImageAlign = ContentAlignment.MiddleLeft
                        Lnk6.Font = New Font("Arial", 9, FontStyle.Bold)
                        Lnk6.TextAlign = ContentAlignment.MiddleCenter
                        If Trim(Dt1.Rows(i1)("LastEvntNameAr").ToString) <> "" Then
                            Lnk6.Text = Trim(Dt1.Rows(i1)("LastEvntNameAr").ToString)
                        End If
                        Lnk6.BorderStyle = Windows.Forms.BorderStyle.None
                        Lnk6.ForeColor = Color.Blue
                        ' Tag "44" marks the stage-name label that PopNew_Click rewrites after a
                        ' move.
                        Lnk6.Tag = "44"
                        MGrb.Controls.Add(Lnk6)


                        Lnk7 = New LinkLabel
                        Lnk7.Width = MGrb.Width * 0.47
                        Lnk7.Left = 3
                        ' Pinned to the card's bottom edge: 225−24=201.
                        Lnk7.Top = MGrb.Height - 24
                        Lnk7.Height = 20
                        Lnk7.ImageList = ImageList2
                        Lnk7.ImageIndex = 4
                        Lnk7.ImageAlign = ContentAlignment.MiddleLeft
                        Lnk7.Font = New Font("Arial", 9, FontStyle.Bold)
                        Lnk7.TextAlign = ContentAlignment.MiddleRight
                        Lnk7.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                        Lnk7.ForeColor = Color.Blue
                        If LANG = 0 Then
                            Lnk7.Text = "اجـراء"
                        Else
                            Lnk7.Text = "action"
                        End If
                        MGrb.Controls.Add(Lnk7)
                        ' The card is built at runtime, so the handler is attached here. The
                        ' handler gets this link as sender and uses its Parent to reach the card's
                        ' other labels.
                        AddHandler Lnk7.Click, AddressOf Me.BtnExe_Click

                        Lnk8 = New LinkLabel
                        Lnk8.Width = MGrb.Width * 0.47
                        Lnk8.Left = MGrb.Width - Lnk8.Width - 3
                        Lnk8.Top = MGrb.Height - 24
                        Lnk8.Height = 20
                        Lnk8.ImageList = ImageList2
                        Lnk8.ImageIndex = 5
                        Lnk8.ImageAlign = ContentAlignment.MiddleLeft
                        Lnk8.Font = New Font("Arial", 9, FontStyle.Bold)
                        Lnk8.TextAlign = ContentAlignment.MiddleRight
                        Lnk8.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
                        Lnk8.ForeColor = Color.Blue
                        If LANG = 0 Then
                            Lnk8.Text = "المراحل"
                        Else
                            Lnk8.Text = "Levels"
                        End If
                        ' The "Levels" link goes to Button1_MouseDown, which records the card and
                        ' shows the stage menu.
                        AddHandler Lnk8.Click, AddressOf Me.Button1_MouseDown

                        MGrb.Controls.Add(Lnk8)

                        ' A stage outside 0–4 matches no Case. Such a card is built but never
                        ' shown or counted.
                        Select Case Val(Dt1.Rows(i1)("LastEvntIndx")) ' Card OLD Status
                            Case 0
                                FLPNew.Controls.Add(MGrb)
                            Case 1
                                FLPREc.Controls.Add(MGrb)
                            Case 2
                                FLPWrk.Controls.Add(MGrb)
                            Case 3
                                FLPEnd.Controls.Add(MGrb)
                            Case 4
                                FLPBak.Controls.Add(MGrb)
                        End Select


                    End If
                    Prg1.Value += 1
                Next
            End If
            ' This cleanup runs only when no exception occurred.
            Dt1.Clear()
            OleDbDa1.Dispose()
            OleDbCon1.Close()
            Prg1.Visible = False
        Catch EX As Exception
            Dim ST As New System.Diagnostics.StackTrace(EX, True)
            ' The last argument keeps the stack-trace text after its final letter "e". When the
            ' trace ends with "line N", this yields N.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ST.ToString, Len(ST.ToString) - ST.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' The child controls are copied first, so the panel's collection is not changed while it is
    ''' being enumerated. Fonts and images are collected before the card is disposed. Shared fonts
    ''' are listed once, and a font equal to the card's own is skipped. Images are disposed
    ''' separately after the PictureBox goes.
    ''' </summary>
    Private Sub ClearCards(ByVal Flp As Control)
        Dim Cards As New System.Collections.Generic.List(Of Control)
        For Each Card As Control In Flp.Controls
            Cards.Add(Card)
        Next
        Flp.Controls.Clear()
        For Each Card As Control In Cards
            Dim Fonts As New System.Collections.Generic.List(Of Font)
            Dim Imgs As New System.Collections.Generic.List(Of Image)
            For Each Ctr As Control In Card.Controls
                If TypeOf Ctr Is PictureBox AndAlso DirectCast(Ctr, PictureBox).Image IsNot Nothing Then
                    Imgs.Add(DirectCast(Ctr, PictureBox).Image)
                ElseIf Ctr.Font IsNot Card.Font AndAlso Not Fonts.Contains(Ctr.Font) Then
                    Fonts.Add(Ctr.Font)
                End If
            Next
            Card.Dispose()
            For Each F As Font In Fonts
                F.Dispose()
            Next
            For Each Img As Image In Imgs
                Img.Dispose()
            Next
        Next
    End Sub
    ''' <summary>
    ''' Both fields are cleared first, so a previous card's values never carry over. The menu
    ''' appears only for the left button, but the card is recorded for any button. The menu item
    ''' handler reads the fields afterwards.
    ''' </summary>
    Private Sub Button1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        WCardNo = ""
        WGrbName = ""
        If e.Button = Windows.Forms.MouseButtons.Left Then
            popUpMenu.Show(MousePosition)
        End If
        ' The parent is the card GroupBox; its Name is what PopNew_Click later passes to
        ' Controls.Find.
        WGrbName = Trim(sender.parent.name.ToString())
        For Each Ctr As Control In sender.parent.controls
            If Not Ctr Is Nothing Then
                If Ctr.Tag = "11" Then
                    WCardNo = Trim(Ctr.Text)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets MaintRepcase to 55, minimizes this board and opens a new Form49 inside MDIParent1 with
    ''' the maintenance-card box checked. The card number comes from the "11" label and the customer
    ''' from the "22" label. Trim removes only outer spaces, so the mobile line stays in the name.
    ''' </summary>
    Private Sub BtnExe_Click(sender As Object, e As EventArgs)
        Try
            MaintRepcase = 55
            Me.WindowState = FormWindowState.Minimized
            Dim PGN3 As New Form49
            PGN3.MdiParent = MDIParent1
            PGN3.WindowState = Windows.Forms.FormWindowState.Normal
            PGN3.ChkMaintcard.Checked = True
            For Each Ctr As Control In sender.parent.Controls
                If Not Ctr Is Nothing Then
                    If Ctr.Tag = "11" Then
                        PGN3.TxtCardNo.Text = Trim(Ctr.Text)
                    ElseIf Ctr.Tag = "22" Then
                        PGN3.Txt03CustName.Text = Trim(Ctr.Text)
                    End If
                End If
            Next
            PGN3.Show()
        Catch EX As Exception
            Dim ST As New System.Diagnostics.StackTrace(EX, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ST.ToString, Len(ST.ToString) - ST.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form55_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets slot 55 of the shared windno array to 1 when this form loads.
        windno(55) = 1
        ' LANG 0 gives the Arabic captions and 1 the English ones; any other value leaves the
        ' designer texts.
        If LANG = 0 Then
            PopNew.Text = "جديد"
            PopRec.Text = "استقبال"
            PopWrk.Text = "تنفيذ"
            PopEnd.Text = "انهاء"
            PopBak.Text = "عوده"
        ElseIf LANG = 1 Then
            PopNew.Text = "New"
            PopRec.Text = "Recepion"
            PopWrk.Text = "Processing"
            PopEnd.Text = "Finish"
            PopBak.Text = "Back"
        End If
        ' No cards are loaded here; the board fills only through Refresh. The counts shown now
        ' reflect whatever the panels already contain.
        FlpRename()
        WCardNo = ""
        WGrbName = ""
    End Sub
    ''' <summary>
    ''' Each count is read from the panel's Controls.Count, so this must be re-run after any card is
    ''' added or moved.
    ''' </summary>
    Private Sub FlpRename()
        If LANG = 0 Then
            LblNew.Text = "جديد ( " & FLPNew.Controls.Count & " )"
            LblRec.Text = "استلام ( " & FLPREc.Controls.Count & " )"
            LblWrk.Text = "تنفيذ ( " & FLPWrk.Controls.Count & " )"
            LblEnd.Text = "انهاء ( " & FLPEnd.Controls.Count & " )"
            LblBak.Text = "عوده ( " & FLPBak.Controls.Count & " )"
        ElseIf LANG = 1 Then
            LblNew.Text = "New ( " & FLPNew.Controls.Count & " )"
            LblRec.Text = "Recepion ( " & FLPREc.Controls.Count & " )"
            LblWrk.Text = "Processing ( " & FLPWrk.Controls.Count & " )"
            LblEnd.Text = "Finish ( " & FLPEnd.Controls.Count & " )"
            LblBak.Text = "Back ( " & FLPBak.Controls.Count & " )"
        End If
    End Sub

    Private Sub Form49_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Closing this board calls HomePageShow; any failure goes to ERROR_CODE.
            HomePageShow()
        Catch Ex As Exception
            Dim ST As New System.Diagnostics.StackTrace(Ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ST.ToString, Len(ST.ToString) - ST.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all five menu items. The item's Tag becomes the stored stage index, its
    ''' Text the stored stage name and its Name picks the target panel. Each Tag must equal the
    ''' index AddNewCard maps to that panel, or the card lands elsewhere after the next Refresh.
    ''' </summary>
    Private Sub PopNew_Click(sender As Object, e As EventArgs) Handles PopNew.Click, PopRec.Click, PopWrk.Click, PopEnd.Click, PopBak.Click
        Try
            Dim pv As Integer = MsgBox("هل تريد بالتاكيد نقل الطلب الحالي الي مرحله اخري " & vbNewLine & "Do you really want to transfer the current request to another stage?", MsgBoxStyle.YesNo, "Warning Message")
            If pv = vbNo Then
                MsgBox(" تم الغاء العملية م قبل المستخدم " & vbNewLine & "The operation has been canceled by the user", MsgBoxStyle.OkOnly, "Warning Message")
                Exit Sub
            End If
            ' Both fields come from Button1_MouseDown; blank values mean no card was recorded.
            If Trim(WCardNo) = "" Or Trim(WGrbName) = "" Then
                MsgBox(" لم يستدل البرنامج علي واحد او اكثر من بيانات الكارت اللازمة للاجراء .. برجاء مراجعة مرود النظام " & vbNewLine & "The program did Not infer one Or more Of the card data necessary For the procedure .. Please see the system administrator.", MsgBoxStyle.OkOnly, "Warning Message")
                Exit Sub
            End If

            ' The search covers the whole form recursively and takes the first match. If nothing
            ' matches, the indexing throws and control goes to Catch.
            Dim HMGRB As GroupBox = Me.Controls.Find(Trim(WGrbName), True)(0)

            Using OleDbCon2 As New OleDb.OleDbConnection(SqlProviderStr)
                ' Val turns the Tag into a number, and a non-numeric Tag becomes 0. The parameters
                ' below must be added in the same order as the "?" marks: stage name, location,
                ' DocNo.
                Using OleDbCmd1 As New OleDb.OleDbCommand("Update MntOrd" & Brn_NO & " Set LastEvntIndx = " & Val(sender.Tag) & " , LastEvntNameAr = ?  WHERE CODE2 = ? AND  DocNo= ? ", OleDbCon2)
                    OleDbCmd1.Parameters.AddWithValue("@LastEvntNameAr", Trim(sender.Text))
                    OleDbCmd1.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
                    ' DocNo is sent as Decimal. For a card showing "Empty", CDec throws before the
                    ' update, and the card does not move.
                    OleDbCmd1.Parameters.AddWithValue("@DocNo", CDec(Trim(WCardNo)))
                    OleDbCon2.Open()
                    ' The database is updated before the board, so a failed update leaves the card
                    ' where it was.
                    OleDbCmd1.ExecuteNonQuery()
                End Using
            End Using

            ' Adding a control to another panel's Controls removes it from its old parent, so this
            ' moves the card to the end of the target panel.
            Select Case Trim(sender.Name.ToString).ToUpper
                Case "PopNew".ToUpper
                    FLPNew.Controls.Add(HMGRB)
                Case "PopRec".ToUpper
                    FLPREc.Controls.Add(HMGRB)
                Case "PopWrk".ToUpper
                    FLPWrk.Controls.Add(HMGRB)
                Case "PopEnd".ToUpper
                    FLPEnd.Controls.Add(HMGRB)
                Case "PopBak".ToUpper
                    FLPBak.Controls.Add(HMGRB)
            End Select

            ' The stage label takes the menu item's text, which is also the value just saved as
            ' LastEvntNameAr.
            For Each Ctr As Control In HMGRB.Controls
                If Not Ctr Is Nothing Then
                    If Ctr.Tag = "44" Then
                        Ctr.Text = Trim(sender.Text)
                    End If
                End If
            Next

            ' Recounts the headers because the card has left one panel and joined another.
            FlpRename()
        Catch Ex As Exception
            Dim ST As New System.Diagnostics.StackTrace(Ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ST.ToString, Len(ST.ToString) - ST.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
