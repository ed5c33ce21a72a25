Partial Public Class Form78
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the purchase order screen (052) as its sibling purchase screens do (Form74, Form75):
    ''' messages and design from DesPo, the grid layout (task 102), the locked review state, the
    ''' currency, vendor (credit vendors, as Form75), purchase account, cost centre and salesman
    ''' lists, the discount types, and the change tracking of the text boxes.
    ''' </summary>
    Private Sub Form78_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Call msges()
            Call GForm_DESIGN("DesPo", "DesPo", Me, 1)
            Call GDataGV_PREPARE("DesPo", "DesPo", Me, DGV1, MSGS78(18), "102")
            ' Visual styles are turned off because otherwise the header BackColor set below is not
            ' drawn; one shared style object is then given to every header cell.
            DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV1.EnableHeadersVisualStyles = False
            Dim dgvHeaderCellStyle1 As New DataGridViewCellStyle
            dgvHeaderCellStyle1.BackColor = Color.LightBlue
            For ii As Integer = 0 To DGV1.ColumnCount - 1
                DGV1.Columns(ii).HeaderCell.Style = dgvHeaderCellStyle1
            Next
            ' The longest allowed entry for the C1 editing box is read from the design file
            ' DesPo.Mdb under DES_PATH.
            c1_78_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\" & "DesPo.Mdb", "DesPo")
            C1.Visible = False
            CmbCurrency.Visible = False
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            Call LOCK_OBJECTS()
            CombNo.Visible = False
            BDN.Visible = False
            BUP.Visible = False
            BtnSearch.Visible = False
            BtnImpData.Visible = False
            Call PrepareDGVPopMenu(0)
            windno(78) = 1
            ' KeyPreview lets the form see key presses before the focused control does.
            Me.KeyPreview = True
            Call ButonsSize()
            Call curr_items(CmbCurrency)
            CombNoCopy01.Visible = False
            ' With LANG 1 the lists show the Dname2 column; any other value shows Dname.
            Dim NameCol As String = If(LANG = 1, "Dname2", "Dname")
            ' Vendors come from the branch's own chart table (Brn_NO 2 reads Cod2), in DNum order,
            ' with secondary accounts left out.
            Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '2' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '4' ) And DSECONDRY = 0 Order by DNum Asc ", NameCol, CmbVendorName)
            ' StokSys picks the purchase account list: 0 lists DACC_TYPE0 '4' accounts, 1 lists
            ' DACC_TYPE0 '1' with DACC_TYPE2 '16', and any other value leaves CmbPurAcc empty.
            If StokSys = 0 Then
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '4' And DACC_TYPE = '1' And DSECONDRY = 0 Order by DNum Asc ", NameCol, CmbPurAcc)
            ElseIf StokSys = 1 Then
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And DACC_TYPE2 = '16' And DSECONDRY = 0 Order by DNum Asc ", NameCol, CmbPurAcc)
            End If
            Call FillCostCenters(CmbCostCenter)
            Call FILL_SalesMan(CmbSalesMan, Brn_NO)
            RdDlvryOk.Checked = True
            ' The order matters: InvVou saves CmbDiscType.SelectedIndex, so index 0 must stay the
            ' percentage and 1 the amount. A LANG other than 0 or 1 adds no choices.
            If LANG = 0 Then
                CmbDiscType.Items.Add("نسبة الخصم ")
                CmbDiscType.Items.Add("مبلغ الخصم ")
            ElseIf LANG = 1 Then
                CmbDiscType.Items.Add("Discount Percentage")
                CmbDiscType.Items.Add("Discount Amount")
            End If
            If ScreenFit Then
                Dim myResizer As New FormResizer
                myResizer.ResizeForm(Me, 1024, 768)
            End If
            Call CheckChange()
            Me.Cursor = Cursors.Arrow
            ' A fresh handler per load starts with no bound controls, so the first use of the
            ' re-design item on this form binds them.
            worker = New MoveResizeControl.controlHandler()
            worker.bindControls()
            worker.deselectAll()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
