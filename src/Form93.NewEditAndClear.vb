Imports System.Data.OleDb

Partial Public Class Form93
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the card to new-item mode with BTN_STAT 1 and an editable code box. The edit picker
    ''' is hidden with its arrows and search, and the import button is shown.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            BTN_STAT = 1 '1 means new addition
            If TxtCode.ReadOnly = True Then TxtCode.ReadOnly = False
            ' The picker's text is emptied before it is hidden, so a code chosen while editing is
            ' not carried into the new card.
            If CombNo.Visible = True Then
                CombNo.Text = ""
                CombNo.Visible = False
                BDN.Visible = False
                BUP.Visible = False
                BtnSearch.Visible = False
            End If
            BtnImpData.Visible = True
            ' CLEAR_ALL does not touch DGV1, so the grid is prepared for the branch separately,
            ' after the fields are blanked.
            CLEAR_ALL()
            DGVItmOpPrepare(DGV1, Brn_NO)
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            ' A new card can be saved but not deleted until it exists.
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            TxtCode.Select()
        Catch ex As Exception
            ' ERROR_CODE receives the error text, the form title joined to this method's name,
            ' Err.Number, and the stack trace text after its last letter "e".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Switches to edit mode with BTN_STAT 2. The code box becomes read-only, so the item key comes
    ''' only from the CombNo picker. Unlike new mode, the grid is not prepared again here.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Try
            BTN_STAT = 2 ' 2 means Editing
            If TxtCode.ReadOnly = False Then TxtCode.ReadOnly = True
            If CombNo.Visible = False Then
                CombNo.Visible = True
                BUP.Visible = True
                BDN.Visible = True
                BtnSearch.Visible = True
            End If
            BtnImpData.Visible = False
            CLEAR_ALL()
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' The code list is reloaded on each Edit press, after the fields are cleared, so items
            ' saved since the last load appear.
            FIL_ITMNO_LIST()
            CombNo.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the card fields that IMPORTDATA fills.
    ''' </summary>
    Private Sub CLEAR_ALL()
        ' Type, cost way, unit names, packs and prices, codes, the flag boxes other than the VAT
        ' ones, and the parent labels are not blanked here, so they keep what was last shown.
        Try
            TxtCode.Text = ""
            TxtDesc1.Text = ""
            TxtDesc2.Text = ""
            TxtDesc3.Text = ""
            TxtAlter.Text = ""
            TxtAmDisc.Text = ""
            TxtLevel.Text = ""
            TxtLimit.Text = ""
            TxtMax.Text = ""
            TxtOpenBalance.Text = ""
            TxtPDisc.Text = ""
            TxtVendor.Text = ""
            CmbCategory1.Text = ""
            CmbCategory2.Text = ""
            CmbCategory3.Text = ""
            CmbCategory4.Text = ""
            ChkPVat.Checked = False
            ChkRVat.Checked = False
            ' SelectedIndex -1 drops the list choice first, and Text "" then empties any typed
            ' text.
            CmbRVatName.SelectedIndex = -1 : CmbRVatName.Text = "" : LblVatRNo.Text = "" : LblRVatArName.Text = "" : LblRVatEnName.Text = "" : TxtRVatPer.Text = "" : TxtRVatAccNo.Text = "" : TxtRVatAccName.Text = ""
            CmbPVatName.SelectedIndex = -1 : CmbPVatName.Text = "" : LblVatPNo.Text = "" : LblPVatArName.Text = "" : LblPVatEnName.Text = "" : TxtPVatPer.Text = "" : TxtPVatAccNo.Text = "" : TxtPVatAccName.Text = ""
            PIC1.ImageLocation = Nothing
            PIC1.Image = Nothing
            ' Tag is reset to "", the same empty marker IMPORTDATA sets when no photo is loaded.
            PIC1.Tag = ""
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The branch's item numbers, for choosing the card to edit.
    ''' </summary>
    Private Sub FIL_ITMNO_LIST()
        Try
            ' Unbinding first lets the members be set before the fresh table is attached.
            CombNo.DataSource = Nothing
            Dim CntN As New OleDbConnection(SqlProviderStr)
            ' The branch number in the table name gives each branch its own list, sorted by ItmNo.
            ' An empty table gives an empty picker.
            Dim COM As New OleDbDataAdapter("SELECT ItmNo FROM Itms" & Brn_NO & " order by ItmNo", CntN)
            Dim DT As New DataTable("CustTbl")
            COM.Fill(DT)
            CombNo.ValueMember = "ItmNo"
            CombNo.DisplayMember = "ItmNo"
            CombNo.DataSource = DT
            COM.Dispose() : CntN.Close()
            ' Binding selects the first row, so the text is cleared to show no code until the user
            ' picks one.
            CombNo.Text = ""
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' While the window is being redesigned, shows the clicked, moved or resized control in the
    ''' designer window (Form85): its name, which Form85 finds the target by, and its place and size.
    ''' </summary>
    Private Sub Form2_Paint(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the sender's name, position and size into Form85. A sender that is not a Control
        ' makes the cast throw, and the catch reports it.
        Try
            Dim Ctrl As Control = DirectCast(sender, Control)
            Form85.TxtTControlName.Text = Ctrl.Name
            Form85.TxtTopDist.Text = Ctrl.Top
            Form85.TxtLeftDist.Text = Ctrl.Left
            ' Shown as "left * top" and "width * height". For example, Left 10, Top 20, Width 100
            ' and Height 25 give "10 * 20" and "100 * 25".
            Form85.LblLeft.Text = Ctrl.Left & " * " & Ctrl.Top
            Form85.LblHeight.Text = Ctrl.Width & " * " & Ctrl.Height
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
