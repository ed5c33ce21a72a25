' Runs the point-of-sale screen's mode buttons and its saving, deleting, loading and printing of a
' sale. BTN_STAT holds the mode (1 new, 2 edit, 3 review). Each mode button first asks
' ChangeCase10 whether unsaved entries may be dropped, then locks or unlocks the boxes and shows
' either TXTNO with a fresh serial or CombNo filled by FIL_BRNNO_LIST. Printing in new or edit
' mode saves first through SAVEE, which ends in review mode, and picking a number in CombNo loads
' that sale through IMPORTDATA. Every query is limited to cash sales ('003'), this screen's type
' in Me.Tag and the location built from LOC_TYPE and GetLocNo.
Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The modes of the point of sale, as the cash sale (Form60) has them: a sale is a cash sale
    ''' (003) of this screen's type (Me.Tag), its lines in SalInv and its journal in Vou.
    ''' </summary>
    Private Function ChangeCase10()
        ' Defaults to True: the switch goes ahead unless DocSavChng is on, SmethngChnged10 is set,
        ' and the user answers No.
        ChangeCase10 = True
        If Not DocSavChng Then Exit Function
        If Not SmethngChnged10 Then Exit Function
        ' On No, the button of the mode that stays is checked again so the radio group matches it.
        ' BTN_STAT itself is left unchanged.
        If MsgBox(MSGS10(24) & vbNewLine & MSGS10(25), MsgBoxStyle.YesNo, MSGS10(0)) = vbNo Then
            ChangeCase10 = False
            If BTN_STAT = 1 Then
                BtnNew.Checked = True
            ElseIf BTN_STAT = 2 Then
                BtnEdit.Checked = True
            ElseIf BTN_STAT = 3 Then
                BtnReview.Checked = True
            End If
        End If
    End Function

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            ' A False answer leaves the screen in its current mode with its entries intact.
            If ChangeCase10() = False Then Exit Sub
            BTN_STAT = 1 '1 means new addition
            UNLOCK_OBJECTS()
            ' TXTNO is hidden only when coming from edit or review mode. Either way its text is
            ' replaced by the new serial below.
            If TXTNO.Visible = False Then
                TXTNO.Text = ""
                TXTNO.Visible = True
            End If
            If CombNo.Visible = True Then
                CombNo.Text = ""
                CombNo.Visible = False
                BDN.Visible = False
                BUP.Visible = False
            End If
            CLEAR_ALL()
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            ' The serial is asked for with the same table, types and location that FIL_BRNNO_LIST
            ' lists and SAVEE checks for duplicates, so the proposed number matches those checks.
            TXTNO.Text = SERIAL_VOU("SalInv" & Brn_NO & " ", "003", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            TXTNO.Select()
            ' Cleared last because CLEAR_ALL and the new number fire TextChanged while BTN_STAT is
            ' already 1, which would otherwise mark the fresh sale as changed.
            SmethngChnged10 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Try
            ' An edit starts from a stored sale, so the new-number box gives way to the number
            ' list.
            If ChangeCase10() = False Then Exit Sub
            BTN_STAT = 2 ' 2 means Editing
            UNLOCK_OBJECTS()
            ' The sale to edit is then picked from CombNo, and CombNo_SelectedIndexChanged loads
            ' it because the mode is not 1.
            ShowNumberList()
            ' Deleting is offered only in review mode; new and edit modes switch it off.
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            ' Cleared after ShowNumberList for the same reason as in new mode: clearing the boxes
            ' fires TextChanged while BTN_STAT is 2.
            SmethngChnged10 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnREVIEW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReview.Click
        Try
            If ChangeCase10() = False Then Exit Sub
            ' 3 means review: the sale shown can be printed or deleted but not changed.
            BTN_STAT = 3
            LOCK_OBJECTS()
            ' LOCK_OBJECTS disables CombNo along with the grid, so it is enabled again here
            ' because review still has to pick a number.
            If CombNo.Enabled = False Then CombNo.Enabled = True
            ShowNumberList()
            If BtnDelete.Enabled = False Then BtnDelete.Enabled = True
            SmethngChnged10 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Edit and review choose a stored sale by its number (CombNo) in place of the new number.
    ''' </summary>
    Private Sub ShowNumberList()
        ' TXTNO is emptied as it is hidden, so the number of a new sale does not linger.
        If TXTNO.Visible = True Then
            TXTNO.Visible = False : TXTNO.Text = ""
        End If
        If CombNo.Visible = False Then
            CombNo.Visible = True
            BUP.Visible = True
            BDN.Visible = True
            CombNo.Text = ""
        End If
        ' The boxes are cleared and the list refilled on every call, even when the number boxes
        ' were already swapped.
        CLEAR_ALL()
        FIL_BRNNO_LIST()
        CombNo.Select()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            ' Nothing is deleted without a chosen number.
            If CombNo.Text.Trim = "" Then Exit Sub
            ' On No, MSGS10(12) is shown and nothing is removed. Either way the screen ends in
            ' review mode with a refreshed list.
            If MsgBox(MSGS10(5), MsgBoxStyle.YesNo, MSGS10(7)) = vbNo Then
                MsgBox(MSGS10(12), MsgBoxStyle.Information, MSGS10(0))
            Else
                ' Removes the sale under the same table, type, number and location keys that SAVEE
                ' writes it under.
                DELETE_INV("SalInv" & Brn_NO, "003", Trim(Me.Tag), Val(CombNo.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), 1)
                If CombNo.Visible Then CombNo.Text = ""
            End If
            ' Calling the review handler directly reruns its whole setup, so CombNo is refilled
            ' without the deleted number. Checking the button afterwards keeps the radio group in
            ' step.
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The point of sale has no save button: a sale being entered or edited is saved when its
    ''' receipt is printed (with the save right, V10Sav) and comes back in review mode; the sale
    ''' shown is then previewed for printing.
    ''' </summary>
    Private Sub Btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprint.Click
        Try
            ' In new or edit mode the sale is saved before anything is printed. Without the save
            ' right V10Sav, nothing happens at all.
            If BTN_STAT = 1 Or BTN_STAT = 2 Then
                If V10Sav = False Then Exit Sub
                ' The number is read before SAVEE runs, because SAVEE switches to review mode,
                ' which hides TXTNO and refills CombNo.
                Dim DocNo As String = If(BTN_STAT = 1, Trim(TXTNO.Text), Trim(CombNo.Text))
                SAVEE(0)
                ' SAVEE reaches review mode (3) only after a complete save. A failed check or an
                ' error leaves BTN_STAT at 1 or 2, and nothing is printed.
                If BTN_STAT <> 3 Then Exit Sub
                ' Re-selecting the saved number in the refreshed list fires
                ' CombNo_SelectedIndexChanged, which reloads the sale so the preview shows what
                ' was stored. FindStringExact gives -1 when the number is absent, which clears the
                ' selection.
                CombNo.SelectedIndex = CombNo.FindStringExact(DocNo)
            End If
            ' With no number in either box there is nothing to print.
            If Trim(CombNo.Text) = "" And Trim(TXTNO.Text) = "" Then Exit Sub
            Dim PrvDlg As New PrintPreviewDialog
            ' The preview drives pdocCoreSample, whose PrintPage handler below draws the sale.
            PrvDlg.Document = pdocCoreSample
            PrvDlg.ShowDialog()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub UNLOCK_OBJECTS()
        ' Reverses LOCK_OBJECTS for the number box, the list and the grid, leaving TxtInvCost's
        ' read-only state as it is.
        If TXTNO.ReadOnly = True Then TXTNO.ReadOnly = False
        If CombNo.Enabled = False Then CombNo.Enabled = True
        If DGV1.Enabled = False Then DGV1.Enabled = True
    End Sub

    Private Sub CLEAR_ALL()
        Try
            ' The grid is prepared again from the design table DesSalPOS before the header boxes
            ' are reset.
            GDataGV_PREPARE("DesSalPOS", "DesSalPOS", Me, DGV1, "تجهيز شبكة نقاط البيع", "102")
            TxtAmntTot.Text = ""
            TxtDiscVar.Text = ""
            TxtCust2Mobile.Text = ""
            ' Dates and time are reset to now, and the entering user to the signed-in user
            ' (USERNO, USERNAME). SAVEE stores these values with the sale.
            MskFDATE.Text = Date.Now
            MskUTimeA.Text = TimeOfDay
            MskUDateA.Text = Date.Now
            TxtEstUserNo.Text = USERNO
            TxtEstUserName.Text = USERNAME
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub FIL_BRNNO_LIST()
        Try
            ' Unbinding first empties the list, so a failed query leaves it empty rather than
            ' showing the previous numbers.
            CombNo.DataSource = Nothing
            ' DISTINCT is needed because SalInv has one row per sale line, each carrying the sale
            ' number. OleDb matches the ? markers by position, so the two parameters must be added
            ' in this order.
            Dim COM As New OleDbDataAdapter("SELECT distinct  Onumber  FROM SalInv" & Brn_NO & " WHERE CODE2 = ? AND OriFTYPE = '003' AND  FTYPE = ?  order by Onumber", New OleDbConnection(SqlProviderStr))
            COM.SelectCommand.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            COM.SelectCommand.Parameters.AddWithValue("@FTYPE", Trim(Me.Tag))
            Dim DT As New DataTable("CustTbl")
            COM.Fill(DT)
            CombNo.ValueMember = "Onumber"
            CombNo.DisplayMember = "Onumber"
            CombNo.DataSource = DT
            COM.Dispose()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Saves the sale shown as the cash sale (Form60) saves: its lines into SalInv (SAVE_Itm01,
    ''' the quantities going out of the location's stock) and its journal into Vou (the customer
    ''' against the sales account for the net amount, then one row per VAT account of the lines),
    ''' each with its account movements. In edit mode the stored sale is removed first (DELETE_INV).
    ''' The screen then goes back to review mode.
    ''' </summary>
    Private Sub SAVEE(ByVal TCase As Integer)
        Try
            ' Only new and edit modes save; review and idle return at once.
            If BTN_STAT <> 1 And BTN_STAT <> 2 Then Exit Sub
            ' Costs and totals are worked out again from the grid first, so the stored totals
            ' match the lines.
            CalcCostsBeforeSave(DGV1, TxtInvCost)
            TOT_DBCR()
            ' Val reads only a leading number, so an empty or non-numeric box gives 0, which the
            ' check below rejects.
            Dim DocNo As Integer = Val(If(BTN_STAT = 1, TXTNO.Text, CombNo.Text))
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            ' A positive number, a valid date, a customer and a sales account are all required. If
            ' any one is missing, MSGS10(10) is shown and nothing is written.
            If DocNo <= 0 Or Not IsDate(MskFDATE.Text) Or Trim(TxtCustNo.Text) = "" Or Trim(LblSalesAccNo.Text) = "" Then
                MsgBox(MSGS10(10), MsgBoxStyle.Critical, MSGS10(0))
                Exit Sub
            End If
            If BTN_STAT = 1 Then
                ' A new number that is already used is refused, and TXTNO gets a fresh serial for
                ' the next try.
                If vou_DUPLICATE_NO(" SalInv" & Brn_NO & " ", "003", Trim(Me.Tag), DocNo, TLoc) Then
                    MsgBox(MSGS10(10), MsgBoxStyle.Critical, MSGS10(0))
                    TXTNO.Text = SERIAL_VOU("SalInv" & Brn_NO & " ", "003", Trim(Me.Tag), TLoc)
                    Exit Sub
                End If
            Else
                ' In edit mode the stored sale is removed and then written again in full under the
                ' same number.
                DELETE_INV("SalInv" & Brn_NO, "003", Trim(Me.Tag), DocNo, TLoc, 1)
            End If
            ' One GRegNo is taken for the whole save and passed to the lines and to every journal
            ' row.
            Dim GRegNo As Integer = Val(SERIAL_GRegNo())
            Dim FDate As Date = DateValue(MskFDATE.Text)
            ' An unreadable entry date or time falls back to today or to now.
            Dim EstDate As Date = If(IsDate(MskUDateA.Text), DateValue(MskUDateA.Text), Now.Date)
            Dim EstTime As Date = If(IsDate(MskUTimeA.Text), CDate(MskUTimeA.Text), Now)
            SAVE_Itm01(DGV1, "003", Trim(Me.Tag), "", "SalInv" & Brn_NO, DocNo, TLoc, FDate, Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text),
                       "", "", 0, "", "", "", "", 0, EstDate, EstTime, Now.Date, Now, GRegNo, USERNO, USERNAME, Val(LOC_TYPE), 1, Trim(Me.Text),
                       "", "", Trim(TxtCustNo.Text), Trim(CmbCustName.Text), Trim(LblSalesAccNo.Text), Trim(CmbSalesAcc.Text), "", "", DTPFTime.Value)
            ' Journal row "1" is the one IMPORTDATA reads back for the discount and the customer's
            ' second mobile number (VouArrangeNo '1').
            InvVou(DocNo, TLoc, FDate, EstDate, EstTime, GRegNo, "1", Trim(TxtCustNo.Text), Trim(CmbCustName.Text), Trim(LblSalesAccNo.Text), Trim(CmbSalesAcc.Text), INV_NUM(TxtAmntTot.Text))
            Dim Vat As DataTable = INV_VAT_ACCS(DGV1)
            ' VAT rows are numbered from 2: for example, two VAT accounts give rows "2" and "3",
            ' each debiting the customer and crediting that account with its Amount. An empty Vat
            ' table adds no rows.
            For I As Integer = 0 To Vat.Rows.Count - 1
                InvVou(DocNo, TLoc, FDate, EstDate, EstTime, GRegNo, CStr(I + 2), Trim(TxtCustNo.Text), Trim(CmbCustName.Text), Vat.Rows(I).Item("AccNo"), Vat.Rows(I).Item("AccName"), Vat.Rows(I).Item("Amount"))
            Next
            ' The flag is cleared before the switch to review, so ChangeCase10 there lets it
            ' through without asking.
            SmethngChnged10 = False
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' One Vou row of the sale (SAVE_VOU) with the screen's header and totals, and the movements
    ''' of its debit and credit accounts (ADD_MOVMENT).
    ''' </summary>
    Private Sub InvVou(ByVal DocNo As Integer, ByVal TLoc As String, ByVal FDate As Date, ByVal EstDate As Date, ByVal EstTime As Date, ByVal GRegNo As Integer, ByVal ArrNo As String,
                       ByVal DbAcc As String, ByVal DbName As String, ByVal CrAcc As String, ByVal CrName As String, ByVal Amnt As Double)
        ' Every row carries the same header, discount and totals taken from the screen; only
        ' ArrNo, the two accounts and Amnt differ between rows. No discount type chosen (index -1)
        ' is stored as 0.
        SAVE_VOU("Vou" & Brn_NO, "003", Trim(Me.Tag), DocNo, TLoc, FDate, DbAcc, CrAcc, DbName, CrName,
                 Amnt, Val(TxtEstUserNo.Text), Trim(TxtEstUserName.Text), "", "", "", "", "", 0, 0, "", FDate, "",
                 "", "", 0, EstDate, EstTime, Trim(TxtEstUserNo.Text), Trim(TxtEstUserName.Text), Now.Date, Now,
                 GRegNo, "", 0, "", "", "", Trim(Me.Text), "", "", ArrNo,
                 If(CmbDiscType.SelectedIndex < 0, 0, CmbDiscType.SelectedIndex), INV_NUM(TxtDiscVar.Text), INV_NUM(TxtDiscNet.Text), INV_NUM(TxtDiscTot.Text), INV_NUM(TxtItmTotDisc.Text), INV_NUM(TxtItmQnt.Text), INV_NUM(TxtInvCost.Text),
                 INV_NUM(LblAmontBDisc.Text), INV_NUM(TxtAmntTot.Text), INV_NUM(LblVatAmnt.Text), INV_NUM(LblTotAmntAfVat.Text), INV_NUM(LblAmWithoutDisc.Text), "", "",
                 "", "", Trim(TxtCust2Mobile.Text), "", "", "", "", "", "", "", DTPFTime.Value)
        ' Each non-blank account gets a movement in the branch's Cod table: the debit account gets
        ' Amnt on the debit side, the credit account on the credit side.
        If Trim(DbAcc) <> "" Then ADD_MOVMENT(Trim(DbAcc), Amnt, 0, "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
        If Trim(CrAcc) <> "" Then ADD_MOVMENT(Trim(CrAcc), 0, Amnt, "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
    End Sub

    ''' <summary>
    ''' Shows the stored sale chosen in CombNo: its lines read from SalInv the way SAVEE writes
    ''' them (the header on every row), the discount and the mobile number from its first Vou row;
    ''' the totals are then worked out again (TOT_DBCR).
    ''' </summary>
    Private Sub IMPORTDATA()
        Try
            Dim DocNo As String = Trim(CombNo.Text)
            ' Nothing is loaded without a number.
            If DocNo = "" Then Exit Sub
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            ' OleDb binds ? by position, so the values go in the order FTYPE, ONUMBER, CODE2. The
            ' rows come in DNum order, which is the order the grid receives them.
            Dim da As New OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " WHERE OriFTYPE = '003' And FTYPE = ? And ONUMBER = ? And CODE2 = ? ORDER BY DNum", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(Me.Tag))
            da.SelectCommand.Parameters.AddWithValue("?", Val(DocNo))
            da.SelectCommand.Parameters.AddWithValue("?", TLoc)
            Dim dt As New DataTable("InvTbl")
            da.Fill(dt)
            da.Dispose()
            ' A number with no stored lines leaves the boxes as CLEAR_ALL left them.
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R0 As DataRow = dt.Rows(0)
            TxtCustNo.Text = Trim(R0.Item("FCODE").ToString)
            CmbCustName.Text = Trim(R0.Item("FNAME").ToString)
            LblSalesAccNo.Text = Trim(R0.Item("TCODE").ToString)
            CmbSalesAcc.Text = Trim(R0.Item("TNAME").ToString)
            ' Dates are shown as dd/MM/yyyy and the time as HH:mm:ss. A stored value that is not a
            ' date leaves its box unchanged.
            If IsDate(R0.Item("FDATE")) Then MskFDATE.Text = Format(CDate(R0.Item("FDATE")), "dd/MM/yyyy")
            TxtEstUserNo.Text = R0.Item("USER_NO").ToString
            TxtEstUserName.Text = Trim(R0.Item("USERNAME").ToString)
            If IsDate(R0.Item("UDATEA")) Then MskUDateA.Text = Format(CDate(R0.Item("UDATEA")), "dd/MM/yyyy")
            If IsDate(R0.Item("UTIMEA")) Then MskUTimeA.Text = Format(CDate(R0.Item("UTIMEA")), "HH:mm:ss")
            If IsDate(R0.Item("FTime")) Then DTPFTime.Value = CDate(R0.Item("FTime"))
            Dim dv As New OleDbDataAdapter("SELECT * FROM Vou" & Brn_NO & " WHERE OriFTYPE = '003' And FTYPE = ? And ONUMBER = ? And CODE2 = ? And VouArrangeNo = '1'", New OleDbConnection(SqlProviderStr))
            dv.SelectCommand.Parameters.AddWithValue("?", Trim(Me.Tag))
            dv.SelectCommand.Parameters.AddWithValue("?", Val(DocNo))
            dv.SelectCommand.Parameters.AddWithValue("?", TLoc)
            Dim dtv As New DataTable("VouTbl")
            dv.Fill(dtv)
            dv.Dispose()
            ' A sale with no row "1" in Vou keeps the cleared discount and mobile boxes.
            If dtv.Rows.Count > 0 Then
                Dim V0 As DataRow = dtv.Rows(0)
                ' The stored type is applied only when CmbDiscType has enough items; for example,
                ' type 1 needs at least two. A change of index runs
                ' CmbDiscType_SelectedIndexChanged, which reruns the discount handler.
                If Val(V0.Item("VouDiscType").ToString) < CmbDiscType.Items.Count Then CmbDiscType.SelectedIndex = Val(V0.Item("VouDiscType").ToString)
                TxtDiscVar.Text = FormatNumber(Val(V0.Item("VouDiscPer").ToString), DECIMAL_NO)
                TxtDiscNet.Text = FormatNumber(Val(V0.Item("VouDiscAmount").ToString), DECIMAL_NO)
                TxtCust2Mobile.Text = Trim(V0.Item("Cust2Mobile").ToString)
            End If
            ' The lines are filled before TOT_DBCR, so the totals come from the loaded grid.
            FillDocLines(DGV1, dt)
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Loading by number is skipped in new mode, as on the cash sale (Form60).
    ''' </summary>
    Private Sub CombNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        Try
            ' In review and edit modes, a non-blank choice first clears the screen, so boxes the
            ' stored sale leaves untouched do not keep the previous sale's values.
            If BTN_STAT <> 1 And Trim(CombNo.Text) <> "" Then
                CLEAR_ALL()
                IMPORTDATA()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Prints the sale shown with the cash sale's print layout (PrntPrep DesType 003), as the
    ''' cash sale (Form60) prints: the rows of SalInv for this number, type and location.
    ''' </summary>
    Private Sub pdocCoreSample_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdocCoreSample.PrintPage
        Try
            ' Whichever number box is visible decides the number printed: CombNo in edit and
            ' review modes, TXTNO in new mode.
            Dim PDocNo As String = If(CombNo.Visible, Trim(CombNo.Text), Trim(TXTNO.Text))
            ' The layout file name is "PDes" followed by the PFileNo of the PrntPrep row for type
            ' 003.
            Dim PFile As String = "PDes" & Trim(GetGeneralString("", " PrntPrep ", "Select * From PrntPrep Where DesType = '003' ", "PFileNo"))
            ' Single quotes in the type and location are doubled so they stay part of the quoted
            ' values. The number goes in through Val.
            g_pdocCoreSample_PrintPage(PFile, PFile, "SalInv" & Brn_NO, "SalInv" & Brn_NO, "OriFType = '003' And FType = '" & Replace(Trim(Me.Tag), "'", "''") & "' And ONumber = " & Val(PDocNo) & " And CODE2 = '" & Replace(Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), "'", "''") & "' ", e)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The window's design: its controls laid out again from the design table (DesSalPOS, the
    ''' table the re-design window saves it to), undoing moves not saved, as the cash sale does.
    ''' </summary>
    Private Sub GetOriginalDesMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetOriginalDesMenu.Click
        Try
            GForm_DESIGN("DesSalPOS", "DesSalPOS", Me, 1)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The pop-up menu's captions and column marks are read again from the design table, so they
    ''' follow a grid design just saved.
    ''' </summary>
    Private Sub PopUpMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopUpMenu.Click
        PrepareDGVPopMenu(0)
    End Sub

    ''' <summary>
    ''' Focus goes back to the barcode box whenever the window redraws, as the search windows keep
    ''' it in their search box, so a scanned code always lands there.
    ''' </summary>
    Private Sub Form10_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            TxtBarcodeNo.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
