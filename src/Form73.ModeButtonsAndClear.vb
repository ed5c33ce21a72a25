Imports System.Data.OleDb

Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the voucher screen between new (BTN_STAT 1), edit (2) and review (3), and handles
    ''' delete, print preview and the voucher-number list. Each mode handler first asks ChangeCase73
    ''' and stops if it returns False, then sets the lock state, swaps between the typed number box
    ''' TXTNO and the CombNo picker with its BUP, BDN and BtnSearch buttons, clears the form through
    ''' CLEAR_ALL and sets Delete and Save. Edit and review refill CombNo from FIL_BRNNO_LIST.
    ''' Delete confirms, deletes, then re-enters review mode so the list is rebuilt.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            Dim CH_CHANGE As Boolean = ChangeCase73()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged73 = False
            BTN_STAT = 1 '1 means new addition
            UNLOCK_OBJECTS()
            If TXTNO.Visible = False Then
                TXTNO.Text = ""
                TXTNO.Visible = True
            End If
            ' New mode takes a typed number, so the picker and its navigation buttons are hidden
            ' and its text emptied.
            If CombNo.Visible = True Then
                CombNo.Text = ""
                CombNo.Visible = False
                BDN.Visible = False
                BUP.Visible = False
                BtnSearch.Visible = False
            End If
            BtnImpData.Visible = True
            CLEAR_ALL()
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            ' Turning Save on here still passes through BtnSave_EnabledChanged, which switches it
            ' straight back off when V73Sav is False.
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' The next number is built from the branch's SalInv table, type "032", the form's Tag
            ' and the location type joined to its code.
            TXTNO.Text = SERIAL_VOU("SalInv" & Brn_NO & " ", "032", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            TXTNO.Select()
            ' Reset again after the clearing and numbering above, so whatever they flagged does
            ' not count as a user edit.
            SmethngChnged73 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Try
            Dim CH_CHANGE As Boolean = ChangeCase73()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged73 = False
            BTN_STAT = 2 ' 2 means Editing
            UNLOCK_OBJECTS()
            If TXTNO.Visible = True Then
                TXTNO.Visible = False : TXTNO.Text = ""
            End If
            If CombNo.Visible = False Then
                CombNo.Visible = True
                BUP.Visible = True
                BDN.Visible = True
                BtnSearch.Visible = True
                CombNo.Text = ""
            End If
            BtnImpData.Visible = False
            CLEAR_ALL()
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' Filled after CLEAR_ALL and the control swap, so the picker holds the current
            ' location's numbers and starts empty for the user's choice.
            FIL_BRNNO_LIST()
            CombNo.Select()
            SmethngChnged73 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnREVIEW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReview.Click
        Try
            Dim CH_CHANGE As Boolean = ChangeCase73()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged73 = False
            BTN_STAT = 3
            LOCK_OBJECTS()
            ' LOCK_OBJECTS runs first, so the picker is re-enabled afterwards; without it no
            ' voucher could be chosen for viewing.
            If CombNo.Enabled = False Then CombNo.Enabled = True
            If TXTNO.Visible = True Then
                TXTNO.Visible = False : TXTNO.Text = ""
            End If
            If CombNo.Visible = False Then
                CombNo.Visible = True
                BUP.Visible = True
                BDN.Visible = True
                BtnSearch.Visible = True
                CombNo.Text = ""
            End If
            BtnImpData.Visible = False
            CLEAR_ALL()
            ' Review is the only mode that enables Delete; the EnabledChanged handler still turns
            ' it off if V73Del is False.
            If BtnDelete.Enabled = False Then BtnDelete.Enabled = True
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            FIL_BRNNO_LIST()
            CombNo.Select()
            SmethngChnged73 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            ' Nothing is deleted unless a voucher number has been chosen in the picker.
            If CombNo.Text.Trim = "" Then Exit Sub
            Dim ASD As Integer = MsgBox(MSGS73(5), MsgBoxStyle.YesNo, MSGS73(7))
            ' MsgBox returns 7 for No, so any other answer goes on to the delete.
            If ASD = 7 Then
                MsgBox(MSGS73(12), MsgBoxStyle.Information, MSGS73(0))
            Else
                ' Val turns the picker text into the number, for example "12" gives 12; text that
                ' is not a number gives 0.
                DELETE_INV("SalInv" & Brn_NO, "032", Trim(Me.Tag), Val(CombNo.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), 1)
                If CombNo.Visible Then CombNo.Text = ""
            End If
            ' Runs after both the delete and the cancel, so the form is cleared and the number
            ' list reloaded without the deleted voucher.
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprint.Click
        Try
            ' Preview needs a number in either the new-mode box or the picker; with both empty
            ' nothing opens.
            If Trim(CombNo.Text) = "" And Trim(TXTNO.Text) = "" Then Exit Sub
            Dim PrvDlg As New PrintPreviewDialog
            PrvDlg.Document = pdocCoreSample
            PrvDlg.ShowDialog()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Only loosens controls; it does not hide or show anything, which the mode handlers do
    ''' themselves.
    ''' </summary>
    Private Sub UNLOCK_OBJECTS()
        Try
            If TXTNO.ReadOnly = True Then TXTNO.ReadOnly = False
            If CombNo.Enabled = False Then CombNo.Enabled = True
            TxtNotes.ReadOnly = False
            If DGV1.Enabled = False Then DGV1.Enabled = True
            TxtRef.ReadOnly = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CLEAR_ALL()
        Try
            ' Removing the columns before GDataGV_PREPARE lets the grid be rebuilt from the design
            ' table with no old rows or columns left.
            DGV1.Columns.Clear()
            GDataGV_PREPARE("DesDelvVou", "DesDelvVou", Me, DGV1, "تجهيز شبكة اذن التسليم", "102")
            TxtAmntTot.Text = ""
            TxtNotes.Text = ""
            TxtRef.Text = ""
            TxtGregNo.Text = ""
            CmbCostCenter.Text = ""
            LblCostCenterNo.Text = ""
            ' The date and time boxes are refilled with the current moment and the user fields
            ' with the signed-in user, so a new voucher starts stamped.
            MskFDATE.Text = Date.Now
            ' In a one-line If both statements after Then are conditional, so C1 is emptied and
            ' hidden only when it was showing.
            If C1.Visible = True Then C1.Text = "" : C1.Visible = False
            MskUTimeA.Text = TimeOfDay
            MskUDateA.Text = Date.Now
            TxtEstUserNo.Text = USERNO
            TxtEstUserName.Text = USERNAME
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub FIL_BRNNO_LIST()
        Try
            ' The old source is detached first so the member names and the new table can be set
            ' without binding to the previous list.
            CombNo.DataSource = Nothing
            Dim CntN As OleDbConnection = New OleDbConnection
            Dim COM = New OleDbDataAdapter
            Dim DT As New DataTable
            CntN = New OleDbConnection(SqlProviderStr)
            ' The two "?" placeholders are bound by position, so CODE2 must be added before FTYPE.
            ' Distinct plus order by gives each voucher number once, ascending.
            COM = New OleDbDataAdapter("SELECT distinct  Onumber  FROM SalInv" & Brn_NO & " WHERE CODE2 = ? AND OriFTYPE = '032' AND  FTYPE = ?  order by Onumber", CntN)
            ' CODE2 is the location type joined to its code; for example type "S" with code "01"
            ' gives "S01".
            COM.SelectCommand.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            COM.SelectCommand.Parameters.AddWithValue("@FTYPE", Trim(Me.Tag))
            DT = New DataTable("CustTbl")
            COM.Fill(DT)
            CombNo.ValueMember = "Onumber"
            CombNo.DisplayMember = "Onumber"
            CombNo.DataSource = DT
            COM.Dispose() : CntN.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
