Partial Class Form60
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form60))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CurrName = New System.Windows.Forms.ToolStripMenuItem()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.DTPFTime = New System.Windows.Forms.DateTimePicker()
        Me.LblTime = New System.Windows.Forms.Label()
        Me.BtnImpData = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.BDN = New System.Windows.Forms.Button()
        Me.BUP = New System.Windows.Forms.Button()
        Me.CombNo = New System.Windows.Forms.ComboBox()
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TXTNO = New System.Windows.Forms.TextBox()
        Me.L1 = New System.Windows.Forms.Label()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.ChargeMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CostCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.Notesmenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurncyDbMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmountMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Desc2Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiscMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Desc3Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Desc1Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PriceMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnitMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.lengthMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.QtyMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.widthMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveDsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.heightMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.weightMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtAmntMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Itmno = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sermenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideUnhideMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText01Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText02Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText03Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText04Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrderNoTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlSHadTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpDateMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText05Menu = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.GRB8 = New System.Windows.Forms.GroupBox()
        Me.CmbCurrency = New System.Windows.Forms.ComboBox()
        Me.C1 = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GetOriginalDesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReDesWindowTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.LblvatNo = New System.Windows.Forms.Label()
        Me.TxtvatNo = New System.Windows.Forms.TextBox()
        Me.LblCust2Address = New System.Windows.Forms.Label()
        Me.TxtCust2Address = New System.Windows.Forms.TextBox()
        Me.LblCust2Mobile = New System.Windows.Forms.Label()
        Me.TxtCust2Mobile = New System.Windows.Forms.TextBox()
        Me.BtnCust2Search = New System.Windows.Forms.Button()
        Me.CmbCust2Name = New System.Windows.Forms.ComboBox()
        Me.LblCust2Accno = New System.Windows.Forms.Label()
        Me.TxtCust2Accno = New System.Windows.Forms.TextBox()
        Me.LblCust2No = New System.Windows.Forms.Label()
        Me.LblCustAddress = New System.Windows.Forms.Label()
        Me.TxtCustAddress = New System.Windows.Forms.TextBox()
        Me.LblCustMobile = New System.Windows.Forms.Label()
        Me.TxtCustMobil = New System.Windows.Forms.TextBox()
        Me.BtnCustSearch = New System.Windows.Forms.Button()
        Me.CmbCustName = New System.Windows.Forms.ComboBox()
        Me.LblCustNo = New System.Windows.Forms.Label()
        Me.TxtCustNo = New System.Windows.Forms.TextBox()
        Me.LblCashAco = New System.Windows.Forms.Label()
        Me.GRB5 = New System.Windows.Forms.GroupBox()
        Me.CmbDsnerName = New System.Windows.Forms.ComboBox()
        Me.LblDsnerNo = New System.Windows.Forms.Label()
        Me.LblDesign = New System.Windows.Forms.Label()
        Me.CmbSalesMan = New System.Windows.Forms.ComboBox()
        Me.LblSalesManNo = New System.Windows.Forms.Label()
        Me.BtnSalesSearch = New System.Windows.Forms.Button()
        Me.CmbSalesAcc = New System.Windows.Forms.ComboBox()
        Me.LblSalesMan = New System.Windows.Forms.Label()
        Me.LblSalesAcc = New System.Windows.Forms.Label()
        Me.LblSalesAccNo = New System.Windows.Forms.Label()
        Me.GRB6 = New System.Windows.Forms.GroupBox()
        Me.RdDlvryNo = New System.Windows.Forms.RadioButton()
        Me.RdDlvryOk = New System.Windows.Forms.RadioButton()
        Me.BtnCCSearch = New System.Windows.Forms.Button()
        Me.CmbCostCenter = New System.Windows.Forms.ComboBox()
        Me.LblDlvry = New System.Windows.Forms.Label()
        Me.LblCostCenter = New System.Windows.Forms.Label()
        Me.LblCostCenterNo = New System.Windows.Forms.Label()
        Me.GRB4 = New System.Windows.Forms.GroupBox()
        Me.TxtPayAmount3 = New System.Windows.Forms.TextBox()
        Me.TxtPayAmount2 = New System.Windows.Forms.TextBox()
        Me.TxtPayAmount1 = New System.Windows.Forms.TextBox()
        Me.CmbPayWay3 = New System.Windows.Forms.ComboBox()
        Me.LblPayWay = New System.Windows.Forms.Label()
        Me.CmbPayWay2 = New System.Windows.Forms.ComboBox()
        Me.CmbPayWay1 = New System.Windows.Forms.ComboBox()
        Me.LblPayWay2 = New System.Windows.Forms.Label()
        Me.LblPayWay1 = New System.Windows.Forms.Label()
        Me.GRB10 = New System.Windows.Forms.GroupBox()
        Me.TxtDiscVar = New System.Windows.Forms.TextBox()
        Me.CmbDiscType = New System.Windows.Forms.ComboBox()
        Me.TxtItmTotDisc = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtDiscTot = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtDiscNet = New System.Windows.Forms.TextBox()
        Me.GRB11 = New System.Windows.Forms.GroupBox()
        Me.TxtCashPay = New System.Windows.Forms.TextBox()
        Me.LblCashPay = New System.Windows.Forms.Label()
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
        Me.GRB7 = New System.Windows.Forms.GroupBox()
        Me.TxtRef = New System.Windows.Forms.TextBox()
        Me.LblRef = New System.Windows.Forms.Label()
        Me.TxtNotes = New System.Windows.Forms.TextBox()
        Me.LblNotes = New System.Windows.Forms.Label()
        Me.TxtGregNo = New System.Windows.Forms.Label()
        Me.TxtItmQnt = New System.Windows.Forms.TextBox()
        Me.LblTOTDB = New System.Windows.Forms.Label()
        Me.ChkRcptDoc = New System.Windows.Forms.CheckBox()
        Me.ChkSendEmail = New System.Windows.Forms.CheckBox()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.TxtSerchOriDocNo = New System.Windows.Forms.TextBox()
        Me.TGV = New System.Windows.Forms.TextBox()
        Me.MskUDateA = New System.Windows.Forms.MaskedTextBox()
        Me.TxtEstUserName = New System.Windows.Forms.TextBox()
        Me.TxtEstUserNo = New System.Windows.Forms.TextBox()
        Me.MskUTimeA = New System.Windows.Forms.MaskedTextBox()
        Me.TxtSerchVouTbl = New System.Windows.Forms.TextBox()
        Me.TxtSerchDocNo = New System.Windows.Forms.TextBox()
        Me.TxtSerchTBLName = New System.Windows.Forms.TextBox()
        Me.TxtSerchFileName = New System.Windows.Forms.TextBox()
        Me.CombNoCopy01 = New System.Windows.Forms.ComboBox()
        Me.TXT2 = New System.Windows.Forms.TextBox()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnReview = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.Btnprint = New System.Windows.Forms.RadioButton()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GRB12 = New System.Windows.Forms.GroupBox()
        Me.DGV801 = New System.Windows.Forms.DataGridView()
        Me.LblBaki = New System.Windows.Forms.Label()
        Me.ChkCustServ = New System.Windows.Forms.CheckBox()
        Me.GRB9 = New System.Windows.Forms.GroupBox()
        Me.ChkImpWrkCar = New System.Windows.Forms.CheckBox()
        Me.CmbWrkImp = New System.Windows.Forms.ComboBox()
        Me.BtnWrkImp = New System.Windows.Forms.Button()
        Me.GRB1.SuspendLayout()
        Me.GRB8.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopUpMenu.SuspendLayout()
        Me.GRB3.SuspendLayout()
        Me.GRB5.SuspendLayout()
        Me.GRB6.SuspendLayout()
        Me.GRB4.SuspendLayout()
        Me.GRB10.SuspendLayout()
        Me.GRB11.SuspendLayout()
        Me.GRB7.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.FLP1.SuspendLayout()
        Me.GRB12.SuspendLayout()
        CType(Me.DGV801, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB9.SuspendLayout()
        Me.SuspendLayout()
        '
        'CurrName
        '
        Me.CurrName.Name = "CurrName"
        Me.CurrName.Size = New System.Drawing.Size(161, 22)
        Me.CurrName.Text = "CurrName"
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.DTPFTime)
        Me.GRB1.Controls.Add(Me.LblTime)
        Me.GRB1.Controls.Add(Me.BtnImpData)
        Me.GRB1.Controls.Add(Me.BDN)
        Me.GRB1.Controls.Add(Me.BUP)
        Me.GRB1.Controls.Add(Me.CombNo)
        Me.GRB1.Controls.Add(Me.MskFDATE)
        Me.GRB1.Controls.Add(Me.Lbl2)
        Me.GRB1.Controls.Add(Me.TXTNO)
        Me.GRB1.Controls.Add(Me.L1)
        Me.GRB1.Controls.Add(Me.BtnSearch)
        Me.GRB1.Location = New System.Drawing.Point(2, 44)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(570, 45)
        Me.GRB1.TabIndex = 1
        Me.GRB1.TabStop = False
        '
        'DTPFTime
        '
        Me.DTPFTime.CalendarFont = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPFTime.CustomFormat = "HH:mm"
        Me.DTPFTime.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.DTPFTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFTime.Location = New System.Drawing.Point(507, 11)
        Me.DTPFTime.Name = "DTPFTime"
        Me.DTPFTime.ShowUpDown = True
        Me.DTPFTime.Size = New System.Drawing.Size(58, 24)
        Me.DTPFTime.TabIndex = 194
        '
        'LblTime
        '
        Me.LblTime.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblTime.Location = New System.Drawing.Point(464, 11)
        Me.LblTime.Name = "LblTime"
        Me.LblTime.Size = New System.Drawing.Size(40, 24)
        Me.LblTime.TabIndex = 193
        Me.LblTime.Text = "الوقت"
        '
        'BtnImpData
        '
        Me.BtnImpData.ImageIndex = 2
        Me.BtnImpData.ImageList = Me.ImageList2
        Me.BtnImpData.Location = New System.Drawing.Point(261, 19)
        Me.BtnImpData.Name = "BtnImpData"
        Me.BtnImpData.Size = New System.Drawing.Size(48, 34)
        Me.BtnImpData.TabIndex = 192
        Me.BtnImpData.TabStop = False
        Me.BtnImpData.UseVisualStyleBackColor = True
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
        Me.ImageList2.Images.SetKeyName(5, "Zerode-Plump-Search.ico")
        Me.ImageList2.Images.SetKeyName(6, "Uriy1966-Steel-System-Search.ico")
        Me.ImageList2.Images.SetKeyName(7, "Search03.ico")
        '
        'BDN
        '
        Me.BDN.ImageIndex = 1
        Me.BDN.ImageList = Me.ImageList2
        Me.BDN.Location = New System.Drawing.Point(202, 8)
        Me.BDN.Name = "BDN"
        Me.BDN.Size = New System.Drawing.Size(29, 34)
        Me.BDN.TabIndex = 103
        Me.BDN.UseVisualStyleBackColor = True
        '
        'BUP
        '
        Me.BUP.ImageIndex = 0
        Me.BUP.ImageList = Me.ImageList2
        Me.BUP.Location = New System.Drawing.Point(230, 8)
        Me.BUP.Name = "BUP"
        Me.BUP.Size = New System.Drawing.Size(29, 34)
        Me.BUP.TabIndex = 102
        Me.BUP.UseVisualStyleBackColor = True
        '
        'CombNo
        '
        Me.CombNo.FormattingEnabled = True
        Me.CombNo.Location = New System.Drawing.Point(109, 13)
        Me.CombNo.Name = "CombNo"
        Me.CombNo.Size = New System.Drawing.Size(90, 21)
        Me.CombNo.TabIndex = 14
        '
        'MskFDATE
        '
        Me.MskFDATE.AllowDrop = True
        Me.MskFDATE.Location = New System.Drawing.Point(387, 13)
        Me.MskFDATE.Mask = "00 /00 /0000"
        Me.MskFDATE.Name = "MskFDATE"
        Me.MskFDATE.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskFDATE.Size = New System.Drawing.Size(71, 20)
        Me.MskFDATE.TabIndex = 15
        Me.MskFDATE.ValidatingType = GetType(Date)
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl2.Location = New System.Drawing.Point(312, 12)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(73, 24)
        Me.Lbl2.TabIndex = 105
        Me.Lbl2.Text = "تاريخ السند"
        '
        'TXTNO
        '
        Me.TXTNO.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXTNO.Location = New System.Drawing.Point(111, 13)
        Me.TXTNO.Name = "TXTNO"
        Me.TXTNO.Size = New System.Drawing.Size(85, 24)
        Me.TXTNO.TabIndex = 13
        '
        'L1
        '
        Me.L1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.L1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L1.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L1.Location = New System.Drawing.Point(6, 13)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(98, 24)
        Me.L1.TabIndex = 101
        Me.L1.Text = "رقم السند"
        Me.L1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnSearch
        '
        Me.BtnSearch.BackgroundImage = My.Resources.Resources.Search03
        Me.BtnSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnSearch.ImageIndex = 7
        Me.BtnSearch.Location = New System.Drawing.Point(260, 8)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnSearch.TabIndex = 104
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'ChargeMenu
        '
        Me.ChargeMenu.Name = "ChargeMenu"
        Me.ChargeMenu.Size = New System.Drawing.Size(161, 22)
        Me.ChargeMenu.Text = "ChargeMenu"
        '
        'CostCenter
        '
        Me.CostCenter.Name = "CostCenter"
        Me.CostCenter.Size = New System.Drawing.Size(161, 22)
        Me.CostCenter.Text = "CostCenter"
        '
        'Notesmenu
        '
        Me.Notesmenu.Name = "Notesmenu"
        Me.Notesmenu.Size = New System.Drawing.Size(161, 22)
        Me.Notesmenu.Text = "Notesmenu"
        '
        'CurncyDbMenu
        '
        Me.CurncyDbMenu.Name = "CurncyDbMenu"
        Me.CurncyDbMenu.Size = New System.Drawing.Size(161, 22)
        Me.CurncyDbMenu.Text = "CurncyDbMenu"
        '
        'AmountMenu
        '
        Me.AmountMenu.Name = "AmountMenu"
        Me.AmountMenu.Size = New System.Drawing.Size(161, 22)
        Me.AmountMenu.Text = "AmountMenu"
        '
        'Desc2Menu
        '
        Me.Desc2Menu.Name = "Desc2Menu"
        Me.Desc2Menu.Size = New System.Drawing.Size(161, 22)
        Me.Desc2Menu.Text = "Desc2Menu"
        '
        'DiscMenu
        '
        Me.DiscMenu.Name = "DiscMenu"
        Me.DiscMenu.Size = New System.Drawing.Size(161, 22)
        Me.DiscMenu.Text = "DiscMenu"
        '
        'Desc3Menu
        '
        Me.Desc3Menu.Name = "Desc3Menu"
        Me.Desc3Menu.Size = New System.Drawing.Size(161, 22)
        Me.Desc3Menu.Text = "Desc3Menu"
        '
        'Desc1Menu
        '
        Me.Desc1Menu.Name = "Desc1Menu"
        Me.Desc1Menu.Size = New System.Drawing.Size(161, 22)
        Me.Desc1Menu.Text = "Desc1Menu"
        '
        'PriceMenu
        '
        Me.PriceMenu.Name = "PriceMenu"
        Me.PriceMenu.Size = New System.Drawing.Size(161, 22)
        Me.PriceMenu.Text = "PriceMenu"
        '
        'UnitMenu
        '
        Me.UnitMenu.Name = "UnitMenu"
        Me.UnitMenu.Size = New System.Drawing.Size(161, 22)
        Me.UnitMenu.Text = "UnitMenu"
        '
        'lengthMenu
        '
        Me.lengthMenu.Name = "lengthMenu"
        Me.lengthMenu.Size = New System.Drawing.Size(161, 22)
        Me.lengthMenu.Text = "lengthMenu"
        '
        'QtyMenu
        '
        Me.QtyMenu.Name = "QtyMenu"
        Me.QtyMenu.Size = New System.Drawing.Size(161, 22)
        Me.QtyMenu.Text = "QtyMenu"
        '
        'widthMenu
        '
        Me.widthMenu.Name = "widthMenu"
        Me.widthMenu.Size = New System.Drawing.Size(161, 22)
        Me.widthMenu.Text = "widthMenu"
        '
        'SaveDsMenu
        '
        Me.SaveDsMenu.Name = "SaveDsMenu"
        Me.SaveDsMenu.Size = New System.Drawing.Size(192, 22)
        Me.SaveDsMenu.Text = "حفـظ تصميـم الجـدول"
        '
        'heightMenu
        '
        Me.heightMenu.Name = "heightMenu"
        Me.heightMenu.Size = New System.Drawing.Size(161, 22)
        Me.heightMenu.Text = "heightMenu"
        '
        'weightMenu
        '
        Me.weightMenu.Name = "weightMenu"
        Me.weightMenu.Size = New System.Drawing.Size(161, 22)
        Me.weightMenu.Text = "weightMenu"
        '
        'ExtAmntMenu
        '
        Me.ExtAmntMenu.Name = "ExtAmntMenu"
        Me.ExtAmntMenu.Size = New System.Drawing.Size(161, 22)
        Me.ExtAmntMenu.Text = "ExtAmntMenu"
        '
        'Itmno
        '
        Me.Itmno.Name = "Itmno"
        Me.Itmno.Size = New System.Drawing.Size(161, 22)
        Me.Itmno.Text = "Itmno"
        '
        'Sermenu
        '
        Me.Sermenu.Name = "Sermenu"
        Me.Sermenu.Size = New System.Drawing.Size(161, 22)
        Me.Sermenu.Text = "Sermenu"
        '
        'HideUnhideMenu
        '
        Me.HideUnhideMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sermenu, Me.Itmno, Me.Desc1Menu, Me.Desc2Menu, Me.Desc3Menu, Me.UnitMenu, Me.QtyMenu, Me.PriceMenu, Me.DiscMenu, Me.AmountMenu, Me.CostCenter, Me.CurrName, Me.ChargeMenu, Me.CurncyDbMenu, Me.Notesmenu, Me.RefMenu, Me.lengthMenu, Me.widthMenu, Me.heightMenu, Me.weightMenu, Me.ExtAmntMenu, Me.GText01Menu, Me.GText02Menu, Me.GText03Menu, Me.GText04Menu, Me.OrderNoTSM, Me.AlSHadTSM, Me.ExpDateMenu, Me.GText05Menu, Me.AmtBfDiscMenu, Me.AmtDiscMenu, Me.VatPerMenu, Me.VatAmtMenu, Me.AmtAfVat, Me.VatAccno, Me.VatAccName, Me.VatClassNo, Me.VatClassName, Me.ItmCost})
        Me.HideUnhideMenu.Name = "HideUnhideMenu"
        Me.HideUnhideMenu.Size = New System.Drawing.Size(192, 22)
        Me.HideUnhideMenu.Text = "اخفاء واظهار الاعمدة"
        '
        'RefMenu
        '
        Me.RefMenu.Name = "RefMenu"
        Me.RefMenu.Size = New System.Drawing.Size(161, 22)
        Me.RefMenu.Text = "RefMenu"
        '
        'GText01Menu
        '
        Me.GText01Menu.Name = "GText01Menu"
        Me.GText01Menu.Size = New System.Drawing.Size(161, 22)
        Me.GText01Menu.Text = "GText01Menu"
        '
        'GText02Menu
        '
        Me.GText02Menu.Name = "GText02Menu"
        Me.GText02Menu.Size = New System.Drawing.Size(161, 22)
        Me.GText02Menu.Text = "GText02Menu"
        '
        'GText03Menu
        '
        Me.GText03Menu.Name = "GText03Menu"
        Me.GText03Menu.Size = New System.Drawing.Size(161, 22)
        Me.GText03Menu.Text = "GText03Menu"
        '
        'GText04Menu
        '
        Me.GText04Menu.Name = "GText04Menu"
        Me.GText04Menu.Size = New System.Drawing.Size(161, 22)
        Me.GText04Menu.Text = "GText04Menu"
        '
        'OrderNoTSM
        '
        Me.OrderNoTSM.Name = "OrderNoTSM"
        Me.OrderNoTSM.Size = New System.Drawing.Size(161, 22)
        Me.OrderNoTSM.Text = "OrderNo"
        '
        'AlSHadTSM
        '
        Me.AlSHadTSM.Name = "AlSHadTSM"
        Me.AlSHadTSM.Size = New System.Drawing.Size(161, 22)
        Me.AlSHadTSM.Text = "AlSHad"
        '
        'ExpDateMenu
        '
        Me.ExpDateMenu.Name = "ExpDateMenu"
        Me.ExpDateMenu.Size = New System.Drawing.Size(161, 22)
        Me.ExpDateMenu.Text = "ExpDateMenu"
        '
        'GText05Menu
        '
        Me.GText05Menu.Name = "GText05Menu"
        Me.GText05Menu.Size = New System.Drawing.Size(161, 22)
        Me.GText05Menu.Text = "GText05Menu"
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
        'GRB8
        '
        Me.GRB8.Controls.Add(Me.CmbCurrency)
        Me.GRB8.Controls.Add(Me.C1)
        Me.GRB8.Controls.Add(Me.DGV1)
        Me.GRB8.Location = New System.Drawing.Point(3, 310)
        Me.GRB8.Name = "GRB8"
        Me.GRB8.Size = New System.Drawing.Size(987, 261)
        Me.GRB8.TabIndex = 8
        Me.GRB8.TabStop = False
        Me.GRB8.Text = " "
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
        'C1
        '
        Me.C1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.C1.Location = New System.Drawing.Point(76, 89)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(85, 24)
        Me.C1.TabIndex = 202
        '
        'DGV1
        '
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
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
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(3, 16)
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
        Me.DGV1.Size = New System.Drawing.Size(981, 242)
        Me.DGV1.TabIndex = 201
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
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HideUnhideMenu, Me.SaveDsMenu, Me.GetOriginalDesMenu, Me.ReDesWindowTSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.Size = New System.Drawing.Size(193, 92)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'GetOriginalDesMenu
        '
        Me.GetOriginalDesMenu.Name = "GetOriginalDesMenu"
        Me.GetOriginalDesMenu.Size = New System.Drawing.Size(192, 22)
        Me.GetOriginalDesMenu.Text = "تصميم النافذة الافتراضي"
        '
        'ReDesWindowTSM
        '
        Me.ReDesWindowTSM.Name = "ReDesWindowTSM"
        Me.ReDesWindowTSM.Size = New System.Drawing.Size(192, 22)
        Me.ReDesWindowTSM.Text = "اعادة تصميم النافذة"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Kyo-Tux-Phuzion-Sign-Select.ico")
        Me.ImageList1.Images.SetKeyName(1, "ico_compstui0004.ico")
        '
        'GRB3
        '
        Me.GRB3.Controls.Add(Me.LblvatNo)
        Me.GRB3.Controls.Add(Me.TxtvatNo)
        Me.GRB3.Controls.Add(Me.LblCust2Address)
        Me.GRB3.Controls.Add(Me.TxtCust2Address)
        Me.GRB3.Controls.Add(Me.LblCust2Mobile)
        Me.GRB3.Controls.Add(Me.TxtCust2Mobile)
        Me.GRB3.Controls.Add(Me.BtnCust2Search)
        Me.GRB3.Controls.Add(Me.CmbCust2Name)
        Me.GRB3.Controls.Add(Me.LblCust2Accno)
        Me.GRB3.Controls.Add(Me.TxtCust2Accno)
        Me.GRB3.Controls.Add(Me.LblCust2No)
        Me.GRB3.Controls.Add(Me.LblCustAddress)
        Me.GRB3.Controls.Add(Me.TxtCustAddress)
        Me.GRB3.Controls.Add(Me.LblCustMobile)
        Me.GRB3.Controls.Add(Me.TxtCustMobil)
        Me.GRB3.Controls.Add(Me.BtnCustSearch)
        Me.GRB3.Controls.Add(Me.CmbCustName)
        Me.GRB3.Controls.Add(Me.LblCustNo)
        Me.GRB3.Controls.Add(Me.TxtCustNo)
        Me.GRB3.Controls.Add(Me.LblCashAco)
        Me.GRB3.Location = New System.Drawing.Point(3, 88)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.Size = New System.Drawing.Size(570, 190)
        Me.GRB3.TabIndex = 2
        Me.GRB3.TabStop = False
        '
        'LblvatNo
        '
        Me.LblvatNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblvatNo.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblvatNo.Location = New System.Drawing.Point(311, 159)
        Me.LblvatNo.Name = "LblvatNo"
        Me.LblvatNo.Size = New System.Drawing.Size(100, 25)
        Me.LblvatNo.TabIndex = 124
        Me.LblvatNo.Text = "الرقم الضريبي"
        Me.LblvatNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtvatNo
        '
        Me.TxtvatNo.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtvatNo.Location = New System.Drawing.Point(417, 159)
        Me.TxtvatNo.Name = "TxtvatNo"
        Me.TxtvatNo.Size = New System.Drawing.Size(147, 23)
        Me.TxtvatNo.TabIndex = 123
        '
        'LblCust2Address
        '
        Me.LblCust2Address.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblCust2Address.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblCust2Address.Location = New System.Drawing.Point(6, 157)
        Me.LblCust2Address.Name = "LblCust2Address"
        Me.LblCust2Address.Size = New System.Drawing.Size(100, 25)
        Me.LblCust2Address.TabIndex = 120
        Me.LblCust2Address.Text = "العنوان"
        Me.LblCust2Address.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCust2Address
        '
        Me.TxtCust2Address.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCust2Address.Location = New System.Drawing.Point(111, 156)
        Me.TxtCust2Address.Name = "TxtCust2Address"
        Me.TxtCust2Address.Size = New System.Drawing.Size(189, 22)
        Me.TxtCust2Address.TabIndex = 117
        '
        'LblCust2Mobile
        '
        Me.LblCust2Mobile.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblCust2Mobile.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblCust2Mobile.Location = New System.Drawing.Point(311, 132)
        Me.LblCust2Mobile.Name = "LblCust2Mobile"
        Me.LblCust2Mobile.Size = New System.Drawing.Size(100, 25)
        Me.LblCust2Mobile.TabIndex = 122
        Me.LblCust2Mobile.Text = "الجوال"
        Me.LblCust2Mobile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCust2Mobile
        '
        Me.TxtCust2Mobile.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCust2Mobile.Location = New System.Drawing.Point(416, 132)
        Me.TxtCust2Mobile.Name = "TxtCust2Mobile"
        Me.TxtCust2Mobile.Size = New System.Drawing.Size(147, 23)
        Me.TxtCust2Mobile.TabIndex = 116
        '
        'BtnCust2Search
        '
        Me.BtnCust2Search.BackgroundImage = CType(resources.GetObject("BtnCust2Search.BackgroundImage"), System.Drawing.Image)
        Me.BtnCust2Search.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCust2Search.ImageIndex = 5
        Me.BtnCust2Search.Location = New System.Drawing.Point(517, 97)
        Me.BtnCust2Search.Name = "BtnCust2Search"
        Me.BtnCust2Search.Size = New System.Drawing.Size(48, 34)
        Me.BtnCust2Search.TabIndex = 121
        Me.BtnCust2Search.TabStop = False
        Me.BtnCust2Search.UseVisualStyleBackColor = True
        '
        'CmbCust2Name
        '
        Me.CmbCust2Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCust2Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCust2Name.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCust2Name.FormattingEnabled = True
        Me.CmbCust2Name.Location = New System.Drawing.Point(111, 98)
        Me.CmbCust2Name.Name = "CmbCust2Name"
        Me.CmbCust2Name.Size = New System.Drawing.Size(382, 24)
        Me.CmbCust2Name.TabIndex = 114
        '
        'LblCust2Accno
        '
        Me.LblCust2Accno.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblCust2Accno.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblCust2Accno.Location = New System.Drawing.Point(6, 128)
        Me.LblCust2Accno.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.LblCust2Accno.Name = "LblCust2Accno"
        Me.LblCust2Accno.Size = New System.Drawing.Size(100, 25)
        Me.LblCust2Accno.TabIndex = 119
        Me.LblCust2Accno.Text = "رقم الحساب"
        Me.LblCust2Accno.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtCust2Accno
        '
        Me.TxtCust2Accno.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCust2Accno.Location = New System.Drawing.Point(111, 128)
        Me.TxtCust2Accno.Name = "TxtCust2Accno"
        Me.TxtCust2Accno.Size = New System.Drawing.Size(189, 22)
        Me.TxtCust2Accno.TabIndex = 115
        '
        'LblCust2No
        '
        Me.LblCust2No.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblCust2No.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblCust2No.Location = New System.Drawing.Point(6, 99)
        Me.LblCust2No.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.LblCust2No.Name = "LblCust2No"
        Me.LblCust2No.Size = New System.Drawing.Size(100, 25)
        Me.LblCust2No.TabIndex = 118
        Me.LblCust2No.Text = "حساب العميل"
        Me.LblCust2No.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCustAddress
        '
        Me.LblCustAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblCustAddress.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblCustAddress.Location = New System.Drawing.Point(6, 70)
        Me.LblCustAddress.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.LblCustAddress.Name = "LblCustAddress"
        Me.LblCustAddress.Size = New System.Drawing.Size(100, 25)
        Me.LblCustAddress.TabIndex = 111
        Me.LblCustAddress.Text = "العنوان"
        Me.LblCustAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtCustAddress
        '
        Me.TxtCustAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCustAddress.Location = New System.Drawing.Point(111, 70)
        Me.TxtCustAddress.Name = "TxtCustAddress"
        Me.TxtCustAddress.Size = New System.Drawing.Size(436, 22)
        Me.TxtCustAddress.TabIndex = 19
        '
        'LblCustMobile
        '
        Me.LblCustMobile.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblCustMobile.Location = New System.Drawing.Point(311, 43)
        Me.LblCustMobile.Name = "LblCustMobile"
        Me.LblCustMobile.Size = New System.Drawing.Size(100, 24)
        Me.LblCustMobile.TabIndex = 113
        Me.LblCustMobile.Text = "الجوال"
        Me.LblCustMobile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustMobil
        '
        Me.TxtCustMobil.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCustMobil.Location = New System.Drawing.Point(417, 43)
        Me.TxtCustMobil.Name = "TxtCustMobil"
        Me.TxtCustMobil.Size = New System.Drawing.Size(147, 25)
        Me.TxtCustMobil.TabIndex = 18
        '
        'BtnCustSearch
        '
        Me.BtnCustSearch.BackgroundImage = CType(resources.GetObject("BtnCustSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnCustSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCustSearch.ImageIndex = 5
        Me.BtnCustSearch.Location = New System.Drawing.Point(517, 8)
        Me.BtnCustSearch.Name = "BtnCustSearch"
        Me.BtnCustSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnCustSearch.TabIndex = 112
        Me.BtnCustSearch.TabStop = False
        Me.BtnCustSearch.UseVisualStyleBackColor = True
        '
        'CmbCustName
        '
        Me.CmbCustName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCustName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCustName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCustName.FormattingEnabled = True
        Me.CmbCustName.Location = New System.Drawing.Point(111, 12)
        Me.CmbCustName.Name = "CmbCustName"
        Me.CmbCustName.Size = New System.Drawing.Size(350, 24)
        Me.CmbCustName.TabIndex = 16
        '
        'LblCustNo
        '
        Me.LblCustNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblCustNo.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblCustNo.Location = New System.Drawing.Point(6, 41)
        Me.LblCustNo.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.LblCustNo.Name = "LblCustNo"
        Me.LblCustNo.Size = New System.Drawing.Size(100, 25)
        Me.LblCustNo.TabIndex = 110
        Me.LblCustNo.Text = "رقم الحساب"
        Me.LblCustNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtCustNo
        '
        Me.TxtCustNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCustNo.Location = New System.Drawing.Point(111, 42)
        Me.TxtCustNo.Name = "TxtCustNo"
        Me.TxtCustNo.Size = New System.Drawing.Size(189, 22)
        Me.TxtCustNo.TabIndex = 17
        '
        'LblCashAco
        '
        Me.LblCashAco.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblCashAco.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblCashAco.Location = New System.Drawing.Point(6, 12)
        Me.LblCashAco.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.LblCashAco.Name = "LblCashAco"
        Me.LblCashAco.Size = New System.Drawing.Size(100, 25)
        Me.LblCashAco.TabIndex = 109
        Me.LblCashAco.Text = "حساب النقدية"
        Me.LblCashAco.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GRB5
        '
        Me.GRB5.Controls.Add(Me.CmbDsnerName)
        Me.GRB5.Controls.Add(Me.LblDsnerNo)
        Me.GRB5.Controls.Add(Me.LblDesign)
        Me.GRB5.Controls.Add(Me.CmbSalesMan)
        Me.GRB5.Controls.Add(Me.LblSalesManNo)
        Me.GRB5.Controls.Add(Me.BtnSalesSearch)
        Me.GRB5.Controls.Add(Me.CmbSalesAcc)
        Me.GRB5.Controls.Add(Me.LblSalesMan)
        Me.GRB5.Controls.Add(Me.LblSalesAcc)
        Me.GRB5.Controls.Add(Me.LblSalesAccNo)
        Me.GRB5.Location = New System.Drawing.Point(575, 70)
        Me.GRB5.Name = "GRB5"
        Me.GRB5.Size = New System.Drawing.Size(415, 100)
        Me.GRB5.TabIndex = 4
        Me.GRB5.TabStop = False
        '
        'CmbDsnerName
        '
        Me.CmbDsnerName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbDsnerName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbDsnerName.FormattingEnabled = True
        Me.CmbDsnerName.Location = New System.Drawing.Point(109, 74)
        Me.CmbDsnerName.Name = "CmbDsnerName"
        Me.CmbDsnerName.Size = New System.Drawing.Size(200, 21)
        Me.CmbDsnerName.TabIndex = 119
        '
        'LblDsnerNo
        '
        Me.LblDsnerNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDsnerNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblDsnerNo.Location = New System.Drawing.Point(314, 74)
        Me.LblDsnerNo.Name = "LblDsnerNo"
        Me.LblDsnerNo.Size = New System.Drawing.Size(78, 22)
        Me.LblDsnerNo.TabIndex = 121
        '
        'LblDesign
        '
        Me.LblDesign.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblDesign.Location = New System.Drawing.Point(7, 74)
        Me.LblDesign.Name = "LblDesign"
        Me.LblDesign.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblDesign.Size = New System.Drawing.Size(97, 24)
        Me.LblDesign.TabIndex = 120
        Me.LblDesign.Text = "المصمم"
        Me.LblDesign.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbSalesMan
        '
        Me.CmbSalesMan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbSalesMan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSalesMan.FormattingEnabled = True
        Me.CmbSalesMan.Location = New System.Drawing.Point(109, 44)
        Me.CmbSalesMan.Name = "CmbSalesMan"
        Me.CmbSalesMan.Size = New System.Drawing.Size(200, 21)
        Me.CmbSalesMan.TabIndex = 21
        '
        'LblSalesManNo
        '
        Me.LblSalesManNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblSalesManNo.Location = New System.Drawing.Point(314, 46)
        Me.LblSalesManNo.Name = "LblSalesManNo"
        Me.LblSalesManNo.Size = New System.Drawing.Size(78, 22)
        Me.LblSalesManNo.TabIndex = 118
        '
        'BtnSalesSearch
        '
        Me.BtnSalesSearch.BackgroundImage = CType(resources.GetObject("BtnSalesSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnSalesSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnSalesSearch.ImageIndex = 5
        Me.BtnSalesSearch.Location = New System.Drawing.Point(345, 8)
        Me.BtnSalesSearch.Name = "BtnSalesSearch"
        Me.BtnSalesSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnSalesSearch.TabIndex = 116
        Me.BtnSalesSearch.TabStop = False
        Me.BtnSalesSearch.UseVisualStyleBackColor = True
        '
        'CmbSalesAcc
        '
        Me.CmbSalesAcc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbSalesAcc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSalesAcc.FormattingEnabled = True
        Me.CmbSalesAcc.Location = New System.Drawing.Point(109, 14)
        Me.CmbSalesAcc.Name = "CmbSalesAcc"
        Me.CmbSalesAcc.Size = New System.Drawing.Size(232, 21)
        Me.CmbSalesAcc.TabIndex = 20
        '
        'LblSalesMan
        '
        Me.LblSalesMan.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblSalesMan.Location = New System.Drawing.Point(7, 44)
        Me.LblSalesMan.Name = "LblSalesMan"
        Me.LblSalesMan.Size = New System.Drawing.Size(97, 24)
        Me.LblSalesMan.TabIndex = 115
        Me.LblSalesMan.Text = "البائع"
        '
        'LblSalesAcc
        '
        Me.LblSalesAcc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblSalesAcc.Location = New System.Drawing.Point(7, 14)
        Me.LblSalesAcc.Name = "LblSalesAcc"
        Me.LblSalesAcc.Size = New System.Drawing.Size(97, 24)
        Me.LblSalesAcc.TabIndex = 114
        Me.LblSalesAcc.Text = "حساب المبيعات"
        '
        'LblSalesAccNo
        '
        Me.LblSalesAccNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblSalesAccNo.Location = New System.Drawing.Point(315, 18)
        Me.LblSalesAccNo.Name = "LblSalesAccNo"
        Me.LblSalesAccNo.Size = New System.Drawing.Size(78, 22)
        Me.LblSalesAccNo.TabIndex = 117
        Me.LblSalesAccNo.Text = "ح المبيعات"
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
        Me.GRB6.Location = New System.Drawing.Point(575, 169)
        Me.GRB6.Name = "GRB6"
        Me.GRB6.Size = New System.Drawing.Size(415, 74)
        Me.GRB6.TabIndex = 5
        Me.GRB6.TabStop = False
        '
        'RdDlvryNo
        '
        Me.RdDlvryNo.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdDlvryNo.Location = New System.Drawing.Point(109, 41)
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
        Me.RdDlvryOk.Location = New System.Drawing.Point(272, 41)
        Me.RdDlvryOk.Name = "RdDlvryOk"
        Me.RdDlvryOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdDlvryOk.Size = New System.Drawing.Size(120, 22)
        Me.RdDlvryOk.TabIndex = 23
        Me.RdDlvryOk.TabStop = True
        Me.RdDlvryOk.Text = "تم التسليم"
        Me.RdDlvryOk.UseVisualStyleBackColor = False
        '
        'BtnCCSearch
        '
        Me.BtnCCSearch.BackgroundImage = CType(resources.GetObject("BtnCCSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnCCSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCCSearch.ImageIndex = 5
        Me.BtnCCSearch.Location = New System.Drawing.Point(345, 9)
        Me.BtnCCSearch.Name = "BtnCCSearch"
        Me.BtnCCSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnCCSearch.TabIndex = 121
        Me.BtnCCSearch.TabStop = False
        Me.BtnCCSearch.UseVisualStyleBackColor = True
        '
        'CmbCostCenter
        '
        Me.CmbCostCenter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCostCenter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCostCenter.FormattingEnabled = True
        Me.CmbCostCenter.Location = New System.Drawing.Point(110, 12)
        Me.CmbCostCenter.Name = "CmbCostCenter"
        Me.CmbCostCenter.Size = New System.Drawing.Size(232, 21)
        Me.CmbCostCenter.TabIndex = 22
        '
        'LblDlvry
        '
        Me.LblDlvry.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblDlvry.Location = New System.Drawing.Point(7, 41)
        Me.LblDlvry.Name = "LblDlvry"
        Me.LblDlvry.Size = New System.Drawing.Size(97, 24)
        Me.LblDlvry.TabIndex = 122
        Me.LblDlvry.Text = "حالة التسليم"
        '
        'LblCostCenter
        '
        Me.LblCostCenter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCostCenter.Location = New System.Drawing.Point(7, 12)
        Me.LblCostCenter.Name = "LblCostCenter"
        Me.LblCostCenter.Size = New System.Drawing.Size(97, 24)
        Me.LblCostCenter.TabIndex = 119
        Me.LblCostCenter.Text = "مركز التكلفة"
        '
        'LblCostCenterNo
        '
        Me.LblCostCenterNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCostCenterNo.Location = New System.Drawing.Point(314, 15)
        Me.LblCostCenterNo.Name = "LblCostCenterNo"
        Me.LblCostCenterNo.Size = New System.Drawing.Size(78, 22)
        Me.LblCostCenterNo.TabIndex = 120
        Me.LblCostCenterNo.Text = "رقم البائع"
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
        Me.GRB4.Location = New System.Drawing.Point(151, 294)
        Me.GRB4.Name = "GRB4"
        Me.GRB4.Size = New System.Drawing.Size(416, 36)
        Me.GRB4.TabIndex = 7
        Me.GRB4.TabStop = False
        '
        'TxtPayAmount3
        '
        Me.TxtPayAmount3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtPayAmount3.Location = New System.Drawing.Point(6, 63)
        Me.TxtPayAmount3.Name = "TxtPayAmount3"
        Me.TxtPayAmount3.Size = New System.Drawing.Size(152, 24)
        Me.TxtPayAmount3.TabIndex = 32
        '
        'TxtPayAmount2
        '
        Me.TxtPayAmount2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtPayAmount2.Location = New System.Drawing.Point(6, 37)
        Me.TxtPayAmount2.Name = "TxtPayAmount2"
        Me.TxtPayAmount2.Size = New System.Drawing.Size(152, 24)
        Me.TxtPayAmount2.TabIndex = 30
        '
        'TxtPayAmount1
        '
        Me.TxtPayAmount1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtPayAmount1.Location = New System.Drawing.Point(6, 11)
        Me.TxtPayAmount1.Multiline = True
        Me.TxtPayAmount1.Name = "TxtPayAmount1"
        Me.TxtPayAmount1.Size = New System.Drawing.Size(152, 20)
        Me.TxtPayAmount1.TabIndex = 28
        '
        'CmbPayWay3
        '
        Me.CmbPayWay3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbPayWay3.FormattingEnabled = True
        Me.CmbPayWay3.Location = New System.Drawing.Point(164, 63)
        Me.CmbPayWay3.Name = "CmbPayWay3"
        Me.CmbPayWay3.Size = New System.Drawing.Size(154, 22)
        Me.CmbPayWay3.TabIndex = 31
        '
        'LblPayWay
        '
        Me.LblPayWay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblPayWay.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblPayWay.Location = New System.Drawing.Point(320, 63)
        Me.LblPayWay.Name = "LblPayWay"
        Me.LblPayWay.Size = New System.Drawing.Size(97, 24)
        Me.LblPayWay.TabIndex = 127
        Me.LblPayWay.Text = "دفع / 3"
        Me.LblPayWay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbPayWay2
        '
        Me.CmbPayWay2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbPayWay2.FormattingEnabled = True
        Me.CmbPayWay2.Location = New System.Drawing.Point(164, 37)
        Me.CmbPayWay2.Name = "CmbPayWay2"
        Me.CmbPayWay2.Size = New System.Drawing.Size(154, 22)
        Me.CmbPayWay2.TabIndex = 29
        '
        'CmbPayWay1
        '
        Me.CmbPayWay1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbPayWay1.FormattingEnabled = True
        Me.CmbPayWay1.Location = New System.Drawing.Point(164, 11)
        Me.CmbPayWay1.Name = "CmbPayWay1"
        Me.CmbPayWay1.Size = New System.Drawing.Size(154, 22)
        Me.CmbPayWay1.TabIndex = 27
        '
        'LblPayWay2
        '
        Me.LblPayWay2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblPayWay2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblPayWay2.Location = New System.Drawing.Point(320, 37)
        Me.LblPayWay2.Name = "LblPayWay2"
        Me.LblPayWay2.Size = New System.Drawing.Size(97, 24)
        Me.LblPayWay2.TabIndex = 126
        Me.LblPayWay2.Text = "دفع / 2"
        Me.LblPayWay2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPayWay1
        '
        Me.LblPayWay1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblPayWay1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblPayWay1.Location = New System.Drawing.Point(320, 11)
        Me.LblPayWay1.Name = "LblPayWay1"
        Me.LblPayWay1.Size = New System.Drawing.Size(97, 24)
        Me.LblPayWay1.TabIndex = 125
        Me.LblPayWay1.Text = "دفع / 1 "
        Me.LblPayWay1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.GRB10.Location = New System.Drawing.Point(729, 568)
        Me.GRB10.Name = "GRB10"
        Me.GRB10.Size = New System.Drawing.Size(261, 100)
        Me.GRB10.TabIndex = 10
        Me.GRB10.TabStop = False
        '
        'TxtDiscVar
        '
        Me.TxtDiscVar.BackColor = System.Drawing.Color.White
        Me.TxtDiscVar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscVar.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDiscVar.Location = New System.Drawing.Point(181, 12)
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
        Me.CmbDiscType.Location = New System.Drawing.Point(8, 12)
        Me.CmbDiscType.Name = "CmbDiscType"
        Me.CmbDiscType.Size = New System.Drawing.Size(92, 21)
        Me.CmbDiscType.TabIndex = 146
        '
        'TxtItmTotDisc
        '
        Me.TxtItmTotDisc.AcceptsReturn = True
        Me.TxtItmTotDisc.BackColor = System.Drawing.Color.LightBlue
        Me.TxtItmTotDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItmTotDisc.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtItmTotDisc.Location = New System.Drawing.Point(105, 41)
        Me.TxtItmTotDisc.Name = "TxtItmTotDisc"
        Me.TxtItmTotDisc.Size = New System.Drawing.Size(150, 24)
        Me.TxtItmTotDisc.TabIndex = 145
        Me.TxtItmTotDisc.TabStop = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.LightGray
        Me.Label13.Location = New System.Drawing.Point(10, 41)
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
        Me.TxtDiscTot.Location = New System.Drawing.Point(105, 69)
        Me.TxtDiscTot.Name = "TxtDiscTot"
        Me.TxtDiscTot.Size = New System.Drawing.Size(150, 24)
        Me.TxtDiscTot.TabIndex = 144
        Me.TxtDiscTot.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightGray
        Me.Label14.Location = New System.Drawing.Point(10, 69)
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
        Me.TxtDiscNet.Location = New System.Drawing.Point(105, 12)
        Me.TxtDiscNet.Name = "TxtDiscNet"
        Me.TxtDiscNet.Size = New System.Drawing.Size(75, 24)
        Me.TxtDiscNet.TabIndex = 143
        Me.TxtDiscNet.TabStop = False
        '
        'GRB11
        '
        Me.GRB11.Controls.Add(Me.TxtCashPay)
        Me.GRB11.Controls.Add(Me.LblCashPay)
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
        Me.GRB11.Location = New System.Drawing.Point(3, 567)
        Me.GRB11.Name = "GRB11"
        Me.GRB11.Size = New System.Drawing.Size(457, 116)
        Me.GRB11.TabIndex = 11
        Me.GRB11.TabStop = False
        '
        'TxtCashPay
        '
        Me.TxtCashPay.BackColor = System.Drawing.Color.LightGreen
        Me.TxtCashPay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCashPay.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCashPay.Location = New System.Drawing.Point(110, 93)
        Me.TxtCashPay.Name = "TxtCashPay"
        Me.TxtCashPay.Size = New System.Drawing.Size(115, 24)
        Me.TxtCashPay.TabIndex = 172
        Me.TxtCashPay.TabStop = False
        '
        'LblCashPay
        '
        Me.LblCashPay.BackColor = System.Drawing.Color.LightGray
        Me.LblCashPay.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LblCashPay.Location = New System.Drawing.Point(3, 91)
        Me.LblCashPay.Name = "LblCashPay"
        Me.LblCashPay.Size = New System.Drawing.Size(100, 24)
        Me.LblCashPay.TabIndex = 171
        Me.LblCashPay.Text = "المدفوع نقدا"
        Me.LblCashPay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(6, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 24)
        Me.Label3.TabIndex = 170
        Me.Label3.Text = "المبلغ بعد الضريبة"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblVatAmnt
        '
        Me.LblVatAmnt.BackColor = System.Drawing.Color.DarkGray
        Me.LblVatAmnt.Location = New System.Drawing.Point(110, 12)
        Me.LblVatAmnt.Name = "LblVatAmnt"
        Me.LblVatAmnt.Size = New System.Drawing.Size(115, 24)
        Me.LblVatAmnt.TabIndex = 169
        Me.LblVatAmnt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightGray
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label5.Location = New System.Drawing.Point(6, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 24)
        Me.Label5.TabIndex = 168
        Me.Label5.Text = "مبلغ الضريبة"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotAmntAfVat
        '
        Me.LblTotAmntAfVat.BackColor = System.Drawing.Color.LightGray
        Me.LblTotAmntAfVat.Location = New System.Drawing.Point(110, 39)
        Me.LblTotAmntAfVat.Name = "LblTotAmntAfVat"
        Me.LblTotAmntAfVat.Size = New System.Drawing.Size(115, 24)
        Me.LblTotAmntAfVat.TabIndex = 167
        Me.LblTotAmntAfVat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(229, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 24)
        Me.Label2.TabIndex = 166
        Me.Label2.Text = "مبلغ بعد خصم الصنف"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAmWithoutDisc
        '
        Me.LblAmWithoutDisc.BackColor = System.Drawing.Color.DarkGray
        Me.LblAmWithoutDisc.Location = New System.Drawing.Point(333, 12)
        Me.LblAmWithoutDisc.Name = "LblAmWithoutDisc"
        Me.LblAmWithoutDisc.Size = New System.Drawing.Size(115, 24)
        Me.LblAmWithoutDisc.TabIndex = 165
        Me.LblAmWithoutDisc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(229, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 24)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "المبلغ قبل الخصم"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAmontBDisc
        '
        Me.LblAmontBDisc.BackColor = System.Drawing.Color.LightGray
        Me.LblAmontBDisc.Location = New System.Drawing.Point(333, 39)
        Me.LblAmontBDisc.Name = "LblAmontBDisc"
        Me.LblAmontBDisc.Size = New System.Drawing.Size(115, 24)
        Me.LblAmontBDisc.TabIndex = 155
        Me.LblAmontBDisc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtInvCost
        '
        Me.TxtInvCost.BackColor = System.Drawing.Color.LightGreen
        Me.TxtInvCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInvCost.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtInvCost.Location = New System.Drawing.Point(110, 66)
        Me.TxtInvCost.Name = "TxtInvCost"
        Me.TxtInvCost.Size = New System.Drawing.Size(115, 24)
        Me.TxtInvCost.TabIndex = 149
        Me.TxtInvCost.TabStop = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightGray
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label17.Location = New System.Drawing.Point(6, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 24)
        Me.Label17.TabIndex = 148
        Me.Label17.Text = "تكلفة الفاتورة"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtAmntTot
        '
        Me.TxtAmntTot.BackColor = System.Drawing.Color.MistyRose
        Me.TxtAmntTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmntTot.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtAmntTot.Location = New System.Drawing.Point(333, 67)
        Me.TxtAmntTot.Name = "TxtAmntTot"
        Me.TxtAmntTot.Size = New System.Drawing.Size(115, 24)
        Me.TxtAmntTot.TabIndex = 147
        Me.TxtAmntTot.TabStop = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightGray
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label18.Location = New System.Drawing.Point(229, 67)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 24)
        Me.Label18.TabIndex = 146
        Me.Label18.Text = "القيمة بعد الخصم"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GRB7
        '
        Me.GRB7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GRB7.Controls.Add(Me.TxtRef)
        Me.GRB7.Controls.Add(Me.LblRef)
        Me.GRB7.Controls.Add(Me.TxtNotes)
        Me.GRB7.Controls.Add(Me.LblNotes)
        Me.GRB7.Location = New System.Drawing.Point(575, 242)
        Me.GRB7.Name = "GRB7"
        Me.GRB7.Size = New System.Drawing.Size(415, 70)
        Me.GRB7.TabIndex = 6
        Me.GRB7.TabStop = False
        '
        'TxtRef
        '
        Me.TxtRef.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtRef.Location = New System.Drawing.Point(122, 40)
        Me.TxtRef.Name = "TxtRef"
        Me.TxtRef.Size = New System.Drawing.Size(271, 24)
        Me.TxtRef.TabIndex = 26
        '
        'LblRef
        '
        Me.LblRef.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblRef.Location = New System.Drawing.Point(8, 40)
        Me.LblRef.Name = "LblRef"
        Me.LblRef.Size = New System.Drawing.Size(110, 24)
        Me.LblRef.TabIndex = 124
        Me.LblRef.Text = "المرجع"
        '
        'TxtNotes
        '
        Me.TxtNotes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtNotes.Location = New System.Drawing.Point(121, 12)
        Me.TxtNotes.Name = "TxtNotes"
        Me.TxtNotes.Size = New System.Drawing.Size(274, 24)
        Me.TxtNotes.TabIndex = 25
        '
        'LblNotes
        '
        Me.LblNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblNotes.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblNotes.Location = New System.Drawing.Point(7, 12)
        Me.LblNotes.Margin = New System.Windows.Forms.Padding(0, 0, 6, 5)
        Me.LblNotes.Name = "LblNotes"
        Me.LblNotes.Size = New System.Drawing.Size(111, 25)
        Me.LblNotes.TabIndex = 123
        Me.LblNotes.Text = "الملاحظــــات"
        Me.LblNotes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtGregNo
        '
        Me.TxtGregNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtGregNo.Location = New System.Drawing.Point(848, 46)
        Me.TxtGregNo.Name = "TxtGregNo"
        Me.TxtGregNo.Size = New System.Drawing.Size(85, 26)
        Me.TxtGregNo.TabIndex = 131
        '
        'TxtItmQnt
        '
        Me.TxtItmQnt.BackColor = System.Drawing.Color.LightBlue
        Me.TxtItmQnt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItmQnt.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtItmQnt.Location = New System.Drawing.Point(609, 609)
        Me.TxtItmQnt.Name = "TxtItmQnt"
        Me.TxtItmQnt.Size = New System.Drawing.Size(118, 24)
        Me.TxtItmQnt.TabIndex = 165
        Me.TxtItmQnt.TabStop = False
        '
        'LblTOTDB
        '
        Me.LblTOTDB.BackColor = System.Drawing.Color.LightGray
        Me.LblTOTDB.Location = New System.Drawing.Point(633, 580)
        Me.LblTOTDB.Name = "LblTOTDB"
        Me.LblTOTDB.Size = New System.Drawing.Size(90, 24)
        Me.LblTOTDB.TabIndex = 164
        Me.LblTOTDB.Text = "اجمالي الكميات "
        '
        'ChkRcptDoc
        '
        Me.ChkRcptDoc.Location = New System.Drawing.Point(704, 52)
        Me.ChkRcptDoc.Name = "ChkRcptDoc"
        Me.ChkRcptDoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkRcptDoc.Size = New System.Drawing.Size(120, 17)
        Me.ChkRcptDoc.TabIndex = 194
        Me.ChkRcptDoc.Text = "طباعة سند الاستلام"
        Me.ChkRcptDoc.UseVisualStyleBackColor = True
        '
        'ChkSendEmail
        '
        Me.ChkSendEmail.Location = New System.Drawing.Point(580, 55)
        Me.ChkSendEmail.Name = "ChkSendEmail"
        Me.ChkSendEmail.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSendEmail.Size = New System.Drawing.Size(120, 17)
        Me.ChkSendEmail.TabIndex = 195
        Me.ChkSendEmail.Text = "ارسال ايميل"
        Me.ChkSendEmail.UseVisualStyleBackColor = True
        Me.ChkSendEmail.Visible = False
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.TxtSerchOriDocNo)
        Me.GRB2.Controls.Add(Me.TGV)
        Me.GRB2.Controls.Add(Me.MskUDateA)
        Me.GRB2.Controls.Add(Me.TxtEstUserName)
        Me.GRB2.Controls.Add(Me.TxtEstUserNo)
        Me.GRB2.Controls.Add(Me.MskUTimeA)
        Me.GRB2.Controls.Add(Me.TxtSerchVouTbl)
        Me.GRB2.Controls.Add(Me.TxtSerchDocNo)
        Me.GRB2.Controls.Add(Me.TxtSerchTBLName)
        Me.GRB2.Controls.Add(Me.TxtSerchFileName)
        Me.GRB2.Controls.Add(Me.CombNoCopy01)
        Me.GRB2.Controls.Add(Me.TXT2)
        Me.GRB2.Location = New System.Drawing.Point(345, 650)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(645, 40)
        Me.GRB2.TabIndex = 196
        Me.GRB2.TabStop = False
        '
        'TxtSerchOriDocNo
        '
        Me.TxtSerchOriDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchOriDocNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchOriDocNo.Location = New System.Drawing.Point(79, 10)
        Me.TxtSerchOriDocNo.Name = "TxtSerchOriDocNo"
        Me.TxtSerchOriDocNo.Size = New System.Drawing.Size(39, 23)
        Me.TxtSerchOriDocNo.TabIndex = 169
        '
        'TGV
        '
        Me.TGV.BackColor = System.Drawing.Color.Yellow
        Me.TGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGV.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TGV.Location = New System.Drawing.Point(575, 10)
        Me.TGV.Name = "TGV"
        Me.TGV.Size = New System.Drawing.Size(110, 17)
        Me.TGV.TabIndex = 168
        Me.TGV.Visible = False
        '
        'MskUDateA
        '
        Me.MskUDateA.Location = New System.Drawing.Point(466, 9)
        Me.MskUDateA.Mask = "00 /00 /0000"
        Me.MskUDateA.Name = "MskUDateA"
        Me.MskUDateA.Size = New System.Drawing.Size(75, 20)
        Me.MskUDateA.TabIndex = 164
        Me.MskUDateA.Visible = False
        '
        'TxtEstUserName
        '
        Me.TxtEstUserName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserName.Location = New System.Drawing.Point(344, 11)
        Me.TxtEstUserName.Name = "TxtEstUserName"
        Me.TxtEstUserName.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserName.TabIndex = 167
        Me.TxtEstUserName.Visible = False
        '
        'TxtEstUserNo
        '
        Me.TxtEstUserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserNo.Location = New System.Drawing.Point(547, 9)
        Me.TxtEstUserNo.Name = "TxtEstUserNo"
        Me.TxtEstUserNo.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserNo.TabIndex = 166
        Me.TxtEstUserNo.Visible = False
        '
        'MskUTimeA
        '
        Me.MskUTimeA.Location = New System.Drawing.Point(404, 10)
        Me.MskUTimeA.Mask = "00:00:00"
        Me.MskUTimeA.Name = "MskUTimeA"
        Me.MskUTimeA.Size = New System.Drawing.Size(56, 20)
        Me.MskUTimeA.TabIndex = 165
        Me.MskUTimeA.ValidatingType = GetType(Date)
        Me.MskUTimeA.Visible = False
        '
        'TxtSerchVouTbl
        '
        Me.TxtSerchVouTbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchVouTbl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchVouTbl.Location = New System.Drawing.Point(35, 9)
        Me.TxtSerchVouTbl.Name = "TxtSerchVouTbl"
        Me.TxtSerchVouTbl.Size = New System.Drawing.Size(43, 23)
        Me.TxtSerchVouTbl.TabIndex = 112
        '
        'TxtSerchDocNo
        '
        Me.TxtSerchDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchDocNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchDocNo.Location = New System.Drawing.Point(121, 11)
        Me.TxtSerchDocNo.Name = "TxtSerchDocNo"
        Me.TxtSerchDocNo.Size = New System.Drawing.Size(39, 23)
        Me.TxtSerchDocNo.TabIndex = 111
        '
        'TxtSerchTBLName
        '
        Me.TxtSerchTBLName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchTBLName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchTBLName.Location = New System.Drawing.Point(162, 11)
        Me.TxtSerchTBLName.Name = "TxtSerchTBLName"
        Me.TxtSerchTBLName.Size = New System.Drawing.Size(60, 23)
        Me.TxtSerchTBLName.TabIndex = 110
        '
        'TxtSerchFileName
        '
        Me.TxtSerchFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchFileName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchFileName.Location = New System.Drawing.Point(224, 11)
        Me.TxtSerchFileName.Name = "TxtSerchFileName"
        Me.TxtSerchFileName.Size = New System.Drawing.Size(60, 23)
        Me.TxtSerchFileName.TabIndex = 109
        '
        'CombNoCopy01
        '
        Me.CombNoCopy01.FormattingEnabled = True
        Me.CombNoCopy01.Location = New System.Drawing.Point(286, 11)
        Me.CombNoCopy01.Name = "CombNoCopy01"
        Me.CombNoCopy01.Size = New System.Drawing.Size(54, 21)
        Me.CombNoCopy01.TabIndex = 108
        '
        'TXT2
        '
        Me.TXT2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TXT2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT2.Location = New System.Drawing.Point(4, 13)
        Me.TXT2.Name = "TXT2"
        Me.TXT2.Size = New System.Drawing.Size(29, 23)
        Me.TXT2.TabIndex = 107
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
        Me.FLP1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FLP1.Location = New System.Drawing.Point(0, 0)
        Me.FLP1.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLP1.Size = New System.Drawing.Size(1002, 44)
        Me.FLP1.TabIndex = 199
        '
        'BtnNew
        '
        Me.BtnNew.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.BtnNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnNew.CausesValidation = False
        Me.BtnNew.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnNew.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNew.Location = New System.Drawing.Point(869, 1)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 1, 1, 0)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnNew.Size = New System.Drawing.Size(130, 40)
        Me.BtnNew.TabIndex = 128
        Me.BtnNew.TabStop = True
        Me.BtnNew.Text = "جديد"
        Me.BtnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnEdit
        '
        Me.BtnEdit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnEdit.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEdit.Location = New System.Drawing.Point(738, 1)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnEdit.Size = New System.Drawing.Size(130, 40)
        Me.BtnEdit.TabIndex = 84
        Me.BtnEdit.TabStop = True
        Me.BtnEdit.Text = "تعديل"
        Me.BtnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        Me.BtnDelete.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnDelete.AutoCheck = False
        Me.BtnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnDelete.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDelete.Image = CType(resources.GetObject("BtnDelete.Image"), System.Drawing.Image)
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelete.Location = New System.Drawing.Point(607, 1)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnDelete.Size = New System.Drawing.Size(130, 40)
        Me.BtnDelete.TabIndex = 85
        Me.BtnDelete.TabStop = True
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnReview
        '
        Me.BtnReview.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnReview.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnReview.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnReview.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BtnReview.Image = CType(resources.GetObject("BtnReview.Image"), System.Drawing.Image)
        Me.BtnReview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReview.Location = New System.Drawing.Point(476, 1)
        Me.BtnReview.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.BtnReview.Name = "BtnReview"
        Me.BtnReview.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnReview.Size = New System.Drawing.Size(130, 40)
        Me.BtnReview.TabIndex = 86
        Me.BtnReview.TabStop = True
        Me.BtnReview.Text = "عرض"
        Me.BtnReview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnReview.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnSave.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(345, 1)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnSave.Size = New System.Drawing.Size(130, 40)
        Me.BtnSave.TabIndex = 87
        Me.BtnSave.TabStop = True
        Me.BtnSave.Text = "حفظ"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'Btnprint
        '
        Me.Btnprint.Appearance = System.Windows.Forms.Appearance.Button
        Me.Btnprint.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Btnprint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btnprint.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Btnprint.Image = CType(resources.GetObject("Btnprint.Image"), System.Drawing.Image)
        Me.Btnprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnprint.Location = New System.Drawing.Point(214, 1)
        Me.Btnprint.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.Btnprint.Name = "Btnprint"
        Me.Btnprint.Padding = New System.Windows.Forms.Padding(1)
        Me.Btnprint.Size = New System.Drawing.Size(130, 40)
        Me.Btnprint.TabIndex = 88
        Me.Btnprint.TabStop = True
        Me.Btnprint.Text = "طباعة"
        Me.Btnprint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btnprint.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnExit.AutoCheck = False
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnExit.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(74, 1)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnExit.Size = New System.Drawing.Size(139, 40)
        Me.BtnExit.TabIndex = 89
        Me.BtnExit.TabStop = True
        Me.BtnExit.Text = "خروج"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.ImageIndex = 2
        Me.Button2.ImageList = Me.ImageList2
        Me.Button2.Location = New System.Drawing.Point(675, 635)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 23)
        Me.Button2.TabIndex = 197
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'GRB12
        '
        Me.GRB12.Controls.Add(Me.DGV801)
        Me.GRB12.Location = New System.Drawing.Point(509, 530)
        Me.GRB12.Name = "GRB12"
        Me.GRB12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB12.Size = New System.Drawing.Size(181, 114)
        Me.GRB12.TabIndex = 200
        Me.GRB12.TabStop = False
        Me.GRB12.Text = "الدفع النقدي"
        '
        'DGV801
        '
        Me.DGV801.AllowUserToAddRows = False
        Me.DGV801.AllowUserToDeleteRows = False
        Me.DGV801.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV801.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV801.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV801.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV801.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV801.ColumnHeadersHeight = 20
        Me.DGV801.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 9.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV801.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGV801.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV801.EnableHeadersVisualStyles = False
        Me.DGV801.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV801.Location = New System.Drawing.Point(2, 14)
        Me.DGV801.MultiSelect = False
        Me.DGV801.Name = "DGV801"
        Me.DGV801.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV801.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV801.RowHeadersVisible = False
        Me.DGV801.RowHeadersWidth = 25
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.DGV801.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGV801.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV801.Size = New System.Drawing.Size(339, 77)
        Me.DGV801.TabIndex = 212
        '
        'LblBaki
        '
        Me.LblBaki.BackColor = System.Drawing.Color.Maroon
        Me.LblBaki.Location = New System.Drawing.Point(476, 660)
        Me.LblBaki.Name = "LblBaki"
        Me.LblBaki.Size = New System.Drawing.Size(168, 20)
        Me.LblBaki.TabIndex = 213
        Me.LblBaki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkCustServ
        '
        Me.ChkCustServ.Location = New System.Drawing.Point(578, 53)
        Me.ChkCustServ.Name = "ChkCustServ"
        Me.ChkCustServ.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkCustServ.Size = New System.Drawing.Size(83, 18)
        Me.ChkCustServ.TabIndex = 214
        Me.ChkCustServ.Text = "خدمة عملاء"
        Me.ChkCustServ.UseVisualStyleBackColor = True
        '
        'GRB9
        '
        Me.GRB9.Controls.Add(Me.ChkImpWrkCar)
        Me.GRB9.Controls.Add(Me.CmbWrkImp)
        Me.GRB9.Controls.Add(Me.BtnWrkImp)
        Me.GRB9.Location = New System.Drawing.Point(0, 200)
        Me.GRB9.Name = "GRB9"
        Me.GRB9.Size = New System.Drawing.Size(320, 42)
        Me.GRB9.TabIndex = 264
        Me.GRB9.TabStop = False
        '
        'ChkImpWrkCar
        '
        Me.ChkImpWrkCar.AutoSize = True
        Me.ChkImpWrkCar.Location = New System.Drawing.Point(143, 15)
        Me.ChkImpWrkCar.Name = "ChkImpWrkCar"
        Me.ChkImpWrkCar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkImpWrkCar.Size = New System.Drawing.Size(119, 17)
        Me.ChkImpWrkCar.TabIndex = 105
        Me.ChkImpWrkCar.Text = "استيراد طلب الخدمة"
        Me.ChkImpWrkCar.UseVisualStyleBackColor = True
        '
        'CmbWrkImp
        '
        Me.CmbWrkImp.FormattingEnabled = True
        Me.CmbWrkImp.Location = New System.Drawing.Point(52, 13)
        Me.CmbWrkImp.Name = "CmbWrkImp"
        Me.CmbWrkImp.Size = New System.Drawing.Size(85, 21)
        Me.CmbWrkImp.TabIndex = 14
        '
        'BtnWrkImp
        '
        Me.BtnWrkImp.ImageIndex = 1
        Me.BtnWrkImp.ImageList = Me.ImageList2
        Me.BtnWrkImp.Location = New System.Drawing.Point(4, 9)
        Me.BtnWrkImp.Name = "BtnWrkImp"
        Me.BtnWrkImp.Size = New System.Drawing.Size(44, 29)
        Me.BtnWrkImp.TabIndex = 104
        Me.BtnWrkImp.UseVisualStyleBackColor = True
        '
        'Form60
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1002, 679)
        Me.Controls.Add(Me.GRB9)
        Me.Controls.Add(Me.ChkCustServ)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.LblBaki)
        Me.Controls.Add(Me.GRB12)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GRB8)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.ChkRcptDoc)
        Me.Controls.Add(Me.TxtItmQnt)
        Me.Controls.Add(Me.LblTOTDB)
        Me.Controls.Add(Me.TxtGregNo)
        Me.Controls.Add(Me.GRB7)
        Me.Controls.Add(Me.GRB11)
        Me.Controls.Add(Me.GRB10)
        Me.Controls.Add(Me.GRB6)
        Me.Controls.Add(Me.GRB5)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.ChkSendEmail)
        Me.Controls.Add(Me.GRB4)
        Me.Name = "Form60"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form60"
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB8.ResumeLayout(False)
        Me.GRB8.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopUpMenu.ResumeLayout(False)
        Me.GRB3.ResumeLayout(False)
        Me.GRB3.PerformLayout()
        Me.GRB5.ResumeLayout(False)
        Me.GRB6.ResumeLayout(False)
        Me.GRB4.ResumeLayout(False)
        Me.GRB4.PerformLayout()
        Me.GRB10.ResumeLayout(False)
        Me.GRB10.PerformLayout()
        Me.GRB11.ResumeLayout(False)
        Me.GRB11.PerformLayout()
        Me.GRB7.ResumeLayout(False)
        Me.GRB7.PerformLayout()
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        Me.GRB12.ResumeLayout(False)
        CType(Me.DGV801, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB9.ResumeLayout(False)
        Me.GRB9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
