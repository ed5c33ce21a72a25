Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class Form18
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter moves focus, and F5 to F11 run the mode buttons' actions. Each function key checks the
    ''' same V18 flag that F18Validty used to disable the matching button. The button's own Enabled
    ''' state is not read here, so a key can run an action whose button Load left disabled, as long
    ''' as its flag is True.
    ''' </summary>
    Private Sub Form2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' The sender here is the form. Focus moves to the next tab stop after the active
            ' control, going into containers and wrapping at the end.
            If e.KeyCode = Keys.Enter Then
                Dim tb As Control
                tb = CType(sender, Control)
                tb.SelectNextControl(ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F5 Then
                If V18New = True Then
                    ' The handler is called directly with the KeyEventArgs. If ChangeCase18 stops
                    ' the mode change inside it, the button is still marked Checked and the grid
                    ' cleared on the next lines.
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    ' Clearing CurrentCell and hiding C1 stops the grid's editing box from staying
                    ' over a cell after the mode changes.
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then
                If V18Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then
                ' The Delete button is checked only while the delete runs, then cleared so it does
                ' not stay selected.
                If V18Del = True Then
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then
                ' For delete and review, the grid cell is cleared and the C1 editor hidden before
                ' the action runs. For the other keys this happens after.
                If V18Rev = True Then
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                If V18Sav = True Then
                    BtnSave.Checked = True
                    ' Save by key goes straight to SAVEE(0), without a button click handler in
                    ' between.
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F10 Then
                If V18Prt = True Then
                    Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F11 Then
                ' Exit is the only key not gated by a permission flag.
                BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Switches the form to new mode. Nothing changes when ChangeCase18 returns False.
    ''' SmethngChnged18 is reset again at the very end, after the fields have been cleared and the
    ''' serial number written, so the mode starts with the flag False.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            Dim CH_CHANGE As Boolean = ChangeCase18()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged18 = False
            ' BTN_STAT is what the CombNo, CombNoCopy01 and TXTNO handlers below test: 1 new, 2
            ' edit, 3 review.
            BTN_STAT = 1 '1 means new addition
            UNLOCK_OBJECTS()
            ' New mode takes a typed number in TXTNO. The CombNo list and its BUP, BDN and search
            ' buttons are hidden; edit and review do the reverse.
            If TXTNO.Visible = False Then
                TXTNO.Text = ""
                TXTNO.Visible = True
            End If
            If CombNo.Visible = True Then
                CombNo.Text = ""
                CombNo.Visible = False
                BDN.Visible = False
                BUP.Visible = False
                BtnSearch.Visible = False
            End If
            BtnImpData.Visible = True
            ' CLEAR_ALL rebuilds the grid, so this has to come before the serial is written and
            ' focus is set.
            CLEAR_ALL()
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' The table name is built per branch, for example Brn_NO 2 gives "SecPurInv2 ". The
            ' location code is LOC_TYPE followed by GetLocNo(LOC_TYPE). TXTNO_LostFocus and
            ' DELETE_INV take the same type "033", Me.Tag and location arguments, so the number is
            ' checked and removed in the same set.
            TXTNO.Text = SERIAL_VOU("SecPurInv" & Brn_NO & " ", "033", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            TXTNO.Select()
            SmethngChnged18 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Switches to edit mode. It mirrors BtnNew_Click, except that existing numbers are offered in
    ''' CombNo and the import button is hidden. Save is on and Delete off.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Try
            Dim CH_CHANGE As Boolean = ChangeCase18()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged18 = False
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
            ' The number list is loaded after CLEAR_ALL, with the same location code and Me.Tag
            ' that the other queries use.
            FIL_BRNNO_LIST()
            CombNo.Select()
            SmethngChnged18 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Switches to review mode with the fields locked. This is the one mode in the shown code that
    ''' turns Delete on and Save off.
    ''' </summary>
    Private Sub BtnREVIEW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReview.Click
        Try
            Dim CH_CHANGE As Boolean = ChangeCase18()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged18 = False
            BTN_STAT = 3
            LOCK_OBJECTS()
            ' CombNo has to end up enabled in review, even after LOCK_OBJECTS, so that a number
            ' can still be chosen.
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
            If BtnDelete.Enabled = False Then BtnDelete.Enabled = True
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            FIL_BRNNO_LIST()
            CombNo.Select()
            SmethngChnged18 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the stocktake whose number is in CombNo, after asking for confirmation. An empty
    ''' CombNo does nothing.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            If CombNo.Text.Trim = "" Then Exit Sub
            Dim ASD As Integer = MsgBox(MSGS18(5), MsgBoxStyle.YesNo, MSGS18(7))
            ' MsgBox returns 7 for No. Any other answer goes on to delete.
            If ASD = 7 Then
                MsgBox(MSGS18(12), MsgBoxStyle.Information, MSGS18(0))
            Else
                ' Val reads the leading number of the text, so "15" gives 15 and a non-numeric
                ' entry gives 0.
                DELETE_INV("SecPurInv" & Brn_NO, "033", Trim(Me.Tag), Val(CombNo.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), 1)
                If CombNo.Visible Then CombNo.Text = ""
            End If
            ' Whatever the answer, review mode is entered again, which reloads the number list
            ' without the deleted one. ChangeCase18 inside BtnREVIEW_Click can still stop this.
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Needs a number in either box. The preview dialog draws pdocCoreSample, whose PrintPage
    ''' handler is below.
    ''' </summary>
    Private Sub Btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprint.Click
        Try
            If Trim(CombNo.Text) = "" And Trim(TXTNO.Text) = "" Then Exit Sub
            Dim PrvDlg As New PrintPreviewDialog
            PrvDlg.Document = pdocCoreSample
            PrvDlg.ShowDialog()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a fresh stocktake. Clearing the columns drops every grid row, and
    ''' GDataGV_PREPARE rebuilds the columns from the DesIvt design.
    ''' </summary>
    Private Sub CLEAR_ALL()
        Try
            DGV1.Columns.Clear()
            GDataGV_PREPARE("DesIvt", "DesIvt", Me, DGV1, "تجهيز شبكة جرد البضاعة", "102")
            TxtAmntTot.Text = ""
            TxtNotes.Text = ""
            TxtRef.Text = ""
            TxtEntryData.Text = ""
            TxtIvtName.Text = ""
            TxtGregNo.Text = ""
            ' Date and time are put into the masked boxes through implicit string conversion, so
            ' their text follows the current culture's format.
            MskFDATE.Text = Date.Now
            ' In a single-line If, every statement after Then is conditional, so C1 is emptied and
            ' hidden only when it was visible.
            If C1.Visible = True Then C1.Text = "" : C1.Visible = False
            MskUTimeA.Text = TimeOfDay
            MskUDateA.Text = Date.Now
            ' The entering user is always set to the logged-in user, whichever mode called this.
            TxtEstUserNo.Text = USERNO
            TxtEstUserName.Text = USERNAME
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Fills CombNo with the distinct stocktake numbers of this branch table, for the current
    ''' location and form type.
    ''' </summary>
    Private Sub FIL_BRNNO_LIST()
        Try
            ' The old binding is dropped first, so that the members below are set before the new
            ' table is bound.
            CombNo.DataSource = Nothing
            Dim CntN As OleDbConnection = New OleDbConnection
            Dim COM = New OleDbDataAdapter
            Dim DT As New DataTable
            CntN = New OleDbConnection(SqlProviderStr)
            ' Parameters go in ? order: the location code first, then Me.Tag. DISTINCT gives one
            ' entry per number even when several rows share it, and the list comes sorted by
            ' Onumber.
            COM = New OleDbDataAdapter("SELECT distinct  Onumber  FROM SecPurInv" & Brn_NO & " WHERE CODE2 = ? AND OriFTYPE = '033' AND  FTYPE = ?  order by Onumber", CntN)
            COM.SelectCommand.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            COM.SelectCommand.Parameters.AddWithValue("@FTYPE", Trim(Me.Tag))
            DT = New DataTable("CustTbl")
            COM.Fill(DT)
            CombNo.ValueMember = "Onumber"
            CombNo.DisplayMember = "Onumber"
            ' DataSource is set last, after ValueMember and DisplayMember, so the combo shows the
            ' Onumber column.
            CombNo.DataSource = DT
            COM.Dispose() : CntN.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a number outside new mode shows that stocktake's lines (Fill_Grid).
    ''' </summary>
    Private Sub CombNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        Try
            ' CLEAR_ALL runs before Fill_Grid so that no rows from the previously chosen stocktake
            ' remain. TOT_DBCR runs after Fill_Grid so it works on the loaded rows.
            If BTN_STAT <> 1 And Trim(CombNo.Text) <> "" Then
                CLEAR_ALL()
                Fill_Grid()
                TOT_DBCR()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' In new mode another stocktake's lines can be copied (Fill_Grid reads CombNoCopy01 then).
    ''' </summary>
    Private Sub CombNocopy01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNoCopy01.SelectedIndexChanged
        Try
            ' CLEAR_ALL is not called here, so the new stocktake's number and the header fields
            ' already typed are kept while lines are copied in.
            If BTN_STAT = 1 And Trim(CombNoCopy01.Text) <> "" Then
                Fill_Grid()
                TOT_DBCR()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enter on a typed number triggers the same load as picking it from the list. With KeyPreview
    ''' on, Form2_KeyDown also handles this Enter, so focus moves on as well.
    ''' </summary>
    Private Sub CombNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNo.KeyDown
        If e.KeyCode = Keys.Enter Then CombNo_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub CombNocopy1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNoCopy01.KeyDown
        If e.KeyCode = Keys.Enter Then CombNocopy01_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' In new mode, checks the typed number against existing stocktakes when TXTNO loses focus. If
    ''' the number is taken, a fresh serial replaces it and focus goes back to TXTNO.
    ''' </summary>
    Private Sub TXTNO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.LostFocus
        Try
            ' Edit and review use CombNo, so the check only applies while TXTNO is the visible
            ' number box in new mode.
            If BTN_STAT <> 1 Or TXTNO.Visible = False Then Exit Sub
            If vou_DUPLICATE_NO(" SecPurInv" & Brn_NO & " ", "033", Trim(Me.Tag), Val(TXTNO.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE))) = True Then
                MsgBox(MSG_GENRAL(0), MsgBoxStyle.Critical, MSG_GENRAL(1)) : TXTNO.Text = ""
                TXTNO.Text = SERIAL_VOU("SecPurInv" & Brn_NO & " ", "033", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
                TXTNO.Select()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Runs for each page that the preview dialog renders.
    ''' </summary>
    Private Sub pdocCoreSample_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdocCoreSample.PrintPage
        Try
            ' The number comes from whichever box is showing: CombNo in edit or review, TXTNO in
            ' new mode.
            Dim PDocNo As String = If(CombNo.Visible, Trim(CombNo.Text), Trim(TXTNO.Text))
            ' The print design file name is "PDes" followed by the PFileNo read from PrntPrep for
            ' design type "033".
            Dim PFile As String = "PDes" & Trim(GetGeneralString("", " PrntPrep ", "Select * From PrntPrep Where DesType = '033' ", "PFileNo"))
            ' The filter is assembled as text. Replace doubles any single quote in the text
            ' values, so a Tag of A'B becomes 'A''B' and stays inside its literal. ONumber goes in
            ' through Val, which makes it a plain number.
            g_pdocCoreSample_PrintPage(PFile, PFile, "SecPurInv" & Brn_NO, "SecPurInv" & Brn_NO, "OriFType = '033' And FType = '" & Replace(Trim(Me.Tag), "'", "''") & "' And ONumber = " & Val(PDocNo) & " And CODE2 = '" & Replace(Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), "'", "''") & "' ", e)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
