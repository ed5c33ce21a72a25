Partial Class Form77
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form77))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LblPayWay = New System.Windows.Forms.Label()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.LblvatNo = New System.Windows.Forms.Label()
        Me.TxtvatNo = New System.Windows.Forms.TextBox()
        Me.LblCustAddress = New System.Windows.Forms.Label()
        Me.TxtCustAddress = New System.Windows.Forms.TextBox()
        Me.LblCustMobile = New System.Windows.Forms.Label()
        Me.TxtCustMobil = New System.Windows.Forms.TextBox()
        Me.BtnCustSearch = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.CmbVendorName = New System.Windows.Forms.ComboBox()
        Me.LblCustNo = New System.Windows.Forms.Label()
        Me.TxtVendorNo = New System.Windows.Forms.TextBox()
        Me.LblCashAco = New System.Windows.Forms.Label()
        Me.CmbPayWay1 = New System.Windows.Forms.ComboBox()
        Me.TxtEstUserName = New System.Windows.Forms.TextBox()
        Me.LblPayWay2 = New System.Windows.Forms.Label()
        Me.TxtPayAmount2 = New System.Windows.Forms.TextBox()
        Me.TGV = New System.Windows.Forms.TextBox()
        Me.CmbPayWay3 = New System.Windows.Forms.ComboBox()
        Me.MskUTimeA = New System.Windows.Forms.MaskedTextBox()
        Me.LblRef = New System.Windows.Forms.Label()
        Me.TxtEstUserNo = New System.Windows.Forms.TextBox()
        Me.LblPayWay1 = New System.Windows.Forms.Label()
        Me.TxtRef = New System.Windows.Forms.TextBox()
        Me.TxtGregNo = New System.Windows.Forms.Label()
        Me.GRB7 = New System.Windows.Forms.GroupBox()
        Me.TxtNotes = New System.Windows.Forms.TextBox()
        Me.LblNotes = New System.Windows.Forms.Label()
        Me.GRB4 = New System.Windows.Forms.GroupBox()
        Me.TxtPayAmount3 = New System.Windows.Forms.TextBox()
        Me.TxtPayAmount1 = New System.Windows.Forms.TextBox()
        Me.CmbPayWay2 = New System.Windows.Forms.ComboBox()
        Me.BDN = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BUP = New System.Windows.Forms.Button()
        Me.CombNo = New System.Windows.Forms.ComboBox()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnSalesSearch = New System.Windows.Forms.Button()
        Me.BtnImpData = New System.Windows.Forms.Button()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TXTNO = New System.Windows.Forms.TextBox()
        Me.BtnReview = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox()
        Me.Btnprint = New System.Windows.Forms.RadioButton()
        Me.BtnCCSearch = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        Me.LblTOTDB = New System.Windows.Forms.Label()
        Me.GRB6 = New System.Windows.Forms.GroupBox()
        Me.RdDlvryNo = New System.Windows.Forms.RadioButton()
        Me.RdDlvryOk = New System.Windows.Forms.RadioButton()
        Me.CmbCostCenter = New System.Windows.Forms.ComboBox()
        Me.LblDlvry = New System.Windows.Forms.Label()
        Me.LblCostCenter = New System.Windows.Forms.Label()
        Me.LblCostCenterNo = New System.Windows.Forms.Label()
        Me.GRB9 = New System.Windows.Forms.GroupBox()
        Me.TxtItmQnt = New System.Windows.Forms.TextBox()
        Me.L1 = New System.Windows.Forms.Label()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.DTPFTime = New System.Windows.Forms.DateTimePicker()
        Me.LblTime = New System.Windows.Forms.Label()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GText05Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmbSalesMan = New System.Windows.Forms.ComboBox()
        Me.LblSalesManNo = New System.Windows.Forms.Label()
        Me.CmbPurAcc = New System.Windows.Forms.ComboBox()
        Me.SaveDsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmbCurrency = New System.Windows.Forms.ComboBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.GRB8 = New System.Windows.Forms.GroupBox()
        Me.C1 = New System.Windows.Forms.TextBox()
        Me.LblPurAccNo = New System.Windows.Forms.Label()
        Me.MskUDateA = New System.Windows.Forms.MaskedTextBox()
        Me.GRB5 = New System.Windows.Forms.GroupBox()
        Me.LblSalesMan = New System.Windows.Forms.Label()
        Me.LblPurAcc = New System.Windows.Forms.Label()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.CombNoCopy01 = New System.Windows.Forms.ComboBox()
        Me.TXT2 = New System.Windows.Forms.TextBox()
        Me.widthMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.lengthMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.heightMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurncyDbMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.weightMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Notesmenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrderNoTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtAmntMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText04Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlSHadTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText01Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText03Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChargeMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText02Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Itmno = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrName = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sermenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Desc1Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideUnhideMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Desc2Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Desc3Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnitMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.QtyMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PriceMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiscMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmountMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CostCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpDateMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmtBfDiscMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmtDiscMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.VatPerMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.VatAmtMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmtAfVat = New System.Windows.Forms.ToolStripMenuItem()
        Me.VatAccno = New System.Windows.Forms.ToolStripMenuItem()
        Me.VatAccName = New System.Windows.Forms.ToolStripMenuItem()
        Me.VatClassNo = New System.Windows.Forms.ToolStripMenuItem()
        Me.VatClassName = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmCost = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReDesWindow77TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.GRB10 = New System.Windows.Forms.GroupBox()
        Me.TxtDiscVar = New System.Windows.Forms.TextBox()
        Me.CmbDiscType = New System.Windows.Forms.ComboBox()
        Me.TxtItmTotDisc = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtDiscTot = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtDiscNet = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GRB11 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblVatAmnt = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblTotAmntAfVat = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblAmWithoutDisc = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblAmontBDisc = New System.Windows.Forms.Label()
        Me.TxtInvCost = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtAmntTot = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtSerchOriDocNo = New System.Windows.Forms.TextBox()
        Me.TxtSerchVouTbl = New System.Windows.Forms.TextBox()
        Me.TxtSerchDocNo = New System.Windows.Forms.TextBox()
        Me.TxtSerchTBLName = New System.Windows.Forms.TextBox()
        Me.TxtSerchFileName = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GRB3.SuspendLayout()
        Me.GRB7.SuspendLayout()
        Me.GRB4.SuspendLayout()
        Me.GRB6.SuspendLayout()
        Me.GRB9.SuspendLayout()
        Me.GRB1.SuspendLayout()
        Me.FLP1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB8.SuspendLayout()
        Me.GRB5.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.PopUpMenu.SuspendLayout()
        Me.GRB10.SuspendLayout()
        Me.GRB11.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblPayWay
        '
        Me.LblPayWay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblPayWay.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblPayWay.Location = New System.Drawing.Point(466, 66)
        Me.LblPayWay.Name = "LblPayWay"
        Me.LblPayWay.Size = New System.Drawing.Size(97, 24)
        Me.LblPayWay.TabIndex = 127
        Me.LblPayWay.Text = "دفع / 3"
        Me.LblPayWay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GRB3
        '
        Me.GRB3.Controls.Add(Me.LblvatNo)
        Me.GRB3.Controls.Add(Me.TxtvatNo)
        Me.GRB3.Controls.Add(Me.LblCustAddress)
        Me.GRB3.Controls.Add(Me.TxtCustAddress)
        Me.GRB3.Controls.Add(Me.LblCustMobile)
        Me.GRB3.Controls.Add(Me.TxtCustMobil)
        Me.GRB3.Controls.Add(Me.BtnCustSearch)
        Me.GRB3.Controls.Add(Me.CmbVendorName)
        Me.GRB3.Controls.Add(Me.LblCustNo)
        Me.GRB3.Controls.Add(Me.TxtVendorNo)
        Me.GRB3.Controls.Add(Me.LblCashAco)
        Me.GRB3.Location = New System.Drawing.Point(409, 94)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.Size = New System.Drawing.Size(570, 102)
        Me.GRB3.TabIndex = 251
        Me.GRB3.TabStop = False
        '
        'LblvatNo
        '
        Me.LblvatNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblvatNo.Location = New System.Drawing.Point(158, 70)
        Me.LblvatNo.Name = "LblvatNo"
        Me.LblvatNo.Size = New System.Drawing.Size(89, 24)
        Me.LblvatNo.TabIndex = 128
        Me.LblvatNo.Text = "الرقم الضريبي"
        Me.LblvatNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtvatNo
        '
        Me.TxtvatNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtvatNo.Location = New System.Drawing.Point(5, 70)
        Me.TxtvatNo.Name = "TxtvatNo"
        Me.TxtvatNo.Size = New System.Drawing.Size(147, 24)
        Me.TxtvatNo.TabIndex = 127
        '
        'LblCustAddress
        '
        Me.LblCustAddress.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCustAddress.Location = New System.Drawing.Point(448, 71)
        Me.LblCustAddress.Name = "LblCustAddress"
        Me.LblCustAddress.Size = New System.Drawing.Size(117, 24)
        Me.LblCustAddress.TabIndex = 111
        Me.LblCustAddress.Text = "العنوان"
        Me.LblCustAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustAddress
        '
        Me.TxtCustAddress.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustAddress.Location = New System.Drawing.Point(253, 71)
        Me.TxtCustAddress.Name = "TxtCustAddress"
        Me.TxtCustAddress.Size = New System.Drawing.Size(189, 24)
        Me.TxtCustAddress.TabIndex = 19
        '
        'LblCustMobile
        '
        Me.LblCustMobile.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblCustMobile.Location = New System.Drawing.Point(158, 44)
        Me.LblCustMobile.Name = "LblCustMobile"
        Me.LblCustMobile.Size = New System.Drawing.Size(89, 24)
        Me.LblCustMobile.TabIndex = 113
        Me.LblCustMobile.Text = "الجوال"
        Me.LblCustMobile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustMobil
        '
        Me.TxtCustMobil.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustMobil.Location = New System.Drawing.Point(5, 44)
        Me.TxtCustMobil.Name = "TxtCustMobil"
        Me.TxtCustMobil.Size = New System.Drawing.Size(147, 24)
        Me.TxtCustMobil.TabIndex = 18
        '
        'BtnCustSearch
        '
        Me.BtnCustSearch.ImageIndex = 5
        Me.BtnCustSearch.ImageList = Me.ImageList2
        Me.BtnCustSearch.Location = New System.Drawing.Point(6, 10)
        Me.BtnCustSearch.Name = "BtnCustSearch"
        Me.BtnCustSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnCustSearch.TabIndex = 112
        Me.BtnCustSearch.TabStop = False
        Me.BtnCustSearch.UseVisualStyleBackColor = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "up1.jpg")
        Me.ImageList2.Images.SetKeyName(1, "down.ico")
        Me.ImageList2.Images.SetKeyName(2, "ImpExp.ico")
        Me.ImageList2.Images.SetKeyName(3, "Search.ico")
        Me.ImageList2.Images.SetKeyName(4, "old_edit_find_replace.ico")
        Me.ImageList2.Images.SetKeyName(5, "Plump-Search.ico")
        Me.ImageList2.Images.SetKeyName(6, "Steel-System-Search.ico")
        '
        'CmbVendorName
        '
        Me.CmbVendorName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbVendorName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbVendorName.FormattingEnabled = True
        Me.CmbVendorName.Location = New System.Drawing.Point(60, 15)
        Me.CmbVendorName.Name = "CmbVendorName"
        Me.CmbVendorName.Size = New System.Drawing.Size(382, 21)
        Me.CmbVendorName.TabIndex = 16
        '
        'LblCustNo
        '
        Me.LblCustNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCustNo.Location = New System.Drawing.Point(448, 44)
        Me.LblCustNo.Name = "LblCustNo"
        Me.LblCustNo.Size = New System.Drawing.Size(117, 24)
        Me.LblCustNo.TabIndex = 110
        Me.LblCustNo.Text = "رقم الحساب"
        Me.LblCustNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtVendorNo
        '
        Me.TxtVendorNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtVendorNo.Location = New System.Drawing.Point(253, 44)
        Me.TxtVendorNo.Name = "TxtVendorNo"
        Me.TxtVendorNo.Size = New System.Drawing.Size(189, 24)
        Me.TxtVendorNo.TabIndex = 17
        '
        'LblCashAco
        '
        Me.LblCashAco.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCashAco.Location = New System.Drawing.Point(448, 14)
        Me.LblCashAco.Name = "LblCashAco"
        Me.LblCashAco.Size = New System.Drawing.Size(117, 24)
        Me.LblCashAco.TabIndex = 109
        Me.LblCashAco.Text = "حساب النقدية"
        Me.LblCashAco.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbPayWay1
        '
        Me.CmbPayWay1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbPayWay1.FormattingEnabled = True
        Me.CmbPayWay1.Location = New System.Drawing.Point(310, 14)
        Me.CmbPayWay1.Name = "CmbPayWay1"
        Me.CmbPayWay1.Size = New System.Drawing.Size(154, 22)
        Me.CmbPayWay1.TabIndex = 27
        '
        'TxtEstUserName
        '
        Me.TxtEstUserName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserName.Location = New System.Drawing.Point(2, 69)
        Me.TxtEstUserName.Name = "TxtEstUserName"
        Me.TxtEstUserName.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserName.TabIndex = 267
        Me.TxtEstUserName.Visible = False
        '
        'LblPayWay2
        '
        Me.LblPayWay2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblPayWay2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblPayWay2.Location = New System.Drawing.Point(466, 40)
        Me.LblPayWay2.Name = "LblPayWay2"
        Me.LblPayWay2.Size = New System.Drawing.Size(97, 24)
        Me.LblPayWay2.TabIndex = 126
        Me.LblPayWay2.Text = "دفع / 2"
        Me.LblPayWay2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPayAmount2
        '
        Me.TxtPayAmount2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtPayAmount2.Location = New System.Drawing.Point(152, 40)
        Me.TxtPayAmount2.Name = "TxtPayAmount2"
        Me.TxtPayAmount2.Size = New System.Drawing.Size(152, 24)
        Me.TxtPayAmount2.TabIndex = 30
        '
        'TGV
        '
        Me.TGV.BackColor = System.Drawing.Color.Yellow
        Me.TGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGV.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TGV.Location = New System.Drawing.Point(98, 49)
        Me.TGV.Name = "TGV"
        Me.TGV.Size = New System.Drawing.Size(110, 17)
        Me.TGV.TabIndex = 262
        Me.TGV.Visible = False
        '
        'CmbPayWay3
        '
        Me.CmbPayWay3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbPayWay3.FormattingEnabled = True
        Me.CmbPayWay3.Location = New System.Drawing.Point(310, 66)
        Me.CmbPayWay3.Name = "CmbPayWay3"
        Me.CmbPayWay3.Size = New System.Drawing.Size(154, 22)
        Me.CmbPayWay3.TabIndex = 31
        '
        'MskUTimeA
        '
        Me.MskUTimeA.Location = New System.Drawing.Point(44, 43)
        Me.MskUTimeA.Mask = "00:00:00"
        Me.MskUTimeA.Name = "MskUTimeA"
        Me.MskUTimeA.Size = New System.Drawing.Size(56, 20)
        Me.MskUTimeA.TabIndex = 265
        Me.MskUTimeA.ValidatingType = GetType(Date)
        Me.MskUTimeA.Visible = False
        '
        'LblRef
        '
        Me.LblRef.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblRef.Location = New System.Drawing.Point(303, 42)
        Me.LblRef.Name = "LblRef"
        Me.LblRef.Size = New System.Drawing.Size(90, 24)
        Me.LblRef.TabIndex = 124
        Me.LblRef.Text = "المرجع"
        '
        'TxtEstUserNo
        '
        Me.TxtEstUserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserNo.Location = New System.Drawing.Point(3, 49)
        Me.TxtEstUserNo.Name = "TxtEstUserNo"
        Me.TxtEstUserNo.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserNo.TabIndex = 266
        Me.TxtEstUserNo.Visible = False
        '
        'LblPayWay1
        '
        Me.LblPayWay1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblPayWay1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblPayWay1.Location = New System.Drawing.Point(466, 14)
        Me.LblPayWay1.Name = "LblPayWay1"
        Me.LblPayWay1.Size = New System.Drawing.Size(97, 24)
        Me.LblPayWay1.TabIndex = 125
        Me.LblPayWay1.Text = "دفع / 1 "
        Me.LblPayWay1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRef
        '
        Me.TxtRef.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtRef.Location = New System.Drawing.Point(24, 42)
        Me.TxtRef.Name = "TxtRef"
        Me.TxtRef.Size = New System.Drawing.Size(268, 24)
        Me.TxtRef.TabIndex = 26
        '
        'TxtGregNo
        '
        Me.TxtGregNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtGregNo.Location = New System.Drawing.Point(8, 65)
        Me.TxtGregNo.Name = "TxtGregNo"
        Me.TxtGregNo.Size = New System.Drawing.Size(85, 26)
        Me.TxtGregNo.TabIndex = 263
        '
        'GRB7
        '
        Me.GRB7.Controls.Add(Me.TxtRef)
        Me.GRB7.Controls.Add(Me.LblRef)
        Me.GRB7.Controls.Add(Me.TxtNotes)
        Me.GRB7.Controls.Add(Me.LblNotes)
        Me.GRB7.Location = New System.Drawing.Point(2, 238)
        Me.GRB7.Name = "GRB7"
        Me.GRB7.Size = New System.Drawing.Size(401, 69)
        Me.GRB7.TabIndex = 254
        Me.GRB7.TabStop = False
        '
        'TxtNotes
        '
        Me.TxtNotes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtNotes.Location = New System.Drawing.Point(24, 15)
        Me.TxtNotes.Name = "TxtNotes"
        Me.TxtNotes.Size = New System.Drawing.Size(268, 24)
        Me.TxtNotes.TabIndex = 25
        '
        'LblNotes
        '
        Me.LblNotes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblNotes.Location = New System.Drawing.Point(303, 15)
        Me.LblNotes.Name = "LblNotes"
        Me.LblNotes.Size = New System.Drawing.Size(90, 24)
        Me.LblNotes.TabIndex = 123
        Me.LblNotes.Text = "الملاحظــــات"
        '
        'GRB4
        '
        Me.GRB4.Controls.Add(Me.TxtPayAmount3)
        Me.GRB4.Controls.Add(Me.TxtPayAmount2)
        Me.GRB4.Controls.Add(Me.TxtPayAmount1)
        Me.GRB4.Controls.Add(Me.CmbPayWay3)
        Me.GRB4.Controls.Add(Me.LblPayWay)
        Me.GRB4.Controls.Add(Me.CmbPayWay2)
        Me.GRB4.Controls.Add(Me.CmbPayWay1)
        Me.GRB4.Controls.Add(Me.LblPayWay2)
        Me.GRB4.Controls.Add(Me.LblPayWay1)
        Me.GRB4.Location = New System.Drawing.Point(409, 198)
        Me.GRB4.Name = "GRB4"
        Me.GRB4.Size = New System.Drawing.Size(570, 109)
        Me.GRB4.TabIndex = 255
        Me.GRB4.TabStop = False
        '
        'TxtPayAmount3
        '
        Me.TxtPayAmount3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtPayAmount3.Location = New System.Drawing.Point(152, 66)
        Me.TxtPayAmount3.Name = "TxtPayAmount3"
        Me.TxtPayAmount3.Size = New System.Drawing.Size(152, 24)
        Me.TxtPayAmount3.TabIndex = 32
        '
        'TxtPayAmount1
        '
        Me.TxtPayAmount1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtPayAmount1.Location = New System.Drawing.Point(152, 14)
        Me.TxtPayAmount1.Name = "TxtPayAmount1"
        Me.TxtPayAmount1.Size = New System.Drawing.Size(152, 24)
        Me.TxtPayAmount1.TabIndex = 28
        '
        'CmbPayWay2
        '
        Me.CmbPayWay2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbPayWay2.FormattingEnabled = True
        Me.CmbPayWay2.Location = New System.Drawing.Point(310, 40)
        Me.CmbPayWay2.Name = "CmbPayWay2"
        Me.CmbPayWay2.Size = New System.Drawing.Size(154, 22)
        Me.CmbPayWay2.TabIndex = 29
        '
        'BDN
        '
        Me.BDN.ImageIndex = 1
        Me.BDN.ImageList = Me.ImageList2
        Me.BDN.Location = New System.Drawing.Point(295, 8)
        Me.BDN.Name = "BDN"
        Me.BDN.Size = New System.Drawing.Size(29, 34)
        Me.BDN.TabIndex = 103
        Me.BDN.UseVisualStyleBackColor = True
        '
        'BtnNew
        '
        Me.BtnNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnNew.BackColor = System.Drawing.Color.LightBlue
        Me.BtnNew.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNew.Location = New System.Drawing.Point(840, 3)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(137, 40)
        Me.BtnNew.TabIndex = 128
        Me.BtnNew.TabStop = True
        Me.BtnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BUP
        '
        Me.BUP.ImageIndex = 0
        Me.BUP.ImageList = Me.ImageList2
        Me.BUP.Location = New System.Drawing.Point(323, 8)
        Me.BUP.Name = "BUP"
        Me.BUP.Size = New System.Drawing.Size(29, 34)
        Me.BUP.TabIndex = 102
        Me.BUP.UseVisualStyleBackColor = True
        '
        'CombNo
        '
        Me.CombNo.FormattingEnabled = True
        Me.CombNo.Location = New System.Drawing.Point(357, 15)
        Me.CombNo.Name = "CombNo"
        Me.CombNo.Size = New System.Drawing.Size(85, 21)
        Me.CombNo.TabIndex = 14
        '
        'BtnEdit
        '
        Me.BtnEdit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnEdit.BackColor = System.Drawing.Color.LightBlue
        Me.BtnEdit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEdit.Location = New System.Drawing.Point(703, 3)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(137, 40)
        Me.BtnEdit.TabIndex = 84
        Me.BtnEdit.TabStop = True
        Me.BtnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        Me.BtnDelete.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnDelete.AutoCheck = False
        Me.BtnDelete.BackColor = System.Drawing.Color.LightBlue
        Me.BtnDelete.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.Image = CType(resources.GetObject("BtnDelete.Image"), System.Drawing.Image)
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelete.Location = New System.Drawing.Point(566, 3)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(137, 40)
        Me.BtnDelete.TabIndex = 85
        Me.BtnDelete.TabStop = True
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnSalesSearch
        '
        Me.BtnSalesSearch.ImageIndex = 5
        Me.BtnSalesSearch.ImageList = Me.ImageList2
        Me.BtnSalesSearch.Location = New System.Drawing.Point(6, 10)
        Me.BtnSalesSearch.Name = "BtnSalesSearch"
        Me.BtnSalesSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnSalesSearch.TabIndex = 116
        Me.BtnSalesSearch.TabStop = False
        Me.BtnSalesSearch.UseVisualStyleBackColor = True
        '
        'BtnImpData
        '
        Me.BtnImpData.ImageIndex = 2
        Me.BtnImpData.ImageList = Me.ImageList2
        Me.BtnImpData.Location = New System.Drawing.Point(244, 8)
        Me.BtnImpData.Name = "BtnImpData"
        Me.BtnImpData.Size = New System.Drawing.Size(48, 34)
        Me.BtnImpData.TabIndex = 192
        Me.BtnImpData.TabStop = False
        Me.BtnImpData.UseVisualStyleBackColor = True
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl2.Location = New System.Drawing.Point(159, 14)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(80, 24)
        Me.Lbl2.TabIndex = 105
        Me.Lbl2.Text = "تاريخ السند"
        '
        'TXTNO
        '
        Me.TXTNO.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXTNO.Location = New System.Drawing.Point(357, 14)
        Me.TXTNO.Name = "TXTNO"
        Me.TXTNO.Size = New System.Drawing.Size(85, 24)
        Me.TXTNO.TabIndex = 13
        '
        'BtnReview
        '
        Me.BtnReview.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnReview.BackColor = System.Drawing.Color.LightBlue
        Me.BtnReview.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReview.Image = CType(resources.GetObject("BtnReview.Image"), System.Drawing.Image)
        Me.BtnReview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReview.Location = New System.Drawing.Point(429, 3)
        Me.BtnReview.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnReview.Name = "BtnReview"
        Me.BtnReview.Size = New System.Drawing.Size(137, 40)
        Me.BtnReview.TabIndex = 86
        Me.BtnReview.TabStop = True
        Me.BtnReview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnReview.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnSave.BackColor = System.Drawing.Color.LightBlue
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(292, 3)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(137, 40)
        Me.BtnSave.TabIndex = 87
        Me.BtnSave.TabStop = True
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'MskFDATE
        '
        Me.MskFDATE.AllowDrop = True
        Me.MskFDATE.Location = New System.Drawing.Point(87, 15)
        Me.MskFDATE.Mask = "00 /00 /0000"
        Me.MskFDATE.Name = "MskFDATE"
        Me.MskFDATE.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskFDATE.Size = New System.Drawing.Size(72, 20)
        Me.MskFDATE.TabIndex = 15
        Me.MskFDATE.ValidatingType = GetType(Date)
        '
        'Btnprint
        '
        Me.Btnprint.Appearance = System.Windows.Forms.Appearance.Button
        Me.Btnprint.BackColor = System.Drawing.Color.LightBlue
        Me.Btnprint.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnprint.Image = CType(resources.GetObject("Btnprint.Image"), System.Drawing.Image)
        Me.Btnprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnprint.Location = New System.Drawing.Point(155, 3)
        Me.Btnprint.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Btnprint.Name = "Btnprint"
        Me.Btnprint.Size = New System.Drawing.Size(137, 40)
        Me.Btnprint.TabIndex = 88
        Me.Btnprint.TabStop = True
        Me.Btnprint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btnprint.UseVisualStyleBackColor = False
        '
        'BtnCCSearch
        '
        Me.BtnCCSearch.ImageIndex = 5
        Me.BtnCCSearch.ImageList = Me.ImageList2
        Me.BtnCCSearch.Location = New System.Drawing.Point(6, 10)
        Me.BtnCCSearch.Name = "BtnCCSearch"
        Me.BtnCCSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnCCSearch.TabIndex = 121
        Me.BtnCCSearch.TabStop = False
        Me.BtnCCSearch.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnExit.AutoCheck = False
        Me.BtnExit.BackColor = System.Drawing.Color.LightBlue
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(10, 3)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(145, 40)
        Me.BtnExit.TabIndex = 89
        Me.BtnExit.TabStop = True
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'ppdCoreSample
        '
        Me.ppdCoreSample.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ppdCoreSample.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ppdCoreSample.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppdCoreSample.Document = Me.pdocCoreSample
        Me.ppdCoreSample.Enabled = True
        Me.ppdCoreSample.Icon = CType(resources.GetObject("ppdCoreSample.Icon"), System.Drawing.Icon)
        Me.ppdCoreSample.Name = "ppdCoreSample"
        Me.ppdCoreSample.Visible = False
        '
        'LblTOTDB
        '
        Me.LblTOTDB.BackColor = System.Drawing.Color.LightGray
        Me.LblTOTDB.Location = New System.Drawing.Point(6, 12)
        Me.LblTOTDB.Name = "LblTOTDB"
        Me.LblTOTDB.Size = New System.Drawing.Size(90, 24)
        Me.LblTOTDB.TabIndex = 134
        Me.LblTOTDB.Text = "اجمالي الكميات "
        '
        'GRB6
        '
        Me.GRB6.Controls.Add(Me.RdDlvryNo)
        Me.GRB6.Controls.Add(Me.RdDlvryOk)
        Me.GRB6.Controls.Add(Me.BtnCCSearch)
        Me.GRB6.Controls.Add(Me.CmbCostCenter)
        Me.GRB6.Controls.Add(Me.LblDlvry)
        Me.GRB6.Controls.Add(Me.LblCostCenter)
        Me.GRB6.Controls.Add(Me.LblCostCenterNo)
        Me.GRB6.Location = New System.Drawing.Point(3, 163)
        Me.GRB6.Name = "GRB6"
        Me.GRB6.Size = New System.Drawing.Size(401, 76)
        Me.GRB6.TabIndex = 253
        Me.GRB6.TabStop = False
        '
        'RdDlvryNo
        '
        Me.RdDlvryNo.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdDlvryNo.Location = New System.Drawing.Point(6, 46)
        Me.RdDlvryNo.Name = "RdDlvryNo"
        Me.RdDlvryNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdDlvryNo.Size = New System.Drawing.Size(120, 22)
        Me.RdDlvryNo.TabIndex = 24
        Me.RdDlvryNo.TabStop = True
        Me.RdDlvryNo.Text = "لم تسلم"
        Me.RdDlvryNo.UseVisualStyleBackColor = False
        '
        'RdDlvryOk
        '
        Me.RdDlvryOk.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdDlvryOk.Location = New System.Drawing.Point(169, 45)
        Me.RdDlvryOk.Name = "RdDlvryOk"
        Me.RdDlvryOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdDlvryOk.Size = New System.Drawing.Size(120, 22)
        Me.RdDlvryOk.TabIndex = 23
        Me.RdDlvryOk.TabStop = True
        Me.RdDlvryOk.Text = "تم التسليم"
        Me.RdDlvryOk.UseVisualStyleBackColor = False
        '
        'CmbCostCenter
        '
        Me.CmbCostCenter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCostCenter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCostCenter.FormattingEnabled = True
        Me.CmbCostCenter.Location = New System.Drawing.Point(60, 15)
        Me.CmbCostCenter.Name = "CmbCostCenter"
        Me.CmbCostCenter.Size = New System.Drawing.Size(232, 21)
        Me.CmbCostCenter.TabIndex = 22
        '
        'LblDlvry
        '
        Me.LblDlvry.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblDlvry.Location = New System.Drawing.Point(296, 44)
        Me.LblDlvry.Name = "LblDlvry"
        Me.LblDlvry.Size = New System.Drawing.Size(97, 24)
        Me.LblDlvry.TabIndex = 122
        Me.LblDlvry.Text = "حالة التسليم"
        '
        'LblCostCenter
        '
        Me.LblCostCenter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCostCenter.Location = New System.Drawing.Point(296, 14)
        Me.LblCostCenter.Name = "LblCostCenter"
        Me.LblCostCenter.Size = New System.Drawing.Size(97, 24)
        Me.LblCostCenter.TabIndex = 119
        Me.LblCostCenter.Text = "مركز التكلفة"
        '
        'LblCostCenterNo
        '
        Me.LblCostCenterNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCostCenterNo.Location = New System.Drawing.Point(9, 14)
        Me.LblCostCenterNo.Name = "LblCostCenterNo"
        Me.LblCostCenterNo.Size = New System.Drawing.Size(78, 22)
        Me.LblCostCenterNo.TabIndex = 120
        Me.LblCostCenterNo.Text = "رقم البائع"
        '
        'GRB9
        '
        Me.GRB9.Controls.Add(Me.TxtItmQnt)
        Me.GRB9.Controls.Add(Me.LblTOTDB)
        Me.GRB9.Location = New System.Drawing.Point(595, 491)
        Me.GRB9.Name = "GRB9"
        Me.GRB9.Size = New System.Drawing.Size(106, 100)
        Me.GRB9.TabIndex = 257
        Me.GRB9.TabStop = False
        '
        'TxtItmQnt
        '
        Me.TxtItmQnt.BackColor = System.Drawing.Color.LightBlue
        Me.TxtItmQnt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItmQnt.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtItmQnt.Location = New System.Drawing.Point(6, 39)
        Me.TxtItmQnt.Name = "TxtItmQnt"
        Me.TxtItmQnt.Size = New System.Drawing.Size(91, 24)
        Me.TxtItmQnt.TabIndex = 137
        Me.TxtItmQnt.TabStop = False
        '
        'L1
        '
        Me.L1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L1.Location = New System.Drawing.Point(448, 14)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(117, 24)
        Me.L1.TabIndex = 101
        Me.L1.Text = "رقم السند"
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.BtnImpData)
        Me.GRB1.Controls.Add(Me.DTPFTime)
        Me.GRB1.Controls.Add(Me.BDN)
        Me.GRB1.Controls.Add(Me.LblTime)
        Me.GRB1.Controls.Add(Me.BUP)
        Me.GRB1.Controls.Add(Me.CombNo)
        Me.GRB1.Controls.Add(Me.MskFDATE)
        Me.GRB1.Controls.Add(Me.Lbl2)
        Me.GRB1.Controls.Add(Me.TXTNO)
        Me.GRB1.Controls.Add(Me.L1)
        Me.GRB1.Controls.Add(Me.BtnSearch)
        Me.GRB1.Location = New System.Drawing.Point(409, 54)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(570, 40)
        Me.GRB1.TabIndex = 250
        Me.GRB1.TabStop = False
        '
        'DTPFTime
        '
        Me.DTPFTime.CalendarFont = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPFTime.CustomFormat = "HH:mm"
        Me.DTPFTime.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPFTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFTime.Location = New System.Drawing.Point(6, 10)
        Me.DTPFTime.Name = "DTPFTime"
        Me.DTPFTime.ShowUpDown = True
        Me.DTPFTime.Size = New System.Drawing.Size(65, 27)
        Me.DTPFTime.TabIndex = 271
        '
        'LblTime
        '
        Me.LblTime.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblTime.Location = New System.Drawing.Point(60, 11)
        Me.LblTime.Name = "LblTime"
        Me.LblTime.Size = New System.Drawing.Size(40, 24)
        Me.LblTime.TabIndex = 270
        Me.LblTime.Text = "الوقت"
        '
        'BtnSearch
        '
        Me.BtnSearch.ImageIndex = 5
        Me.BtnSearch.ImageList = Me.ImageList2
        Me.BtnSearch.Location = New System.Drawing.Point(247, 8)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnSearch.TabIndex = 104
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'FLP1
        '
        Me.FLP1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FLP1.Controls.Add(Me.BtnNew)
        Me.FLP1.Controls.Add(Me.BtnEdit)
        Me.FLP1.Controls.Add(Me.BtnDelete)
        Me.FLP1.Controls.Add(Me.BtnReview)
        Me.FLP1.Controls.Add(Me.BtnSave)
        Me.FLP1.Controls.Add(Me.Btnprint)
        Me.FLP1.Controls.Add(Me.BtnExit)
        Me.FLP1.Location = New System.Drawing.Point(2, 1)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLP1.Size = New System.Drawing.Size(980, 49)
        Me.FLP1.TabIndex = 260
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Sign-Select.ico")
        Me.ImageList1.Images.SetKeyName(1, "ico_compstui0004.ico")
        '
        'GText05Menu
        '
        Me.GText05Menu.Name = "GText05Menu"
        Me.GText05Menu.Size = New System.Drawing.Size(161, 22)
        Me.GText05Menu.Text = "GText05Menu"
        '
        'CmbSalesMan
        '
        Me.CmbSalesMan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbSalesMan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSalesMan.FormattingEnabled = True
        Me.CmbSalesMan.Location = New System.Drawing.Point(92, 44)
        Me.CmbSalesMan.Name = "CmbSalesMan"
        Me.CmbSalesMan.Size = New System.Drawing.Size(200, 21)
        Me.CmbSalesMan.TabIndex = 21
        '
        'LblSalesManNo
        '
        Me.LblSalesManNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblSalesManNo.Location = New System.Drawing.Point(8, 44)
        Me.LblSalesManNo.Name = "LblSalesManNo"
        Me.LblSalesManNo.Size = New System.Drawing.Size(78, 22)
        Me.LblSalesManNo.TabIndex = 118
        '
        'CmbPurAcc
        '
        Me.CmbPurAcc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbPurAcc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbPurAcc.FormattingEnabled = True
        Me.CmbPurAcc.Location = New System.Drawing.Point(60, 15)
        Me.CmbPurAcc.Name = "CmbPurAcc"
        Me.CmbPurAcc.Size = New System.Drawing.Size(232, 21)
        Me.CmbPurAcc.TabIndex = 20
        '
        'SaveDsMenu
        '
        Me.SaveDsMenu.Name = "SaveDsMenu"
        Me.SaveDsMenu.Size = New System.Drawing.Size(177, 22)
        Me.SaveDsMenu.Text = "حفـظ تصميـم الجـدول"
        '
        'CmbCurrency
        '
        Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrency.FormattingEnabled = True
        Me.CmbCurrency.Location = New System.Drawing.Point(76, 119)
        Me.CmbCurrency.Name = "CmbCurrency"
        Me.CmbCurrency.Size = New System.Drawing.Size(85, 21)
        Me.CmbCurrency.TabIndex = 133
        '
        'DGV1
        '
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.ColumnHeadersHeight = 25
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(187, 31)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV1.RowHeadersWidth = 25
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV1.Size = New System.Drawing.Size(535, 68)
        Me.DGV1.TabIndex = 201
        '
        'GRB8
        '
        Me.GRB8.Controls.Add(Me.CmbCurrency)
        Me.GRB8.Controls.Add(Me.C1)
        Me.GRB8.Controls.Add(Me.DGV1)
        Me.GRB8.Location = New System.Drawing.Point(3, 306)
        Me.GRB8.Name = "GRB8"
        Me.GRB8.Size = New System.Drawing.Size(976, 185)
        Me.GRB8.TabIndex = 256
        Me.GRB8.TabStop = False
        Me.GRB8.Text = " "
        '
        'C1
        '
        Me.C1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.C1.Location = New System.Drawing.Point(76, 89)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(85, 24)
        Me.C1.TabIndex = 202
        '
        'LblPurAccNo
        '
        Me.LblPurAccNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblPurAccNo.Location = New System.Drawing.Point(9, 15)
        Me.LblPurAccNo.Name = "LblPurAccNo"
        Me.LblPurAccNo.Size = New System.Drawing.Size(78, 22)
        Me.LblPurAccNo.TabIndex = 117
        Me.LblPurAccNo.Text = "رقم البائع"
        '
        'MskUDateA
        '
        Me.MskUDateA.Location = New System.Drawing.Point(44, 63)
        Me.MskUDateA.Mask = "00 /00 /0000"
        Me.MskUDateA.Name = "MskUDateA"
        Me.MskUDateA.Size = New System.Drawing.Size(75, 20)
        Me.MskUDateA.TabIndex = 264
        Me.MskUDateA.Visible = False
        '
        'GRB5
        '
        Me.GRB5.Controls.Add(Me.CmbSalesMan)
        Me.GRB5.Controls.Add(Me.LblSalesManNo)
        Me.GRB5.Controls.Add(Me.BtnSalesSearch)
        Me.GRB5.Controls.Add(Me.CmbPurAcc)
        Me.GRB5.Controls.Add(Me.LblSalesMan)
        Me.GRB5.Controls.Add(Me.LblPurAcc)
        Me.GRB5.Controls.Add(Me.LblPurAccNo)
        Me.GRB5.Location = New System.Drawing.Point(3, 94)
        Me.GRB5.Name = "GRB5"
        Me.GRB5.Size = New System.Drawing.Size(401, 70)
        Me.GRB5.TabIndex = 252
        Me.GRB5.TabStop = False
        '
        'LblSalesMan
        '
        Me.LblSalesMan.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblSalesMan.Location = New System.Drawing.Point(296, 44)
        Me.LblSalesMan.Name = "LblSalesMan"
        Me.LblSalesMan.Size = New System.Drawing.Size(97, 24)
        Me.LblSalesMan.TabIndex = 115
        Me.LblSalesMan.Text = "البائع"
        '
        'LblPurAcc
        '
        Me.LblPurAcc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblPurAcc.Location = New System.Drawing.Point(296, 14)
        Me.LblPurAcc.Name = "LblPurAcc"
        Me.LblPurAcc.Size = New System.Drawing.Size(97, 24)
        Me.LblPurAcc.TabIndex = 114
        Me.LblPurAcc.Text = "حساب المشتريات"
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.TxtSerchOriDocNo)
        Me.GRB2.Controls.Add(Me.TxtSerchVouTbl)
        Me.GRB2.Controls.Add(Me.TxtSerchDocNo)
        Me.GRB2.Controls.Add(Me.TxtSerchTBLName)
        Me.GRB2.Controls.Add(Me.TxtSerchFileName)
        Me.GRB2.Controls.Add(Me.TextBox1)
        Me.GRB2.Controls.Add(Me.CombNoCopy01)
        Me.GRB2.Controls.Add(Me.TXT2)
        Me.GRB2.Location = New System.Drawing.Point(99, 55)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(255, 40)
        Me.GRB2.TabIndex = 261
        Me.GRB2.TabStop = False
        '
        'CombNoCopy01
        '
        Me.CombNoCopy01.FormattingEnabled = True
        Me.CombNoCopy01.Location = New System.Drawing.Point(197, 16)
        Me.CombNoCopy01.Name = "CombNoCopy01"
        Me.CombNoCopy01.Size = New System.Drawing.Size(54, 21)
        Me.CombNoCopy01.TabIndex = 106
        '
        'TXT2
        '
        Me.TXT2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT2.Location = New System.Drawing.Point(7, 14)
        Me.TXT2.Name = "TXT2"
        Me.TXT2.Size = New System.Drawing.Size(260, 16)
        Me.TXT2.TabIndex = 107
        '
        'widthMenu
        '
        Me.widthMenu.Name = "widthMenu"
        Me.widthMenu.Size = New System.Drawing.Size(161, 22)
        Me.widthMenu.Text = "widthMenu"
        '
        'lengthMenu
        '
        Me.lengthMenu.Name = "lengthMenu"
        Me.lengthMenu.Size = New System.Drawing.Size(161, 22)
        Me.lengthMenu.Text = "lengthMenu"
        '
        'heightMenu
        '
        Me.heightMenu.Name = "heightMenu"
        Me.heightMenu.Size = New System.Drawing.Size(161, 22)
        Me.heightMenu.Text = "heightMenu"
        '
        'CurncyDbMenu
        '
        Me.CurncyDbMenu.Name = "CurncyDbMenu"
        Me.CurncyDbMenu.Size = New System.Drawing.Size(161, 22)
        Me.CurncyDbMenu.Text = "CurncyDbMenu"
        '
        'RefMenu
        '
        Me.RefMenu.Name = "RefMenu"
        Me.RefMenu.Size = New System.Drawing.Size(161, 22)
        Me.RefMenu.Text = "RefMenu"
        '
        'weightMenu
        '
        Me.weightMenu.Name = "weightMenu"
        Me.weightMenu.Size = New System.Drawing.Size(161, 22)
        Me.weightMenu.Text = "weightMenu"
        '
        'Notesmenu
        '
        Me.Notesmenu.Name = "Notesmenu"
        Me.Notesmenu.Size = New System.Drawing.Size(161, 22)
        Me.Notesmenu.Text = "Notesmenu"
        '
        'OrderNoTSM
        '
        Me.OrderNoTSM.Name = "OrderNoTSM"
        Me.OrderNoTSM.Size = New System.Drawing.Size(161, 22)
        Me.OrderNoTSM.Text = "OrderNo"
        '
        'ExtAmntMenu
        '
        Me.ExtAmntMenu.Name = "ExtAmntMenu"
        Me.ExtAmntMenu.Size = New System.Drawing.Size(161, 22)
        Me.ExtAmntMenu.Text = "ExtAmntMenu"
        '
        'GText04Menu
        '
        Me.GText04Menu.Name = "GText04Menu"
        Me.GText04Menu.Size = New System.Drawing.Size(161, 22)
        Me.GText04Menu.Text = "GText04Menu"
        '
        'AlSHadTSM
        '
        Me.AlSHadTSM.Name = "AlSHadTSM"
        Me.AlSHadTSM.Size = New System.Drawing.Size(161, 22)
        Me.AlSHadTSM.Text = "AlSHad"
        '
        'GText01Menu
        '
        Me.GText01Menu.Name = "GText01Menu"
        Me.GText01Menu.Size = New System.Drawing.Size(161, 22)
        Me.GText01Menu.Text = "GText01Menu"
        '
        'GText03Menu
        '
        Me.GText03Menu.Name = "GText03Menu"
        Me.GText03Menu.Size = New System.Drawing.Size(161, 22)
        Me.GText03Menu.Text = "GText03Menu"
        '
        'ChargeMenu
        '
        Me.ChargeMenu.Name = "ChargeMenu"
        Me.ChargeMenu.Size = New System.Drawing.Size(161, 22)
        Me.ChargeMenu.Text = "ChargeMenu"
        '
        'GText02Menu
        '
        Me.GText02Menu.Name = "GText02Menu"
        Me.GText02Menu.Size = New System.Drawing.Size(161, 22)
        Me.GText02Menu.Text = "GText02Menu"
        '
        'Itmno
        '
        Me.Itmno.Name = "Itmno"
        Me.Itmno.Size = New System.Drawing.Size(161, 22)
        Me.Itmno.Text = "Itmno"
        '
        'CurrName
        '
        Me.CurrName.Name = "CurrName"
        Me.CurrName.Size = New System.Drawing.Size(161, 22)
        Me.CurrName.Text = "CurrName"
        '
        'Sermenu
        '
        Me.Sermenu.Name = "Sermenu"
        Me.Sermenu.Size = New System.Drawing.Size(161, 22)
        Me.Sermenu.Text = "Sermenu"
        '
        'Desc1Menu
        '
        Me.Desc1Menu.Name = "Desc1Menu"
        Me.Desc1Menu.Size = New System.Drawing.Size(161, 22)
        Me.Desc1Menu.Text = "Desc1Menu"
        '
        'HideUnhideMenu
        '
        Me.HideUnhideMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sermenu, Me.Itmno, Me.Desc1Menu, Me.Desc2Menu, Me.Desc3Menu, Me.UnitMenu, Me.QtyMenu, Me.PriceMenu, Me.DiscMenu, Me.AmountMenu, Me.CostCenter, Me.CurrName, Me.ChargeMenu, Me.CurncyDbMenu, Me.Notesmenu, Me.RefMenu, Me.lengthMenu, Me.widthMenu, Me.heightMenu, Me.weightMenu, Me.ExtAmntMenu, Me.GText01Menu, Me.GText02Menu, Me.GText03Menu, Me.GText04Menu, Me.OrderNoTSM, Me.AlSHadTSM, Me.ExpDateMenu, Me.GText05Menu, Me.AmtBfDiscMenu, Me.AmtDiscMenu, Me.VatPerMenu, Me.VatAmtMenu, Me.AmtAfVat, Me.VatAccno, Me.VatAccName, Me.VatClassNo, Me.VatClassName, Me.ItmCost})
        Me.HideUnhideMenu.Name = "HideUnhideMenu"
        Me.HideUnhideMenu.Size = New System.Drawing.Size(177, 22)
        Me.HideUnhideMenu.Text = "اخفاء واظهار الاعمدة"
        '
        'Desc2Menu
        '
        Me.Desc2Menu.Name = "Desc2Menu"
        Me.Desc2Menu.Size = New System.Drawing.Size(161, 22)
        Me.Desc2Menu.Text = "Desc2Menu"
        '
        'Desc3Menu
        '
        Me.Desc3Menu.Name = "Desc3Menu"
        Me.Desc3Menu.Size = New System.Drawing.Size(161, 22)
        Me.Desc3Menu.Text = "Desc3Menu"
        '
        'UnitMenu
        '
        Me.UnitMenu.Name = "UnitMenu"
        Me.UnitMenu.Size = New System.Drawing.Size(161, 22)
        Me.UnitMenu.Text = "UnitMenu"
        '
        'QtyMenu
        '
        Me.QtyMenu.Name = "QtyMenu"
        Me.QtyMenu.Size = New System.Drawing.Size(161, 22)
        Me.QtyMenu.Text = "QtyMenu"
        '
        'PriceMenu
        '
        Me.PriceMenu.Name = "PriceMenu"
        Me.PriceMenu.Size = New System.Drawing.Size(161, 22)
        Me.PriceMenu.Text = "PriceMenu"
        '
        'DiscMenu
        '
        Me.DiscMenu.Name = "DiscMenu"
        Me.DiscMenu.Size = New System.Drawing.Size(161, 22)
        Me.DiscMenu.Text = "DiscMenu"
        '
        'AmountMenu
        '
        Me.AmountMenu.Name = "AmountMenu"
        Me.AmountMenu.Size = New System.Drawing.Size(161, 22)
        Me.AmountMenu.Text = "AmountMenu"
        '
        'CostCenter
        '
        Me.CostCenter.Name = "CostCenter"
        Me.CostCenter.Size = New System.Drawing.Size(161, 22)
        Me.CostCenter.Text = "CostCenter"
        '
        'ExpDateMenu
        '
        Me.ExpDateMenu.Name = "ExpDateMenu"
        Me.ExpDateMenu.Size = New System.Drawing.Size(161, 22)
        Me.ExpDateMenu.Text = "ExpDateMenu"
        '
        'AmtBfDiscMenu
        '
        Me.AmtBfDiscMenu.Name = "AmtBfDiscMenu"
        Me.AmtBfDiscMenu.Size = New System.Drawing.Size(161, 22)
        Me.AmtBfDiscMenu.Text = "AmtBfDiscMenu"
        '
        'AmtDiscMenu
        '
        Me.AmtDiscMenu.Name = "AmtDiscMenu"
        Me.AmtDiscMenu.Size = New System.Drawing.Size(161, 22)
        Me.AmtDiscMenu.Text = "AmtDiscMenu"
        '
        'VatPerMenu
        '
        Me.VatPerMenu.Name = "VatPerMenu"
        Me.VatPerMenu.Size = New System.Drawing.Size(161, 22)
        Me.VatPerMenu.Text = "VatPerMenu"
        '
        'VatAmtMenu
        '
        Me.VatAmtMenu.Name = "VatAmtMenu"
        Me.VatAmtMenu.Size = New System.Drawing.Size(161, 22)
        Me.VatAmtMenu.Text = "VatAmtMenu"
        '
        'AmtAfVat
        '
        Me.AmtAfVat.Name = "AmtAfVat"
        Me.AmtAfVat.Size = New System.Drawing.Size(161, 22)
        Me.AmtAfVat.Text = "AmtAfVat"
        '
        'VatAccno
        '
        Me.VatAccno.Name = "VatAccno"
        Me.VatAccno.Size = New System.Drawing.Size(161, 22)
        Me.VatAccno.Text = "VatAccno"
        '
        'VatAccName
        '
        Me.VatAccName.Name = "VatAccName"
        Me.VatAccName.Size = New System.Drawing.Size(161, 22)
        Me.VatAccName.Text = "VatAccName"
        '
        'VatClassNo
        '
        Me.VatClassNo.Name = "VatClassNo"
        Me.VatClassNo.Size = New System.Drawing.Size(161, 22)
        Me.VatClassNo.Text = "VatClassNo"
        '
        'VatClassName
        '
        Me.VatClassName.Name = "VatClassName"
        Me.VatClassName.Size = New System.Drawing.Size(161, 22)
        Me.VatClassName.Text = "VatClassName"
        '
        'ItmCost
        '
        Me.ItmCost.Name = "ItmCost"
        Me.ItmCost.Size = New System.Drawing.Size(161, 22)
        Me.ItmCost.Text = "ItmCost"
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HideUnhideMenu, Me.SaveDsMenu, Me.ReDesWindow77TSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PopUpMenu.Size = New System.Drawing.Size(178, 70)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'ReDesWindow77TSM
        '
        Me.ReDesWindow77TSM.Name = "ReDesWindow77TSM"
        Me.ReDesWindow77TSM.Size = New System.Drawing.Size(177, 22)
        Me.ReDesWindow77TSM.Text = "اعادة تصميم النافذة"
        '
        'GRB10
        '
        Me.GRB10.Controls.Add(Me.TxtDiscVar)
        Me.GRB10.Controls.Add(Me.CmbDiscType)
        Me.GRB10.Controls.Add(Me.TxtItmTotDisc)
        Me.GRB10.Controls.Add(Me.Label13)
        Me.GRB10.Controls.Add(Me.TxtDiscTot)
        Me.GRB10.Controls.Add(Me.Label14)
        Me.GRB10.Controls.Add(Me.TxtDiscNet)
        Me.GRB10.Controls.Add(Me.Label15)
        Me.GRB10.Location = New System.Drawing.Point(704, 494)
        Me.GRB10.Name = "GRB10"
        Me.GRB10.Size = New System.Drawing.Size(275, 97)
        Me.GRB10.TabIndex = 268
        Me.GRB10.TabStop = False
        '
        'TxtDiscVar
        '
        Me.TxtDiscVar.BackColor = System.Drawing.Color.White
        Me.TxtDiscVar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscVar.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDiscVar.Location = New System.Drawing.Point(94, 12)
        Me.TxtDiscVar.Name = "TxtDiscVar"
        Me.TxtDiscVar.Size = New System.Drawing.Size(75, 24)
        Me.TxtDiscVar.TabIndex = 147
        Me.TxtDiscVar.TabStop = False
        '
        'CmbDiscType
        '
        Me.CmbDiscType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbDiscType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbDiscType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbDiscType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDiscType.FormattingEnabled = True
        Me.CmbDiscType.Location = New System.Drawing.Point(177, 12)
        Me.CmbDiscType.Name = "CmbDiscType"
        Me.CmbDiscType.Size = New System.Drawing.Size(92, 21)
        Me.CmbDiscType.TabIndex = 146
        '
        'TxtItmTotDisc
        '
        Me.TxtItmTotDisc.BackColor = System.Drawing.Color.LightBlue
        Me.TxtItmTotDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItmTotDisc.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtItmTotDisc.Location = New System.Drawing.Point(18, 41)
        Me.TxtItmTotDisc.Name = "TxtItmTotDisc"
        Me.TxtItmTotDisc.Size = New System.Drawing.Size(150, 24)
        Me.TxtItmTotDisc.TabIndex = 145
        Me.TxtItmTotDisc.TabStop = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.LightGray
        Me.Label13.Location = New System.Drawing.Point(179, 41)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 24)
        Me.Label13.TabIndex = 142
        Me.Label13.Text = "خصم الصنف"
        '
        'TxtDiscTot
        '
        Me.TxtDiscTot.BackColor = System.Drawing.Color.LightBlue
        Me.TxtDiscTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscTot.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDiscTot.Location = New System.Drawing.Point(18, 69)
        Me.TxtDiscTot.Name = "TxtDiscTot"
        Me.TxtDiscTot.Size = New System.Drawing.Size(150, 24)
        Me.TxtDiscTot.TabIndex = 144
        Me.TxtDiscTot.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightGray
        Me.Label14.Location = New System.Drawing.Point(179, 69)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 24)
        Me.Label14.TabIndex = 141
        Me.Label14.Text = "اجمالي الخصومات"
        '
        'TxtDiscNet
        '
        Me.TxtDiscNet.BackColor = System.Drawing.Color.LightBlue
        Me.TxtDiscNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscNet.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDiscNet.Location = New System.Drawing.Point(18, 12)
        Me.TxtDiscNet.Name = "TxtDiscNet"
        Me.TxtDiscNet.Size = New System.Drawing.Size(75, 24)
        Me.TxtDiscNet.TabIndex = 143
        Me.TxtDiscNet.TabStop = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.LightGray
        Me.Label15.Location = New System.Drawing.Point(179, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 24)
        Me.Label15.TabIndex = 140
        Me.Label15.Text = "اجمالي الكميات"
        '
        'GRB11
        '
        Me.GRB11.Controls.Add(Me.Label3)
        Me.GRB11.Controls.Add(Me.LblVatAmnt)
        Me.GRB11.Controls.Add(Me.Label5)
        Me.GRB11.Controls.Add(Me.LblTotAmntAfVat)
        Me.GRB11.Controls.Add(Me.Label2)
        Me.GRB11.Controls.Add(Me.LblAmWithoutDisc)
        Me.GRB11.Controls.Add(Me.Label1)
        Me.GRB11.Controls.Add(Me.LblAmontBDisc)
        Me.GRB11.Controls.Add(Me.TxtInvCost)
        Me.GRB11.Controls.Add(Me.Label17)
        Me.GRB11.Controls.Add(Me.TxtAmntTot)
        Me.GRB11.Controls.Add(Me.Label18)
        Me.GRB11.Location = New System.Drawing.Point(3, 492)
        Me.GRB11.Name = "GRB11"
        Me.GRB11.Size = New System.Drawing.Size(558, 99)
        Me.GRB11.TabIndex = 269
        Me.GRB11.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(152, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 24)
        Me.Label3.TabIndex = 170
        Me.Label3.Text = "المبلغ بعد الضريبة"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblVatAmnt
        '
        Me.LblVatAmnt.BackColor = System.Drawing.Color.DarkGray
        Me.LblVatAmnt.Location = New System.Drawing.Point(7, 12)
        Me.LblVatAmnt.Name = "LblVatAmnt"
        Me.LblVatAmnt.Size = New System.Drawing.Size(142, 24)
        Me.LblVatAmnt.TabIndex = 169
        Me.LblVatAmnt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightGray
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label5.Location = New System.Drawing.Point(152, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 24)
        Me.Label5.TabIndex = 168
        Me.Label5.Text = "مبلغ الضريبة"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotAmntAfVat
        '
        Me.LblTotAmntAfVat.BackColor = System.Drawing.Color.LightGray
        Me.LblTotAmntAfVat.Location = New System.Drawing.Point(7, 39)
        Me.LblTotAmntAfVat.Name = "LblTotAmntAfVat"
        Me.LblTotAmntAfVat.Size = New System.Drawing.Size(142, 24)
        Me.LblTotAmntAfVat.TabIndex = 167
        Me.LblTotAmntAfVat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(430, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 24)
        Me.Label2.TabIndex = 166
        Me.Label2.Text = "مبلغ بعد خصم الصنف"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAmWithoutDisc
        '
        Me.LblAmWithoutDisc.BackColor = System.Drawing.Color.DarkGray
        Me.LblAmWithoutDisc.Location = New System.Drawing.Point(285, 12)
        Me.LblAmWithoutDisc.Name = "LblAmWithoutDisc"
        Me.LblAmWithoutDisc.Size = New System.Drawing.Size(142, 24)
        Me.LblAmWithoutDisc.TabIndex = 165
        Me.LblAmWithoutDisc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(430, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 24)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "المبلغ قبل الخصم"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAmontBDisc
        '
        Me.LblAmontBDisc.BackColor = System.Drawing.Color.LightGray
        Me.LblAmontBDisc.Location = New System.Drawing.Point(285, 39)
        Me.LblAmontBDisc.Name = "LblAmontBDisc"
        Me.LblAmontBDisc.Size = New System.Drawing.Size(142, 24)
        Me.LblAmontBDisc.TabIndex = 155
        Me.LblAmontBDisc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtInvCost
        '
        Me.TxtInvCost.BackColor = System.Drawing.Color.LightGreen
        Me.TxtInvCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInvCost.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtInvCost.Location = New System.Drawing.Point(5, 69)
        Me.TxtInvCost.Name = "TxtInvCost"
        Me.TxtInvCost.Size = New System.Drawing.Size(142, 24)
        Me.TxtInvCost.TabIndex = 149
        Me.TxtInvCost.TabStop = False
        Me.TxtInvCost.Visible = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightGray
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label17.Location = New System.Drawing.Point(150, 68)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 24)
        Me.Label17.TabIndex = 148
        Me.Label17.Text = "تكلفة الفاتورة"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label17.Visible = False
        '
        'TxtAmntTot
        '
        Me.TxtAmntTot.BackColor = System.Drawing.Color.MistyRose
        Me.TxtAmntTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmntTot.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtAmntTot.Location = New System.Drawing.Point(285, 67)
        Me.TxtAmntTot.Name = "TxtAmntTot"
        Me.TxtAmntTot.Size = New System.Drawing.Size(142, 24)
        Me.TxtAmntTot.TabIndex = 147
        Me.TxtAmntTot.TabStop = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightGray
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label18.Location = New System.Drawing.Point(430, 67)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 24)
        Me.Label18.TabIndex = 146
        Me.Label18.Text = "القيمة بعد الخصم"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtSerchOriDocNo
        '
        Me.TxtSerchOriDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchOriDocNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchOriDocNo.Location = New System.Drawing.Point(323, 13)
        Me.TxtSerchOriDocNo.Name = "TxtSerchOriDocNo"
        Me.TxtSerchOriDocNo.Size = New System.Drawing.Size(29, 23)
        Me.TxtSerchOriDocNo.TabIndex = 119
        '
        'TxtSerchVouTbl
        '
        Me.TxtSerchVouTbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchVouTbl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchVouTbl.Location = New System.Drawing.Point(290, 13)
        Me.TxtSerchVouTbl.Name = "TxtSerchVouTbl"
        Me.TxtSerchVouTbl.Size = New System.Drawing.Size(29, 23)
        Me.TxtSerchVouTbl.TabIndex = 118
        '
        'TxtSerchDocNo
        '
        Me.TxtSerchDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchDocNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchDocNo.Location = New System.Drawing.Point(356, 13)
        Me.TxtSerchDocNo.Name = "TxtSerchDocNo"
        Me.TxtSerchDocNo.Size = New System.Drawing.Size(29, 23)
        Me.TxtSerchDocNo.TabIndex = 117
        '
        'TxtSerchTBLName
        '
        Me.TxtSerchTBLName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchTBLName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchTBLName.Location = New System.Drawing.Point(389, 13)
        Me.TxtSerchTBLName.Name = "TxtSerchTBLName"
        Me.TxtSerchTBLName.Size = New System.Drawing.Size(29, 23)
        Me.TxtSerchTBLName.TabIndex = 116
        '
        'TxtSerchFileName
        '
        Me.TxtSerchFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchFileName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchFileName.Location = New System.Drawing.Point(422, 13)
        Me.TxtSerchFileName.Name = "TxtSerchFileName"
        Me.TxtSerchFileName.Size = New System.Drawing.Size(29, 23)
        Me.TxtSerchFileName.TabIndex = 115
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(257, 13)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(29, 23)
        Me.TextBox1.TabIndex = 114
        '
        'Form77
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 624)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GRB11)
        Me.Controls.Add(Me.GRB10)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.TxtEstUserName)
        Me.Controls.Add(Me.TGV)
        Me.Controls.Add(Me.MskUTimeA)
        Me.Controls.Add(Me.TxtEstUserNo)
        Me.Controls.Add(Me.TxtGregNo)
        Me.Controls.Add(Me.GRB7)
        Me.Controls.Add(Me.GRB4)
        Me.Controls.Add(Me.GRB6)
        Me.Controls.Add(Me.GRB9)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.GRB8)
        Me.Controls.Add(Me.MskUDateA)
        Me.Controls.Add(Me.GRB5)
        Me.Name = "Form77"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form77"
        Me.GRB3.ResumeLayout(False)
        Me.GRB3.PerformLayout()
        Me.GRB7.ResumeLayout(False)
        Me.GRB7.PerformLayout()
        Me.GRB4.ResumeLayout(False)
        Me.GRB4.PerformLayout()
        Me.GRB6.ResumeLayout(False)
        Me.GRB9.ResumeLayout(False)
        Me.GRB9.PerformLayout()
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB8.ResumeLayout(False)
        Me.GRB8.PerformLayout()
        Me.GRB5.ResumeLayout(False)
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.PopUpMenu.ResumeLayout(False)
        Me.GRB10.ResumeLayout(False)
        Me.GRB10.PerformLayout()
        Me.GRB11.ResumeLayout(False)
        Me.GRB11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
