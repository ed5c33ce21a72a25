' Sets up this form when it loads and closes related forms when it closes. On load it picks the
' form and grid layout by LOC_TYPE and fills the lookup combo boxes from branch-suffixed tables.
' It also locks editing, hides the navigation and save controls, and applies each user's fixed
' accounts through AccUserFix. On close it closes FORM, FORMT and FORMC, then calls HomePageShow.
' Both handlers pass any exception to ERROR_CODE with the caption, the method name and the tail of
' the stack trace.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataGridViewColumn
Imports System.Runtime.InteropServices
Imports MoveResizeControl

Partial Public Class Form69
    Inherits System.Windows.Forms.Form


    Private Sub Form69_Click(sender As Object, e As EventArgs) Handles Me.Click


    End Sub


    Private Sub Form69_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' If any Close throws, the remaining closes and HomePageShow are skipped and control goes
        ' to the Catch.
        Try
            FORM.Close()
            FORMT.Close()
            FORMC.Close()
            HomePageShow()
        Catch ex As Exception
            Dim currentMethod As System.Reflection.MethodBase = System.Reflection.MethodInfo.GetCurrentMethod()
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(currentMethod.Name.ToString), "", Err.Number, Trim((Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1))))
        End Try
    End Sub

    Private Sub Ftree_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call msges()
            ' "4" uses the DesSalCR layout and hides GRB12, and "5" uses DesSalCR05 with the
            ' work-order import group shown. Any other value leaves the designer layout unchanged.
            If LOC_TYPE = "4" Then
                Call GForm_DESIGN("DesSalCR", "DesSalCR", Me, 1)
                Call GDataGV_PREPARE("DesSalCR", "DesSalCR", Me, DGV1, "تجهيز شبكة ألمبيعات ألاجله", "102")
                GRB12.Visible = False

            ElseIf LOC_TYPE = "5" Then
                Call GForm_DESIGN("DesSalCR05", "DesSalCR05", Me, 1)
                Call GDataGV_PREPARE("DesSalCR05", "DesSalCR05", Me, DGV1, "تجهيز شبكة ألمبيعات ألاجله", "102")
                ' Lists distinct unlinked documents (SalDocRelate = 0) whose CODE2 is the type
                ' joined to the location number, so type "5" with location "3" matches '53'.
                Call FILL_cmbbox01("", "Select Distinct DocNo From MntOrd" & Trim(Brn_NO) & " WHERE SalDocRelate = 0 And CODE2 = '" & Trim(LOC_TYPE & GetLocNo(LOC_TYPE)) & "' ", "DocNo", CmbWrkImp)
                GRB12.Visible = True
                ChkImpWrkCar.Checked = False
                CmbWrkImp.Enabled = False
                BtnWrkImp.Enabled = False

            End If
            DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Visual styles must be off, or the grid ignores the header BackColor below; every
            ' header shares one style object.
            DGV1.EnableHeadersVisualStyles = False
            Dim CellStyle As New DataGridViewCellStyle()
            CellStyle.BackColor = Color.LightBlue
            For I As Integer = 0 To DGV1.ColumnCount - 1
                DGV1.Columns(I).HeaderCell.Style = CellStyle
            Next

            ' Always read from DesSalCR.Mdb, even when the DesSalCR05 layout was applied.
            c1_69_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesSalCR.Mdb", "DesSalCR")
            C1.Visible = 0
            CmbCurrency.Visible = 0
            ' Assigning 0 to these Boolean properties sets them to False.
            If BtnDelete.Enabled = True Then
                BtnDelete.Enabled = 0
            End If
            If BtnSave.Enabled = True Then
                BtnSave.Enabled = 0
            End If
            LOCK_OBJECTS()
            CombNo.Visible = 0
            BDN.Visible = 0
            BUP.Visible = 0
            BtnSearch.Visible = False
            BtnImpData.Visible = False
            Call PrepareDGVPopMenu(0)
            form6list = 6
            form15list = 401
            form27list = 4
            windno(69) = 1
            ' Lets the form see key presses before the focused control does.
            KeyPreview = True
            Call ButonsSize()
            curr_items(CmbCurrency)
            If LANG = 0 Then
                ' Both languages use the same filters and differ only in the display column (Dname
                ' or Dname2). For any other LANG, both combos stay empty.
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And  DACC_TYPE2 = '3'   And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbCustName)
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '3' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbSalesAcc)
            ElseIf LANG = 1 Then
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And  DACC_TYPE2 = '3'   And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbCustName)
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '3' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbSalesAcc)
            End If
            Call FillCostCenters(CmbCostCenter)
            Call FILL_SalesMan(CmbSalesMan, Brn_NO)
            Call FILL_Designer(CmbDsnerName, Brn_NO)
            RdDlvryOk.Checked = True
            Dim txtleng As String = ""

            ' Only MaskedTextBoxes placed directly in a top-level GroupBox get the GotFocus
            ' handler; deeper or ungrouped ones do not.
            For Each c_Ctrl As Control In Me.Controls
                If TypeOf c_Ctrl Is GroupBox Then
                    For Each Ctrl As Control In c_Ctrl.Controls
                        If TypeOf Ctrl Is MaskedTextBox Then
                            AddHandler DirectCast(Ctrl, MaskedTextBox).GotFocus, AddressOf txtTextChanged
                        End If
                    Next
                End If
            Next


            ' Index 0 is always the percentage entry and index 1 the amount entry, in either
            ' language.
            If LANG = 0 Then
                Me.CmbDiscType.Items.Add("نسبة الخصم ")
                Me.CmbDiscType.Items.Add("مبلغ الخصم ")
            ElseIf LANG = 1 Then
                Me.CmbDiscType.Items.Add("Discount Percentage")
                Me.CmbDiscType.Items.Add("Discount Amount")
            End If

            ChkRcptDoc.Checked = False
            If ScreenFit Then
                Dim obj_FormResizer As New FormResizer
                ' Scales the controls from the 1024 by 768 size passed here.
                obj_FormResizer.ResizeForm(Me, 1024, 768)
            End If

            Call F69Validty()
            Call CheckChange()
            Cursor = Cursors.Arrow

            ' Created only after all controls are configured, so binding sees the final control
            ' set.
            worker = New controlHandler()
            worker.bindControls()
            worker.deselectAll()

            ' Both flags are cleared first and then passed to AccUserFix, so a missing digit in
            ' its result leaves them False.
            Fix691Acc = False
            Fix692Acc = False
            Dim y4 As String = ""
            y4 = AccUserFix(1, Fix691Acc, TxtCustNo, CmbCustName, Fix692Acc, LblSalesAccNo, CmbSalesAcc, False)
            ' Digit 1 of the result fixes the customer account and digit 2 the sales account, so
            ' "10" sets only Fix691Acc.
            If Val(Mid(Trim(y4), 1, 1)) = 1 Then
                Fix691Acc = True
            End If
            If Val(Mid(Trim(y4), 2, 1)) = 1 Then
                Fix692Acc = True
            End If

        Catch ex As Exception
            Dim currentMethod As System.Reflection.MethodBase = System.Reflection.MethodInfo.GetCurrentMethod()
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(currentMethod.Name.ToString), "", Err.Number, Trim((Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1))))
        End Try

    End Sub
End Class
