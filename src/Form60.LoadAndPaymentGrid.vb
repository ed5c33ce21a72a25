' Sets up a sales-entry form when it loads: it picks a screen design by location type, prepares
' and styles the main grid DGV1, fills the lookup combos and builds a payment-method grid (DGV801)
' from the branch's PayPrep table. The load handler calls dgv608_Prep before FillDgv608, because
' the fill writes cells 0 to 16 by index and needs the 17 columns the prep creates. Form601CtrlDsn
' applies stored per-control appearance rows (Task '101' in DesSalCa) to controls found by name,
' moves a progress bar on MDIParent1 and records how long it took. Everything leans on shared
' globals such as LOC_TYPE, LANG, Brn_NO and SqlProviderStr.
Imports System.Data.OleDb
Partial Public Class Form60
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order matters: messages come first, then the design chosen by LOC_TYPE. A LOC_TYPE other
    ''' than "4" or "5" skips both GForm_DESIGN and GDataGV_PREPARE, so DGV1 keeps only the columns
    ''' it already had.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        msges()
        ' Location type "4" uses the DesSalCA design and hides the GRB9 group, since that type has
        ' no work-order import.
        If LOC_TYPE = "4" Then
            GRB9.Visible = False
            GForm_DESIGN("DesSalCA", "DesSalCA", Me, 1)
            GDataGV_PREPARE("DesSalCA", "DesSalCA", Me, DGV1, "تجهيز شبكة ألمبيعات النقدية", "102")
        ElseIf LOC_TYPE = "5" Then
            ' Location type "5" uses the DesSalCA05 design and shows GRB9, the group that imports
            ' a work order into the sale.
            GForm_DESIGN("DesSalCA05", "DesSalCA05", Me, 1)
            GDataGV_PREPARE("DesSalCA05", "DesSalCA05", Me, DGV1, "تجهيز شبكة ألمبيعات النقدية", "102")
            ' The MntOrd table name is joined with the trimmed branch number. Only DocNo values
            ' with SalDocRelate = 0 are listed, and CODE2 must match the location type followed by
            ' its number, so type "5" with location number "3" matches CODE2 = '53'.
            FILL_cmbbox01("", "Select Distinct DocNo From MntOrd" & Trim(Brn_NO) & " WHERE SalDocRelate = 0 And CODE2 = '" & Trim(LOC_TYPE & GetLocNo(LOC_TYPE)) & "' ", "DocNo", CmbWrkImp)
            GRB9.Visible = True
            ' The import check box starts unchecked and its combo and button start disabled.
            ' Nothing in this handler enables them.
            ChkImpWrkCar.Checked = False
            CmbWrkImp.Enabled = False
            BtnWrkImp.Enabled = False
        End If
        'DGV1
        DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Visual styles are turned off on the headers because WinForms ignores a header BackColor
        ' while they are on; without this the light blue set below would not show.
        DGV1.EnableHeadersVisualStyles = False
        Dim DGVCellStyle16 As New DataGridViewCellStyle : DGVCellStyle16.BackColor = Color.LightBlue
        ' One style object is shared by every header cell. It covers only the columns that exist
        ' at this point, which are the ones GDataGV_PREPARE created.
        For u As Integer = 0 To DGV1.ColumnCount - 1 : DGV1.Columns.Item(u).HeaderCell.Style = DGVCellStyle16 : Next
        ' The column maximum lengths are read from the DesSalCR design file under DES_PATH and
        ' kept in c1_60_MaxLen.
        c1_60_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesSalCR.Mdb", "DesSalCR")
        C1.Visible = False : CmbCurrency.Visible = False
        ' Delete and Save start disabled on a freshly loaded form.
        If BtnDelete.Enabled Then BtnDelete.Enabled = False
        If BtnSave.Enabled Then BtnSave.Enabled = False
        LOCK_OBJECTS()
        CombNo.Visible = False : BDN.Visible = False : BUP.Visible = False : BtnSearch.Visible = False : BtnImpData.Visible = False
        PrepareDGVPopMenu(0) : form6list = 6 : form15list = 401 : form27list = 4
        windno(60) = 1
        ' KeyPreview lets the form see key presses before the focused control does.
        KeyPreview = True
        ButonsSize() : curr_items(CmbCurrency)
        ' LANG 0 (the Arabic interface, as the Arabic captions show) fills the combos from column
        ' Dname, and LANG 1 from Dname2. Any other LANG leaves both combos empty. Customers are
        ' rows with DACC_TYPE0 '1', DACC_TYPE '1' and DACC_TYPE2 '1' or '2'; sales accounts have
        ' DACC_TYPE0 '3'. Both lists are non-secondary accounts ordered by DNum.
        If LANG = 0 Then
            FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '2' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbCustName)
            FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO &
                        "  Where DACC_TYPE0 = '3' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbSalesAcc)
        ElseIf LANG = 1 Then
            FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & "  Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '2' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbCustName)
            FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & "  Where DACC_TYPE0 = '3' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbSalesAcc)
        End If
        Call FillCostCenters(CmbCostCenter)
        FILL_SalesMan(CmbSalesMan, Brn_NO)
        FILL_Designer(CmbDsnerName, Brn_NO)
        RdDlvryOk.Checked = True
        ' txt is reused further down to hold the result of AccUserFix.
        Dim ctrl As Control, ctl As Control, txt As String = ""
        ' Only MaskedTextBoxes that sit directly inside a top-level GroupBox get the GotFocus
        ' handler. Boxes placed directly on the form, or nested one level deeper, are not wired.
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is GroupBox Then
                For Each ctl In ctrl.Controls
                    If TypeOf ctl Is MaskedTextBox Then
                        AddHandler ctl.GotFocus, AddressOf txtTextChanged
                    End If
                Next
            End If
        Next
        ' Both languages add the items in the same order, percentage at index 0 and amount at
        ' index 1.
        If LANG = 0 Then
            CmbDiscType.Items.Add("نسبة الخصم ")
            CmbDiscType.Items.Add("مبلغ الخصم ")
        ElseIf LANG = 1 Then
            CmbDiscType.Items.Add("Discount Percentage")
            CmbDiscType.Items.Add("Discount Amount")
        End If
        ' worker binds the form's controls for move/resize handling and then clears any selection.
        worker = New MoveResizeControl.controlHandler
        worker.bindControls()
        worker.deselectAll()
        ChkRcptDoc.Checked = False
        ' Resizing happens only when ScreenFit is set, and it scales from a 1024x768 design size.
        If ScreenFit Then Dim resizer As New FormResizer : resizer.ResizeForm(Me, 1024, 768)
        F60Validty() : CheckChange()
        Cursor = Cursors.Arrow
        Button2.Visible = False
        ' Both flags are reset before AccUserFix runs, and its returned string decides them. A '1'
        ' in the first character fixes the customer account and a '1' in the second fixes the
        ' sales account. For example, "10" sets Fix601Acc True and leaves Fix602Acc False. An
        ' empty result gives Val("") = 0, so both flags stay False.
        Fix601Acc = False : Fix602Acc = False
        txt = AccUserFix(0, Fix601Acc, TxtCustNo, CmbCustName, Fix602Acc, LblSalesAccNo, CmbSalesAcc, False)
        If Val(Mid(Trim(txt), 1, 1)) = 1 Then Fix601Acc = True
        If Val(Mid(Trim(txt), 2, 1)) = 1 Then Fix602Acc = True
        ' The payment grid is built only when DGV801 is visible at this point. Otherwise its
        ' columns are cleared, so nothing can later index into them.
        If DGV801.Visible Then
            dgv608_Prep() : FillDgv608()
            With Me
                For g As Integer = 0 To .DGV801.ColumnCount - 1
                    ' Turning sorting off stops users from reordering rows by clicking a header.
                    .DGV801.Columns(g).SortMode = DataGridViewColumnSortMode.NotSortable
                Next
            End With
        Else
            DGV801.Columns.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Builds the 17 columns of the payment grid and sets their captions from LANG. Only one name
    ''' column and the amount column stay visible; the rest hold account, commission, tax and ID
    ''' data for each row.
    ''' </summary>
    Private Sub dgv608_Prep()
        Try
            ' Setting ColumnCount creates columns 0 to 16, the exact indexes FillDgv608 writes to.
            DGV801.ColumnCount = 17
            ' One name column is hidden depending on the language: LANG 0 hides the English name
            ' (column 1) and LANG 1 hides the Arabic name (column 0).
            If LANG = 0 Then
                DGV801.Columns(1).Visible = False
            ElseIf LANG = 1 Then
                DGV801.Columns(0).Visible = False
            End If
            If LANG = 0 Then
                DGV801.Columns(0).HeaderText = "الاسم/ع"
                DGV801.Columns(0).Width = 125
                DGV801.Columns(0).ReadOnly = True
                DGV801.Columns(1).HeaderText = "الاسم/En"
                DGV801.Columns(1).Width = 100
                DGV801.Columns(1).ReadOnly = True
                DGV801.Columns(2).HeaderText = "رقم الحساب"
                DGV801.Columns(2).Width = 85
                DGV801.Columns(2).ReadOnly = True
                DGV801.Columns(3).HeaderText = "اسم الحساب"
                DGV801.Columns(3).Width = 125
                DGV801.Columns(3).ReadOnly = True
                DGV801.Columns(4).HeaderText = "نسبة العمولة"
                DGV801.Columns(4).Width = 50
                DGV801.Columns(4).ReadOnly = True
                DGV801.Columns(5).HeaderText = "رقم ح العمولة"
                DGV801.Columns(5).Width = 85
                DGV801.Columns(5).ReadOnly = True
                DGV801.Columns(6).HeaderText = "اسم ح العمولة"
                DGV801.Columns(6).Width = 125
                DGV801.Columns(6).ReadOnly = True
                DGV801.Columns(7).HeaderText = "اقصي مبلغ"
                DGV801.Columns(7).Width = 50
                DGV801.Columns(7).ReadOnly = True
                DGV801.Columns(8).HeaderText = "نوع العملية"
                DGV801.Columns(8).Width = 125
                DGV801.Columns(8).ReadOnly = True
                DGV801.Columns(9).HeaderText = "الملاحظـات"
                DGV801.Columns(9).Width = 50
                DGV801.Columns(9).ReadOnly = True
                DGV801.Columns(10).HeaderText = "الكود"
                DGV801.Columns(10).Width = 50
                DGV801.Columns(10).ReadOnly = True
                DGV801.Columns(11).HeaderText = "الضريبة"
                DGV801.Columns(11).Width = 100
                DGV801.Columns(11).ReadOnly = True
                DGV801.Columns(12).HeaderText = "ح الضريبة"
                DGV801.Columns(12).Width = 85
                DGV801.Columns(12).ReadOnly = True
                DGV801.Columns(13).HeaderText = "اسم ح الضريبة"
                DGV801.Columns(13).Width = 100
                DGV801.Columns(13).ReadOnly = True
                DGV801.Columns(14).HeaderText = "نسبة الضريبة"
                DGV801.Columns(14).Width = 100
                DGV801.Columns(14).ReadOnly = True
                DGV801.Columns(15).HeaderText = "المبلغ"
                DGV801.Columns(15).Width = 85
                ' The amount column keeps index 15 but is shown at display position 2, next to the
                ' name. It is one of the only two editable columns.
                DGV801.Columns(15).DisplayIndex = 2
                DGV801.Columns(15).ReadOnly = False
                DGV801.Columns(16).HeaderText = "رقم المرجع"
                DGV801.Columns(16).Width = 30
                DGV801.Columns(16).ReadOnly = False
            ElseIf LANG = 1 Then
                DGV801.Columns(0).HeaderText = "Name/Ar"
                DGV801.Columns(0).Width = 125
                DGV801.Columns(0).ReadOnly = True
                DGV801.Columns(1).HeaderText = "Name/En"
                DGV801.Columns(1).Width = 100
                DGV801.Columns(1).ReadOnly = True
                DGV801.Columns(2).HeaderText = "account number"
                DGV801.Columns(2).Width = 85
                DGV801.Columns(2).ReadOnly = True
                DGV801.Columns(3).HeaderText = "Account name"
                DGV801.Columns(3).Width = 125
                DGV801.Columns(3).ReadOnly = True
                DGV801.Columns(4).HeaderText = "Commission rate"
                DGV801.Columns(4).Width = 50
                DGV801.Columns(4).ReadOnly = True
                DGV801.Columns(5).HeaderText = "Commission Acc. number"
                DGV801.Columns(5).Width = 85
                DGV801.Columns(5).ReadOnly = True
                DGV801.Columns(6).HeaderText = "Commission Acc. Name"
                DGV801.Columns(6).Width = 125
                DGV801.Columns(6).ReadOnly = True
                DGV801.Columns(7).HeaderText = "Maximum amount"
                DGV801.Columns(7).Width = 50
                DGV801.Columns(7).ReadOnly = True
                DGV801.Columns(8).HeaderText = "Operation Type"
                DGV801.Columns(8).Width = 125
                DGV801.Columns(8).ReadOnly = True
                DGV801.Columns(9).HeaderText = "Notes"
                DGV801.Columns(9).Width = 50
                DGV801.Columns(9).ReadOnly = True
                DGV801.Columns(10).HeaderText = "Code"
                DGV801.Columns(10).Width = 50
                DGV801.Columns(10).ReadOnly = True
                DGV801.Columns(11).HeaderText = "Tax"
                DGV801.Columns(11).Width = 100
                DGV801.Columns(11).ReadOnly = True
                DGV801.Columns(12).HeaderText = "Tax Acc."
                DGV801.Columns(12).Width = 85
                DGV801.Columns(12).ReadOnly = True
                DGV801.Columns(13).HeaderText = "Vat Acc. Name"
                DGV801.Columns(13).Width = 100
                DGV801.Columns(13).ReadOnly = True
                DGV801.Columns(14).HeaderText = "Tax rate"
                DGV801.Columns(14).Width = 100
                DGV801.Columns(14).ReadOnly = True
                DGV801.Columns(15).HeaderText = "the amount"
                DGV801.Columns(15).Width = 85
                DGV801.Columns(15).DisplayIndex = 2
                DGV801.Columns(15).ReadOnly = False
                DGV801.Columns(16).HeaderText = "ref. number"
                DGV801.Columns(16).Width = 30
                DGV801.Columns(16).ReadOnly = False
            End If
            ' Columns 2 to 16 are hidden except 15, so users see one name and the amount. Column
            ' 16 is editable but hidden; it carries the PayPrep ID of each row.
            For oi As Integer = 2 To 16
                If oi <> 15 Then
                    DGV801.Columns(oi).Visible = False
                End If
            Next
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number,
                       Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) _
                       - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Loads every row of the branch's PayPrep table into DGV801 by cell index, so dgv608_Prep must
    ''' have created the columns first.
    ''' </summary>
    Private Sub FillDgv608()
        Try
            ' The objects declared here are replaced on the next lines before they are used.
            Dim SqlConnection1 As New OleDb.OleDbConnection, SQLDataAdapter1 As New OleDb.OleDbDataAdapter, DTB01 As New DataTable
            SqlConnection1 = New OleDb.OleDbConnection(SqlProviderStr)
            SQLDataAdapter1 = New OleDb.OleDbDataAdapter("SELECT * FROM PayPrep" & Brn_NO, SqlConnection1)
            DTB01 = New DataTable("CustTbl")
            SQLDataAdapter1.Fill(DTB01)
            If DTB01.Rows.Count > 0 Then
                ' RowCount matches the row count of the table. A row whose PayArName is blank
                ' keeps its cells empty, so the grid can show blank lines.
                DGV801.RowCount = DTB01.Rows.Count
                For YC As Integer = 0 To DTB01.Rows.Count - 1
                    If Trim(DTB01.Rows(YC).Item("PayArName").ToString) <> "" Then
                        DGV801.Rows(YC).Cells(0).Value = DTB01.Rows(YC).Item("PayArName").ToString
                        DGV801.Rows(YC).Cells(1).Value = DTB01.Rows(YC).Item("PayEnName").ToString
                        DGV801.Rows(YC).Cells(2).Value = DTB01.Rows(YC).Item("PayAccno").ToString
                        DGV801.Rows(YC).Cells(3).Value = DTB01.Rows(YC).Item("PayAccName").ToString
                        ' PayPer and PayMaxAmnt are copied as raw values rather than strings, so a
                        ' database null stays DBNull in the cell.
                        DGV801.Rows(YC).Cells(4).Value = DTB01.Rows(YC).Item("PayPer")
                        DGV801.Rows(YC).Cells(5).Value = DTB01.Rows(YC).Item("CommAccno").ToString
                        DGV801.Rows(YC).Cells(6).Value = DTB01.Rows(YC).Item("CommAccName").ToString
                        DGV801.Rows(YC).Cells(7).Value = DTB01.Rows(YC).Item("PayMaxAmnt")
                        DGV801.Rows(YC).Cells(8).Value = DTB01.Rows(YC).Item("PayTypeName").ToString
                        DGV801.Rows(YC).Cells(9).Value = DTB01.Rows(YC).Item("Paynotes").ToString
                        ' The tax cells 10 to 14 are filled only when VatRelate is true; otherwise
                        ' they stay empty.
                        If DTB01.Rows(YC).Item("VatRelate") = True Then
                            DGV801.Rows(YC).Cells(10).Value = DTB01.Rows(YC).Item("VatClass").ToString
                            DGV801.Rows(YC).Cells(11).Value = DTB01.Rows(YC).Item("VatClassName").ToString
                            DGV801.Rows(YC).Cells(12).Value = DTB01.Rows(YC).Item("VatAccno").ToString
                            DGV801.Rows(YC).Cells(13).Value = DTB01.Rows(YC).Item("VatAccName").ToString
                            DGV801.Rows(YC).Cells(14).Value = DTB01.Rows(YC).Item("VatPer")
                        End If
                        ' Column 16 ties the grid row back to its PayPrep record through the ID.
                        DGV801.Rows(YC).Cells(16).Value = DTB01.Rows(YC).Item("ID")
                    End If
                Next
            End If
            DTB01.Clear() : SQLDataAdapter1.Dispose() : SqlConnection1.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number,
                       Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) _
                       - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Applies font, size, position, colors, visibility, caption and alignment to each control
    ''' named in the DesSalCa rows with Task '101'. start_time and stop_time frame the run, and
    ''' their difference goes into elapsed_time.
    ''' </summary>
    Private Sub Form601CtrlDsn()
        start_time = Now()
        ' The defaults are regular Tahoma 9. OBJCTRL has no declared type, so late binding allows
        ' ReadOnly and TEXTALIGN, which Control lacks. A matched control without those properties
        ' fails at run time.
        Dim ctrlStyle As FontStyle = FontStyle.Regular, ctrlSize As Integer = 9, ctrlName As String = "Tahoma", OBJCTRL
        Dim SqlConnection1 As New OleDb.OleDbConnection, SQLDataAdapter1 As New OleDb.OleDbDataAdapter, DTB01 As New DataTable
        SqlConnection1 = New OleDb.OleDbConnection(SqlProviderStr)
        SQLDataAdapter1 = New OleDb.OleDbDataAdapter("SELECT * FROM DesSalCa where Task = '101'   ", SqlConnection1)
        DTB01 = New DataTable("CustTbl")
        SQLDataAdapter1.Fill(DTB01)
        If DTB01.Rows.Count > 0 Then
            Dim ToolTip1 As New ToolTip
            ToolTip1.AutoPopDelay = 5000
            ToolTip1.InitialDelay = 1000
            ToolTip1.ReshowDelay = 50
            ToolTip1.ShowAlways = True
            ToolTip1.ToolTipIcon = ToolTipIcon.Info
            ToolTip1.ToolTipTitle = "معلومات توضيحية"
            ToolTip1.UseAnimation = True
            MDIParent1.TPrg1.Visible = True
            ' The progress bar maximum equals the row count. It advances once per row, skipped
            ' rows included, so it ends exactly at its maximum.
            MDIParent1.TPrg1.Minimum = 0 : MDIParent1.TPrg1.Maximum = DTB01.Rows.Count : MDIParent1.TPrg1.Value = 0
            For C7 As Integer = 0 To DTB01.Rows.Count - 1
                If Trim(DTB01.Rows(C7).Item("Field").ToString) <> "" Then
                    ' The search includes nested containers and takes the first control with that
                    ' name. When no control is found the result is Nothing and the row is skipped.
                    OBJCTRL = Me.Controls.Find(Trim(DTB01.Rows(C7).Item("Field").ToString), True).FirstOrDefault
                    ctrlStyle = FontStyle.Regular
                    If OBJCTRL IsNot Nothing Then
                        ' FONTZ is used only when it is non-empty and greater than zero; otherwise
                        ' the size falls back to 9. AndAlso stops the comparison from running on
                        ' an empty value.
                        If Trim(DTB01.Rows(C7).Item("FONTZ").ToString) <> "" AndAlso DTB01.Rows(C7).Item("FONTZ") > 0 Then
                            ctrlSize = DTB01.Rows(C7).Item("FONTZ")
                        Else : ctrlSize = 9
                        End If
                        If Trim(DTB01.Rows(C7).Item("FontBold").ToString) <> "" Then
                            ' The stored FontBold value is used directly as a FontStyle, so it
                            ' holds the enum's flag number: 1 is bold, 2 italic, 3 bold plus
                            ' italic.
                            ctrlStyle = DTB01.Rows(C7).Item("FontBold")
                        Else : ctrlStyle = FontStyle.Regular
                        End If
                        If Trim(DTB01.Rows(C7).Item("TFONTNAME").ToString) <> "" Then
                            ctrlName = DTB01.Rows(C7).Item("TFONTNAME")
                        Else : ctrlName = "Tahoma"
                        End If
                        OBJCTRL.Font = New Font(ctrlName, ctrlSize, ctrlStyle)
                        If Trim(DTB01.Rows(C7).Item("HEIGHT").ToString) <> "" Then OBJCTRL.Height = DTB01.Rows(C7).Item("HEIGHT")
                        If Trim(DTB01.Rows(C7).Item("TABINDEX").ToString) <> "" Then OBJCTRL.TabIndex = DTB01.Rows(C7).Item("TABINDEX")
                        If Trim(DTB01.Rows(C7).Item("WIDTH").ToString) <> "" Then OBJCTRL.WIDTH = DTB01.Rows(C7).Item("WIDTH")
                        If Trim(DTB01.Rows(C7).Item("XTOP").ToString) <> "" Then OBJCTRL.Top = DTB01.Rows(C7).Item("XTOP")
                        ' BAKCOLOR and FORCOLOR hold a packed 32-bit ARGB integer stored as text.
                        ' It converts implicitly to the Integer overload of Color.FromArgb.
                        If Trim(DTB01.Rows(C7).Item("BAKCOLOR").ToString) <> "" Then OBJCTRL.BackColor = Color.FromArgb(DTB01.Rows(C7).Item("BAKCOLOR").ToString)
                        If Trim(DTB01.Rows(C7).Item("FORCOLOR").ToString) <> "" Then OBJCTRL.ForeColor = Color.FromArgb(DTB01.Rows(C7).Item("FORCOLOR").ToString)
                        ' Each property changes only when its column is non-empty. An empty column
                        ' keeps the control's design-time value.
                        If Trim(DTB01.Rows(C7).Item("SDIS").ToString) <> "" Then OBJCTRL.Visible = DTB01.Rows(C7).Item("SDIS")
                        If Trim(DTB01.Rows(C7).Item("ENABLE").ToString) <> "" Then OBJCTRL.Enabled = DTB01.Rows(C7).Item("ENABLE")
                        If Trim(DTB01.Rows(C7).Item("READONLY").ToString) <> "" Then OBJCTRL.ReadOnly = DTB01.Rows(C7).Item("READONLY")
                        If Trim(DTB01.Rows(C7).Item("ObjNotes").ToString) <> "" Then ToolTip1.SetToolTip(OBJCTRL, DTB01.Rows(C7).Item("ObjNotes").ToString)
                        ' HEADA replaces the control's caption text. LEFTA, RTLA and TXTALIN set
                        ' its left position, reading direction and text alignment.
                        If Trim(DTB01.Rows(C7).Item("HEADA").ToString) <> "" Then OBJCTRL.Text = DTB01.Rows(C7).Item("HEADA").ToString
                        If Trim(DTB01.Rows(C7).Item("LEFTA").ToString) <> "" Then OBJCTRL.Left = DTB01.Rows(C7).Item("LEFTA")
                        If Trim(DTB01.Rows(C7).Item("RTLA").ToString) <> "" Then OBJCTRL.RightToLeft = DTB01.Rows(C7).Item("RTLA")
                        If Trim(DTB01.Rows(C7).Item("TXTALIN").ToString) <> "" Then OBJCTRL.TEXTALIGN = DTB01.Rows(C7).Item("TXTALIN")
                    End If
                End If
                ' The bar advances even for rows without a field name or a matching control.
                MDIParent1.TPrg1.Value += 1
            Next
        End If
        DTB01.Clear() : SQLDataAdapter1.Dispose() : SqlConnection1.Close()
        stop_time = Now()
        'Calculate elapsed time.
        elapsed_time = stop_time.Subtract(start_time)
    End Sub
End Class
