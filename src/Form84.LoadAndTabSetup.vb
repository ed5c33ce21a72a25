' Form84 sets up its tab control when it loads and fills the controls on the pages it keeps.
' LOC_TYPE, then Form84Case, decide which tab pages are removed. The pages that remain are filled
' from OleDb and Access data and from item lists in the current language (LANG 0 Arabic, 1
' English). Helper routines load print document types and installed printers, show the stored
' printer and design for a chosen document type, and build picture buttons from card records. Load
' ends by wiring the input controls on each page to SomethingChanged.
Imports System.Drawing.Printing

Partial Public Class Form84
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tabs are removed first, then the kept pages are prepared, and shared setup and change wiring
    ''' run last. The case blocks set control values before SomethingChanged is attached, so those
    ''' defaults do not raise it.
    ''' </summary>
    Private Sub Form84_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With LOC_TYPE "-1", TP3 and TP7 to TP11 remain.
        If LOC_TYPE = "-1" Then
            TabControl01.TabPages.Remove(TP1)
            TabControl01.TabPages.Remove(TP2)
            TabControl01.TabPages.Remove(TP4)
            TabControl01.TabPages.Remove(TP5)
            TabControl01.TabPages.Remove(TP6)
            FillTP3Values()
        ElseIf LOC_TYPE = "0" Then
            TabControl01.TabPages.Remove(TP3)
            TabControl01.TabPages.Remove(TP4)
            TabControl01.TabPages.Remove(TP7)
            TabControl01.TabPages.Remove(TP9)
            TabControl01.TabPages.Remove(TP10)
            TabControl01.TabPages.Remove(TP11)
            ' After the six removals above, only TP1, TP2, TP5, TP6 and TP8 are left. A nonzero
            ' case keeps TP6 and TP8, and a zero case keeps TP1, TP2 and TP5.
            If Form84Case <> 0 Then
                TabControl01.TabPages.Remove(TP1)
                TabControl01.TabPages.Remove(TP2)
                TabControl01.TabPages.Remove(TP5)

            ElseIf Form84Case = 0 Then
                TabControl01.TabPages.Remove(TP6)
                TabControl01.TabPages.Remove(TP8)
            End If
            If Form84Case = 0 Then
                DGV1.Columns.Clear()
                dgv1_Prep()
                FillDgv1()
                If LANG = 0 Then
                    CmbVatType.Items.Add("ضريبة محصلة-مبيعات")
                    CmbVatType.Items.Add("ضريبة مدفوعة-مشتريات")
                ElseIf LANG = 1 Then
                    CmbVatType.Items.Add("Collected tax - sales")
                    CmbVatType.Items.Add("Tax paid-purchases")
                End If
                ' Shows the ninth column first. dgv1_Prep or FillDgv1 must have created at least
                ' nine columns, or this index fails.
                DGV1.Columns(8).DisplayIndex = 0
                CmbBrcList.Items.Clear()
            End If


            If Form84Case = 6 Then
                ' All four headers share one style object, so a change to header changes every
                ' header cell.
                DGV5.ColumnCount = 4
                If LANG = 0 Then
                    CmbStkSysType.Items.Add("جرد دوري")
                    CmbStkSysType.Items.Add("جرد مستمر")
                ElseIf LANG = 1 Then
                    CmbStkSysType.Items.Add("Periodic Inventory")
                    CmbStkSysType.Items.Add("Ongoing Inventory")
                End If
                CmbAccSselect.Visible = False
                DGV5.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
                DGV5.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                DGV5.EnableHeadersVisualStyles = False
                Dim header As New DataGridViewCellStyle()
                header.BackColor = Color.LightBlue
                For q As Integer = 0 To DGV5.ColumnCount - 1
                    DGV5.Columns(q).HeaderCell.Style = header
                Next
                ' Fills CmbLosPrftAcc with DName values from the branch's own Cod database,
                ' limited to rows matching all three account type codes.
                Call gfill_cmbbox(Trim(DATA_PATH & "\Cod" & Brn_NO & ".Mdb"), "Select DName From Cod" & Brn_NO & "  Where DAcc_Type0 = '2' And DAcc_Type = '2' And DAcc_Type2 = '13' ", "DName", CmbLosPrftAcc)
                ChkOneAcc.Visible = False
                ChkStokRelate.Visible = False
                StkTypeImportData()
                ' With Form84Case 6, TP6 is now the only page left.
                TabControl01.TabPages.Remove(TP8)
            End If


            If Form84Case = 8 Then
                CmbPayType.Items.Clear()
                If LANG = 0 Then
                    CmbPayType.Items.Add("دفع نقدي")
                Else
                    CmbPayType.Items.Add("cash Pay")
                End If
                Cmb08VatClass.Items.Clear()
                If LANG = 0 Then
                    Cmb08VatClass.Items.Add("مشتريات ضريبية")
                    Cmb08VatClass.Items.Add("استيراد جمارك")
                    Cmb08VatClass.Items.Add("استيراد احتساب عكسي")
                    Cmb08VatClass.Items.Add("مشتريات صفرية")
                    Cmb08VatClass.Items.Add("مشتريات معفاه")
                ElseIf LANG = 1 Then
                    Cmb08VatClass.Items.Add("Tax purchases")
                    Cmb08VatClass.Items.Add("Import Customs")
                    Cmb08VatClass.Items.Add("Reverse Count Import")
                    Cmb08VatClass.Items.Add("Zero purchases")
                    Cmb08VatClass.Items.Add("Exempt purchases")
                End If
                dgv08_Prep()
                FillDgv08()
                ' With Form84Case 8, TP8 is now the only page left.
                TabControl01.TabPages.Remove(TP6)
            End If
        ElseIf LOC_TYPE = "4" Then
            ' This leaves TP4, TP7, TP9, TP10 and TP11. Case 0 keeps all five, case 4 keeps only
            ' TP4, case 7 drops TP4, and cases 10 and 11 keep TP10 and TP11.
            TabControl01.TabPages.Remove(TP1)
            TabControl01.TabPages.Remove(TP2)
            TabControl01.TabPages.Remove(TP3)
            TabControl01.TabPages.Remove(TP5)
            TabControl01.TabPages.Remove(TP6)
            TabControl01.TabPages.Remove(TP8)
            If Form84Case = 0 Then
                Cmb11Prnters.Items.Clear()
                ' Cmb11Prnters is cleared before this call because PrintPrepOpen only appends
                ' printers.
                Call PrintPrepOpen()
                Cmb11PrntDes.Items.Clear()
                Lbl11DocNo.Text = ""
                Chk11Cashier.Visible = False
            End If
            If Form84Case = 4 Then
                ' Lists every installed font family name, so the default font typed in below can
                ' be picked from the list.
                Dim installedFontCollection As New System.Drawing.Text.InstalledFontCollection
                Dim fontFamilies() As System.Drawing.FontFamily = installedFontCollection.Families
                For Each ff As System.Drawing.FontFamily In fontFamilies
                    CmbFontName.Items.Add(ff.Name)
                Next

                Call GFILL_cmbbox(DATA_PATH & "\DsnLst.mdb", "Select * from DsnLst Where DesType = 'BRC' order by DesNum ASC ", "DesName", CmbBrcList)
                Call InstListPrints(CmbInstPrnts)
                ' Nothing is selected after filling, so no printer is chosen by default.
                CmbInstPrnts.SelectedIndex = -1
                CmbFontName.Text = "Microsoft Sans Serif"
                CmbFontSize.Text = "9"
                CmbFontStyle.Text = "Normal"
                TabControl01.TabPages.Remove(TP7)
                TabControl01.TabPages.Remove(TP9)
                TabControl01.TabPages.Remove(TP10)
                TabControl01.TabPages.Remove(TP11)

            ElseIf Form84Case = 7 Then
                TabControl01.TabPages.Remove(TP4)
                PRG7.Visible = False
                Dim ChkBOx73 As New CheckBox
                Dim CNT7 As OleDb.OleDbConnection = New OleDb.OleDbConnection
                Dim DAD7 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
                Dim DTT7 As DataTable = New DataTable
                CNT7 = New OleDb.OleDbConnection(SqlProviderStr)
                ' Reads each unposted document of original type 033 from the branch's purchase
                ' table once, in document-number order.
                DAD7 = New OleDb.OleDbDataAdapter("Select distinct  Onumber , GDocRef , GDocNotes  FROM SecPurInv" & Brn_NO & " WHERE OriFTYPE = '033' And Posted <> 1 order by Onumber ASC ", CNT7)
                DTT7 = New DataTable("Descust")
                DAD7.Fill(DTT7)
                If DTT7.Rows.Count > 0 Then
                    For i7 = 0 To DTT7.Rows.Count - 1

                        ' Each row becomes its own checkbox, and the reused variable only points
                        ' to the newest one.
                        ChkBOx73 = New CheckBox
                        ' The document number becomes the checkbox name, so a checked box can be
                        ' matched back to its document.
                        ChkBOx73.Name = DTT7.Rows(i7)("ONumber")
                        ChkBOx73.Text = DTT7.Rows(i7)("GDocRef") & "    " & DTT7.Rows(i7)("GDocNotes")
                        ChkBOx73.Width = GRB71.Width - 10
                        ChkBOx73.Height = 20
                        ChkBOx73.Left = 5
                        ' Both branches give the same result when the group is empty. Each
                        ' existing child, including any that are not from this loop, pushes the
                        ' box down 30 px. With two boxes already there, the third gets Top 23 + 60
                        ' = 83.
                        If GRB71.Controls.Count = 0 Then
                            ChkBOx73.Top = 23
                        Else
                            ChkBOx73.Top = 23 + 30 * GRB71.Controls.Count
                        End If
                        ChkBOx73.Font = New Font("Arial", 10, FontStyle.Regular)
                        GRB71.Controls.Add(ChkBOx73)
                        ' Checking a box tints it through ChkStokRelate_CheckedChanged.
                        AddHandler ChkBOx73.CheckedChanged, AddressOf ChkStokRelate_CheckedChanged
                    Next
                End If
                ' The adapter and connection are released once the rows have become checkboxes.
                DTT7.Clear()
                DAD7.Dispose()
                CNT7.Close()

                Call GFILL_cmbbox(Trim(DATA_PATH & "\Wshow.mdb"), "Select * From Wshow Where Ftype = '4' And Bran = '" & Brn_NO & "' ", "Name", CmbWhsName)

                RdOpenBlnce.Checked = True
                RDALL.Checked = True
                ' The end date starts at the current date and time.
                Msk09TO.Text = Now
            ElseIf Form84Case = 10 Then
                TabControl01.TabPages.Remove(TP7)
                TabControl01.TabPages.Remove(TP9)
                TabControl01.TabPages.Remove(TP4)
                FLP10Cont.AutoScroll = True
                ' FLP10Cont gets one picture button per card record.
                AddItems()
            ElseIf Form84Case = 11 Then
                TabControl01.TabPages.Remove(TP7)
                TabControl01.TabPages.Remove(TP9)
                TabControl01.TabPages.Remove(TP4)
                Chk11Cashier.Visible = False
            End If

        End If
        ' On every path, item selection starts off, with the number read-only and the select
        ' button disabled.
        ChkItm.Checked = False
        TxtItmNo.ReadOnly = True
        BtnSelectItm.Enabled = False
        ' Mono does not show the page that moves into the place of a removed selected page, so the
        ' page left selected is shown here.
        TabControl01.SelectedTab.Show()
        windno(84) = 1
        EngDes()
        IportRepsData()
        ' Only direct children of each tab page are wired. Controls inside a group box or panel on
        ' a page are not reached, so the checkboxes added to GRB71 never call SomethingChanged.
        For Each c As Control In Me.Controls
            If TypeOf (c) Is TabControl Then
                For Each T As Control In c.Controls
                    If TypeOf (T) Is TabPage Then
                        For Each TT As Control In T.Controls
                            If TypeOf (TT) Is CheckBox Then
                                AddHandler CType(TT, CheckBox).CheckedChanged, AddressOf SomethingChanged
                            ElseIf TypeOf (TT) Is RadioButton Then
                                AddHandler CType(TT, RadioButton).CheckedChanged, AddressOf SomethingChanged
                            ElseIf TypeOf (TT) Is TextBox Then
                                AddHandler CType(TT, TextBox).TextChanged, AddressOf SomethingChanged
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Loads the document names for the current language from PrntPrep, ordered by DesType. Rows
    ''' with a blank DesType or a blank name for that language are skipped. The installed printers
    ''' are then appended to Cmb11Prnters.
    ''' </summary>
    Private Sub PrintPrepOpen()
        Dim CNT5 As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim DAD5 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        Dim DTT5 As DataTable = New DataTable
        CNT5 = New OleDb.OleDbConnection(SqlProviderStr)
        DAD5 = New OleDb.OleDbDataAdapter("Select * From PrntPrep Order By DesType ASC", CNT5)
        DTT5 = New DataTable("CustTbl")
        DAD5.Fill(DTT5)
        ' Cmb11DocType is cleared only when PrntPrep has rows, so an empty table leaves its
        ' earlier items in place.
        If DTT5.Rows.Count > 0 Then
            Cmb11DocType.Items.Clear()
            For i5 = 0 To DTT5.Rows.Count - 1
                If Trim(DTT5.Rows(i5)("DesType").ToString) <> "" Then
                    If LANG = 0 Then
                        If Trim(DTT5.Rows(i5)("DocNameAr").ToString) <> "" Then
                            Cmb11DocType.Items.Add(Trim(DTT5.Rows(i5)("DocNameAr").ToString))
                        End If
                    ElseIf LANG = 1 Then
                        If Trim(DTT5.Rows(i5)("DocNameEn").ToString) <> "" Then
                            Cmb11DocType.Items.Add(Trim(DTT5.Rows(i5)("DocNameEn").ToString))
                        End If
                    End If
                End If
            Next
        End If
        DTT5.Clear()
        DAD5.Dispose()
        CNT5.Close()
        For Each pkInstalledPrinters As String In PrinterSettings.InstalledPrinters
            Cmb11Prnters.Items.Add(pkInstalledPrinters)
        Next
    End Sub

    ''' <summary>
    ''' The document type is looked up through the name column for the current language. Its designs
    ''' are loaded next, and then the stored current printer and design are written into the boxes.
    ''' </summary>
    Private Sub Cmb11DocType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb11DocType.SelectedIndexChanged
        Cmb11Prnters.Text = ""
        Cmb11PrntDes.Text = ""
        Lbl11DocNo.Text = ""
        Chk11Cashier.Visible = False
        Chk11Cashier.Checked = False
        ' Adds a timestamp so each new selection is visible in the info label.
        Lbl11Info.Text = " New Step At .. " & Now


        If LANG = 0 Then
            ' Single quotes in the selected name are doubled, so a name such as O'Brien stays
            ' inside the SQL string literal.
            Lbl11DocNo.Text = GetGeneralString(Trim(Application.StartupPath & "\Data\DsnLst.mdb"), " DsnLst ", "select * from PrntPrep WHere DocNameAr = '" & Replace(Trim(Cmb11DocType.Text), "'", "''") & "' ", "DesType")
            Cmb11PrntDes.Items.Clear()
            ' This query uses the DesType placed in Lbl11DocNo just above, so the lookup must run
            ' first.
            Call GFILL_cmbbox(Trim(Application.StartupPath & "\Data\DsnLst.mdb"), "select * from DsnLst WHere DesType = '" & Replace(Trim(Lbl11DocNo.Text), "'", "''") & "' ", "DesName", Cmb11PrntDes)
            Cmb11PrntDes.SelectedIndex = -1

            Cmb11Prnters.Text = GetGeneralString(Trim(Application.StartupPath & "\Data\DsnLst.mdb"), " PrntPrep ", "select * from PrntPrep WHere DocNameAr = '" & Replace(Trim(Cmb11DocType.Text), "'", "''") & "' ", "CurrPrnter")
            Cmb11PrntDes.Text = GetGeneralString(Trim(Application.StartupPath & "\Data\DsnLst.mdb"), " PrntPrep ", "select * from PrntPrep WHere DocNameAr = '" & Replace(Trim(Cmb11DocType.Text), "'", "''") & "' ", "CurrDes")

        ElseIf LANG = 1 Then
            Lbl11DocNo.Text = GetGeneralString(Trim(Application.StartupPath & "\Data\DsnLst.mdb"), " DsnLst ", "select * from PrntPrep WHere DocNameEn = '" & Replace(Trim(Cmb11DocType.Text), "'", "''") & "' ", "DesType")
            Cmb11PrntDes.Items.Clear()
            Call GFILL_cmbbox(Trim(Application.StartupPath & "\Data\DsnLst.mdb"), "select * from DsnLst WHere DesType = '" & Replace(Trim(Lbl11DocNo.Text), "'", "''") & "' ", "DesName", Cmb11PrntDes)
            Cmb11PrntDes.SelectedIndex = -1
            Cmb11Prnters.Text = GetGeneralString(Trim(Application.StartupPath & "\Data\DsnLst.mdb"), " PrntPrep ", "select * from PrntPrep WHere DocNameEn = '" & Replace(Trim(Cmb11DocType.Text), "'", "''") & "' ", "CurrPrnter")
            Cmb11PrntDes.Text = GetGeneralString(Trim(Application.StartupPath & "\Data\DsnLst.mdb"), " PrntPrep ", "select * from PrntPrep WHere DocNameEn = '" & Replace(Trim(Cmb11DocType.Text), "'", "''") & "' ", "CurrDes")
        End If
        ' The cashier option appears only for document type 003.
        If Lbl11DocNo.Text = "003" Then
            Chk11Cashier.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Makes a 100×100 button for each DefCard row of type 4702 that has a non-blank Name, in ID
    ''' order. The caption is Name for LANG 0 and Address for LANG 1.
    ''' </summary>
    Private Sub AddItems()
        Dim CNT5 As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim DAD5 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        Dim DTT5 As DataTable = New DataTable
        CNT5 = New OleDb.OleDbConnection(SqlProviderStr)

        DAD5 = New OleDb.OleDbDataAdapter("Select * From DefCard" & Brn_NO & " Where FType = '4702' Order By ID ASC", CNT5)
        DTT5 = New DataTable("CustTbl")
        DAD5.Fill(DTT5)

        If DTT5.Rows.Count > 0 Then
            Dim Btn5 As New Button
            ' Existing buttons are removed only when records were found, so an empty query keeps
            ' the old buttons.
            FLP10Cont.Controls.Clear()
            For i5 = 0 To DTT5.Rows.Count - 1
                If Trim(DTT5.Rows(i5)("Name").ToString) <> "" Then
                    Btn5 = New Button
                    Btn5.Name = Trim(DTT5.Rows(i5)("Name").ToString)
                    Btn5.ForeColor = Color.BlueViolet
                    Btn5.ImageAlign = ContentAlignment.TopCenter
                    Btn5.Margin = New Padding(1, 1, 1, 1)
                    ' This size is a placeholder, because Height and Width below overwrite it.
                    Btn5.Size = New System.Drawing.Size(10, 10)
                    If LANG = 0 Then
                        Btn5.Text = Trim(DTT5.Rows(i5)("Name").ToString)
                    ElseIf LANG = 1 Then
                        Btn5.Text = Trim(DTT5.Rows(i5)("Address").ToString)
                    End If
                    Btn5.TextAlign = ContentAlignment.BottomCenter
                    Btn5.Font = New Font("Arial", 7, FontStyle.Bold)
                    Btn5.Height = 100
                    Btn5.Width = 100
                    ' A picture is loaded only if the stored path exists, and otherwise the button
                    ' has text only.
                    If System.IO.File.Exists(Trim(Trim(DTT5.Rows(i5)("TPhotoPath").ToString))) Then

                        Dim bmpt5 As Bitmap = New Bitmap(Trim(Trim(DTT5.Rows(i5)("TPhotoPath").ToString)))
                        ' The thumbnail is 100×80, leaving the bottom 20 px for the bottom-aligned
                        ' caption. The source is disposed right away because a Bitmap opened from
                        ' a file keeps that file open until disposed.
                        Dim ThumbNailimage11 As Bitmap = New Bitmap(bmpt5, Btn5.Width, Btn5.Height - 20)
                        bmpt5.Dispose()

                        Btn5.Image = ThumbNailimage11
                        ThumbNailimage11 = Nothing
                    End If

                    Btn5.BackColor = Color.WhiteSmoke

                    ' Four buttons per row on a 105 px pitch. The fifth button (count 4) gets Left
                    ' 5 and Top 110.
                    Btn5.Left = (FLP10Cont.Controls.Count Mod 4) * 105 + 5

                    Btn5.Top = (FLP10Cont.Controls.Count \ 4) * 105 + 5

                    FLP10Cont.Controls.Add(Btn5)

                End If
            Next
        End If
        DTT5.Clear()
        DAD5.Dispose()
        CNT5.Close()
        FLP10Cont.AutoScroll = True
    End Sub
    Private Sub ChkStokRelate_CheckedChanged(sender As Object, e As EventArgs)
        ' sender is late-bound, so any control with Checked and BackColor works. The box is tinted
        ' when checked and made transparent when unchecked.
        If sender.checked = True Then sender.BackColor = Color.LightSteelBlue Else If sender.checked = False Then sender.BackColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Returns True if any visible child of TabControl01 has exactly the trimmed name, comparing
    ''' case as written. A page removed during load is no longer a child, so its name gives False.
    ''' </summary>
    Private Function TpIsVisibale(TpName As String) As Boolean
        Dim VisTpageResult As Boolean = False
        For Each CC As Control In TabControl01.Controls
            If CC.Visible = True And CC.Name = TpName.Trim Then
                VisTpageResult = True
            End If
        Next
        Return VisTpageResult
    End Function

End Class
