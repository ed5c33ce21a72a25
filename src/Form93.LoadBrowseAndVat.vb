Imports System.Reflection
Imports MoveResizeControl

Partial Public Class Form93
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the item card: layout from DesItmCard, the opening-stock grid (one row per location
    ''' of the branch, DGVItmOpPrepare), the number list hidden and the boxes read-only until New or
    ''' Edit is pressed, as the other card screens do.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Places and labels the controls from the DesItmCard design before any other setup.
            GForm_DESIGN("DesItmCard", "DesItmCard", Me, 1)
            ' Delete and Save stay off until Review or a new/edit mode turns them on.
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            TxtCode.ReadOnly = True
            ' Both VAT lists come from the same query: the class names of this branch's VatPrep,
            ' ordered by class number.
            FILL_cmbbox01("", "Select VatClassName From VatPrep" & Brn_NO & " Order By VatClass", "VatClassName", CmbRVatName)
            FILL_cmbbox01("", "Select VatClassName From VatPrep" & Brn_NO & " Order By VatClass", "VatClassName", CmbPVatName)
            DGVItmOpPrepare(DGV1, Brn_NO)
            CombNo.Visible = False
            CombNoCopy01.Visible = False
            BDN.Visible = False
            BUP.Visible = False
            BtnSearch.Visible = False
            BtnImpData.Visible = False
            windno(93) = 1
            ' KeyPreview lets Form2_KeyDown see keys before the focused box does, which the F-key
            ' shortcuts need.
            KeyPreview = True
            ' When ScreenFit is on, FormResizer scales the form from a 1024×768 layout.
            If ScreenFit Then
                Dim r As New FormResizer
                r.ResizeForm(Me, 1024, 768)
            End If
            ' The control handler binds the form's controls first, then clears any selection.
            worker = New MoveResizeControl.controlHandler
            worker.bindControls()
            worker.deselectAll()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form93_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Closing the card brings back the home page.
            Call HomePageShow()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves to the next box; F4 new, F6 edit, F8 review, F9 save, F11 exit.
    ''' </summary>
    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Sender is the form itself, so the next control is found from the active box in
                ' tab order, wrapping at the end.
                Dim o As Control = DirectCast(sender, Control)
                o.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F4 Then
                ' In "If … Then A : B" both statements belong to the If, so a button is marked
                ' checked only when its V93 flag allows the action. The keys call the handlers
                ' directly, so a disabled button does not stop its key. F11 closes the form
                ' without any flag.
                If V93New = True Then BtnNew_Click(sender, e) : BtnNew.Checked = True
            ElseIf e.KeyCode = Keys.F6 Then
                If V93Edit = True Then BtnEdit_Click(sender, e) : BtnEdit.Checked = True
            ElseIf e.KeyCode = Keys.F8 Then
                If V93Rev = True Then BtnREVIEW_Click(sender, e) : BtnReview.Checked = True
            ElseIf e.KeyCode = Keys.F9 Then
                If V93Sav = True Then BtnSave_Click(sender, e) : BtnSave.Checked = True
            ElseIf e.KeyCode = Keys.F11 Then
                BtnExit_Click(sender, e)
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Review shows a stored card read-only: the number list is filled and the first card shown.
    ''' </summary>
    Private Sub BtnREVIEW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReview.Click
        Try
            ' Review is mode 3, the only mode in which BtnDelete acts. Mode 1 is new entry, in
            ' which number choices are ignored.
            BTN_STAT = 3
            If TxtCode.ReadOnly = False Then TxtCode.ReadOnly = True
            ' The browse controls appear on the first review and then stay visible; import stays
            ' hidden in review.
            If CombNo.Visible = False Then
                CombNo.Visible = True
                BUP.Visible = True
                BDN.Visible = True
                BtnSearch.Visible = True
            End If
            BtnImpData.Visible = False
            ' The card is cleared before the number list is refilled. CombNo then takes the focus
            ' so the arrows and Enter act on it.
            CLEAR_ALL()
            If BtnDelete.Enabled = False Then BtnDelete.Enabled = True
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            FIL_ITMNO_LIST()
            CombNo.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' All checks and storing are left to SAVEE.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVEE()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Choosing a number in edit or review mode shows that item's card.
    ''' </summary>
    Private Sub CombNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        Try
            ' Any mode but new loads the chosen number. The card is cleared first, then filled by
            ' IMPORTDATA.
            If BTN_STAT <> 1 And Trim(CombNo.Text) <> "" Then
                CLEAR_ALL()
                IMPORTDATA(Trim(CombNo.Text))
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' In new mode another item's card can be copied; the code stays the one being entered.
    ''' </summary>
    Private Sub CombNocopy01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNoCopy01.SelectedIndexChanged
        Try
            ' The code being entered is kept aside and written back after IMPORTDATA, so the copy
            ' brings every box but the code.
            If BTN_STAT = 1 And Trim(CombNoCopy01.Text) <> "" Then
                Dim NewCode As String = TxtCode.Text
                IMPORTDATA(Trim(CombNoCopy01.Text))
                TxtCode.Text = NewCode
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CombNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNo.KeyDown
        ' Enter loads a typed number even when it matches no list entry.
        If e.KeyCode = Keys.Enter Then CombNo_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        ' Steps forward through the list. With 5 numbers: index 4 stops, -1 goes to 0, and 2 goes
        ' to 3. Changing SelectedIndex raises SelectedIndexChanged, which loads that card.
        If CombNo.Items.Count = 0 Or CombNo.SelectedIndex >= CombNo.Items.Count - 1 Then Exit Sub
        If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = 0 : Exit Sub
        CombNo.SelectedIndex = CombNo.SelectedIndex + 1
    End Sub

    Private Sub BUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUP.Click
        ' Steps back. With 5 numbers: index 0 stops, -1 jumps to the last (4), and 3 goes to 2.
        If CombNo.Items.Count = 0 Or CombNo.SelectedIndex = 0 Then Exit Sub
        If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = CombNo.Items.Count - 1 : Exit Sub
        CombNo.SelectedIndex = CombNo.SelectedIndex - 1
    End Sub

    Private Sub TxtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.GotFocus
        ' The whole code is selected on entry so that typing replaces it.
        If Trim(TxtCode.Text) <> "" Then
            TxtCode.SelectionStart = 0
            TxtCode.SelectionLength = TxtCode.TextLength
        End If
    End Sub

    ''' <summary>
    ''' The item code and the price, quantity and balance boxes take only digits, "." and
    ''' Backspace.
    ''' </summary>
    Private Sub TxtNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCode.KeyPress, TxtU1Price.KeyPress, TxtU1LPrice.KeyPress, TxtU2Price.KeyPress, TxtU2LPrice.KeyPress, TxtU3Price.KeyPress, TxtU3LPrice.KeyPress, TxtU4Price.KeyPress, TxtU4LPrice.KeyPress, TxtU5Price.KeyPress, TxtU5LPrice.KeyPress, TxtCat2Price.KeyPress, TxtCat2LPrice.KeyPress, TxtCat3Price.KeyPress, TxtCat3LPrice.KeyPress, TxtCat4Price.KeyPress, TxtCat4LPrice.KeyPress, TxtCat5Price.KeyPress, TxtCat5LPrice.KeyPress, TxtLimit.KeyPress, TxtMax.KeyPress, TxtOpenBalance.KeyPress
        Dim S As String = e.KeyChar
        ' KeyChar is compared as a one-character string. Anything outside "0"–"9", Backspace
        ' (Chr(8)) and "." is dropped, including "-" and ",". "." is accepted any number of times.
        If (S < "0" Or S > "9") And S <> Chr(8) And S <> "." Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The item photo is chosen from a file; SAVEE stores its path (PIC1.Tag).
    ''' </summary>
    Private Sub BtnPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPhoto.Click, PIC1.DoubleClick
        Try
            ' A photo can be chosen only in new (1) or edit (2) mode. ImageLocation shows the
            ' file, and Tag keeps its path; Cancel leaves both as they were.
            If BTN_STAT <> 1 And BTN_STAT <> 2 Then Exit Sub
            OpenD1.Filter = "Images|*.jpg;*.jpeg;*.bmp;*.png;*.gif|All|*.*"
            If OpenD1.ShowDialog() = DialogResult.OK Then
                PIC1.ImageLocation = OpenD1.FileName
                PIC1.Tag = OpenD1.FileName
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' A chosen sales VAT class brings its class number, names, rate and account from VatPrep,
    ''' the values SAVEE stores and checks.
    ''' </summary>
    Private Sub CmbRVatName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbRVatName.SelectedIndexChanged
        Try
            ' A name with no VatPrep row leaves the boxes as they were. Val turns a non-numeric
            ' rate into 0, and FormatNumber shows it with DECIMAL_NO decimals: rate "15" with
            ' DECIMAL_NO 2 shows "15.00".
            Dim Tb As DataTable = VatClassRow(Trim(CmbRVatName.Text))
            If Tb.Rows.Count = 0 Then Exit Sub
            LblVatRNo.Text = Tb.Rows(0).Item("VatClass").ToString
            LblRVatArName.Text = Trim(Tb.Rows(0).Item("VatArName").ToString)
            LblRVatEnName.Text = Trim(Tb.Rows(0).Item("VatEnName").ToString)
            TxtRVatPer.Text = FormatNumber(Val(Tb.Rows(0).Item("VatPer").ToString), DECIMAL_NO)
            TxtRVatAccNo.Text = Trim(Tb.Rows(0).Item("VatAccNo").ToString)
            TxtRVatAccName.Text = Trim(Tb.Rows(0).Item("VatAccName").ToString)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The same for the purchase VAT class.
    ''' </summary>
    Private Sub CmbPVatName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPVatName.SelectedIndexChanged
        Try
            ' Same mapping as the sales class, into the purchase boxes.
            Dim Tb As DataTable = VatClassRow(Trim(CmbPVatName.Text))
            If Tb.Rows.Count = 0 Then Exit Sub
            LblVatPNo.Text = Tb.Rows(0).Item("VatClass").ToString
            LblPVatArName.Text = Trim(Tb.Rows(0).Item("VatArName").ToString)
            LblPVatEnName.Text = Trim(Tb.Rows(0).Item("VatEnName").ToString)
            TxtPVatPer.Text = FormatNumber(Val(Tb.Rows(0).Item("VatPer").ToString), DECIMAL_NO)
            TxtPVatAccNo.Text = Trim(Tb.Rows(0).Item("VatAccNo").ToString)
            TxtPVatAccName.Text = Trim(Tb.Rows(0).Item("VatAccName").ToString)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' In new mode a code that another item already has is refused (ITM_DUPLICATE_NO), as SAVEE
    ''' refuses it.
    ''' </summary>
    Private Sub TxtCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.LostFocus
        Try
            ' Only new mode with a code typed is checked. A duplicate gives the message and puts
            ' the focus back on the code box.
            If BTN_STAT <> 1 Or Trim(TxtCode.Text) = "" Then Exit Sub
            If Module1.ITM_DUPLICATE_NO(Trim(TxtCode.Text)) = True Then
                MsgBox("كود الصنف مكرر", MsgBoxStyle.Critical, MSGS93(1))
                TxtCode.Select()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Returns every VatPrep row of this branch with the given class name, bound as a parameter.
    ''' Fill opens the adapter's own connection and closes it again. An unknown name gives an empty
    ''' table, which callers test; with several rows, callers read only the first.
    ''' </summary>
    Private Function VatClassRow(ByVal TName As String) As DataTable
        Dim da As New System.Data.OleDb.OleDbDataAdapter("Select * From VatPrep" & Brn_NO & " Where VatClassName = ?", New System.Data.OleDb.OleDbConnection(SqlProviderStr))
        da.SelectCommand.Parameters.AddWithValue("?", TName)
        Dim Tb As New DataTable("VatTbl")
        da.Fill(Tb)
        da.Dispose()
        Return Tb
    End Function

End Class
