Partial Class Form73
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form73))
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CmbSalesMan = New System.Windows.Forms.ComboBox()
        Me.LblSalesManNo = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.LblSalesMan = New System.Windows.Forms.Label()
        Me.RefMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sermenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnitMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CombNoCopy01 = New System.Windows.Forms.ComboBox()
        Me.Desc1Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PriceMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideUnhideMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Itmno = New System.Windows.Forms.ToolStripMenuItem()
        Me.Desc2Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Desc3Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.QtyMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiscMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmountMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CostCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrName = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChargeMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurncyDbMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Notesmenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.lengthMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.widthMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.heightMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.weightMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtAmntMenu = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.TXT2 = New System.Windows.Forms.TextBox()
        Me.LblDlvry = New System.Windows.Forms.Label()
        Me.LblCostCenter = New System.Windows.Forms.Label()
        Me.MskUDateA = New System.Windows.Forms.MaskedTextBox()
        Me.TxtEstUserName = New System.Windows.Forms.TextBox()
        Me.TxtEstUserNo = New System.Windows.Forms.TextBox()
        Me.LblCostCenterNo = New System.Windows.Forms.Label()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SaveDsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReDesWindow73TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnReview = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.GRB7 = New System.Windows.Forms.GroupBox()
        Me.CmbCustName = New System.Windows.Forms.ComboBox()
        Me.LblCustNo = New System.Windows.Forms.Label()
        Me.TxtCustNo = New System.Windows.Forms.TextBox()
        Me.LblCashAco = New System.Windows.Forms.Label()
        Me.TxtRef = New System.Windows.Forms.TextBox()
        Me.LblRef = New System.Windows.Forms.Label()
        Me.TxtNotes = New System.Windows.Forms.TextBox()
        Me.LblNotes = New System.Windows.Forms.Label()
        Me.Btnprint = New System.Windows.Forms.RadioButton()
        Me.BDN = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.MskUTimeA = New System.Windows.Forms.MaskedTextBox()
        Me.BtnCCSearch = New System.Windows.Forms.Button()
        Me.GRB11 = New System.Windows.Forms.GroupBox()
        Me.TxtInvCost = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtItmQnt = New System.Windows.Forms.TextBox()
        Me.LblTOTDB = New System.Windows.Forms.Label()
        Me.LblAmWithoutDisc = New System.Windows.Forms.Label()
        Me.LblAmontBDisc = New System.Windows.Forms.Label()
        Me.TxtAmntTot = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.BtnImpData = New System.Windows.Forms.Button()
        Me.TxtGregNo = New System.Windows.Forms.Label()
        Me.CmbCostCenter = New System.Windows.Forms.ComboBox()
        Me.BUP = New System.Windows.Forms.Button()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.RdDlvryOk = New System.Windows.Forms.RadioButton()
        Me.CmbCurrency = New System.Windows.Forms.ComboBox()
        Me.GRB6 = New System.Windows.Forms.GroupBox()
        Me.RdDlvryNo = New System.Windows.Forms.RadioButton()
        Me.CombNo = New System.Windows.Forms.ComboBox()
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TXTNO = New System.Windows.Forms.TextBox()
        Me.L1 = New System.Windows.Forms.Label()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.DTPFTime = New System.Windows.Forms.DateTimePicker()
        Me.LblTime = New System.Windows.Forms.Label()
        Me.GRB5 = New System.Windows.Forms.GroupBox()
        Me.C1 = New System.Windows.Forms.TextBox()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TGV = New System.Windows.Forms.TextBox()
        Me.GRB8 = New System.Windows.Forms.GroupBox()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TxtSerchOriDocNo = New System.Windows.Forms.TextBox()
        Me.TxtSerchVouTbl = New System.Windows.Forms.TextBox()
        Me.TxtSerchDocNo = New System.Windows.Forms.TextBox()
        Me.TxtSerchTBLName = New System.Windows.Forms.TextBox()
        Me.TxtSerchFileName = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PopUpMenu.SuspendLayout()
        Me.GRB7.SuspendLayout()
        Me.GRB11.SuspendLayout()
        Me.GRB6.SuspendLayout()
        Me.GRB1.SuspendLayout()
        Me.GRB5.SuspendLayout()
        Me.GRB2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB8.SuspendLayout()
        Me.FLP1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmbSalesMan
        '
        Me.CmbSalesMan.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbSalesMan.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSalesMan.FormattingEnabled = True
        Me.CmbSalesMan.Location = New System.Drawing.Point(94, 16)
        Me.CmbSalesMan.Name = "CmbSalesMan"
        Me.CmbSalesMan.Size = New System.Drawing.Size(200, 21)
        Me.CmbSalesMan.TabIndex = 21
        '
        'LblSalesManNo
        '
        Me.LblSalesManNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblSalesManNo.Location = New System.Drawing.Point(10, 16)
        Me.LblSalesManNo.Name = "LblSalesManNo"
        Me.LblSalesManNo.Size = New System.Drawing.Size(78, 22)
        Me.LblSalesManNo.TabIndex = 118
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
        '
        'LblSalesMan
        '
        Me.LblSalesMan.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblSalesMan.Location = New System.Drawing.Point(298, 16)
        Me.LblSalesMan.Name = "LblSalesMan"
        Me.LblSalesMan.Size = New System.Drawing.Size(97, 24)
        Me.LblSalesMan.TabIndex = 115
        Me.LblSalesMan.Text = "البائع"
        '
        'RefMenu
        '
        Me.RefMenu.Name = "RefMenu"
        Me.RefMenu.Size = New System.Drawing.Size(161, 22)
        Me.RefMenu.Text = "RefMenu"
        '
        'Sermenu
        '
        Me.Sermenu.Name = "Sermenu"
        Me.Sermenu.Size = New System.Drawing.Size(161, 22)
        Me.Sermenu.Text = "Sermenu"
        '
        'UnitMenu
        '
        Me.UnitMenu.Name = "UnitMenu"
        Me.UnitMenu.Size = New System.Drawing.Size(161, 22)
        Me.UnitMenu.Text = "UnitMenu"
        '
        'CombNoCopy01
        '
        Me.CombNoCopy01.FormattingEnabled = True
        Me.CombNoCopy01.Location = New System.Drawing.Point(197, 16)
        Me.CombNoCopy01.Name = "CombNoCopy01"
        Me.CombNoCopy01.Size = New System.Drawing.Size(54, 21)
        Me.CombNoCopy01.TabIndex = 106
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
        'HideUnhideMenu
        '
        Me.HideUnhideMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sermenu, Me.Itmno, Me.Desc1Menu, Me.Desc2Menu, Me.Desc3Menu, Me.UnitMenu, Me.QtyMenu, Me.PriceMenu, Me.DiscMenu, Me.AmountMenu, Me.CostCenter, Me.CurrName, Me.ChargeMenu, Me.CurncyDbMenu, Me.Notesmenu, Me.RefMenu, Me.lengthMenu, Me.widthMenu, Me.heightMenu, Me.weightMenu, Me.ExtAmntMenu, Me.GText01Menu, Me.GText02Menu, Me.GText03Menu, Me.GText04Menu, Me.OrderNoTSM, Me.AlSHadTSM, Me.ExpDateMenu, Me.GText05Menu, Me.AmtBfDiscMenu, Me.AmtDiscMenu, Me.VatPerMenu, Me.VatAmtMenu, Me.AmtAfVat, Me.VatAccno, Me.VatAccName, Me.VatClassNo, Me.VatClassName, Me.ItmCost})
        Me.HideUnhideMenu.Name = "HideUnhideMenu"
        Me.HideUnhideMenu.Size = New System.Drawing.Size(177, 22)
        Me.HideUnhideMenu.Text = "اخفاء واظهار الاعمدة"
        '
        'Itmno
        '
        Me.Itmno.Name = "Itmno"
        Me.Itmno.Size = New System.Drawing.Size(161, 22)
        Me.Itmno.Text = "Itmno"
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
        'QtyMenu
        '
        Me.QtyMenu.Name = "QtyMenu"
        Me.QtyMenu.Size = New System.Drawing.Size(161, 22)
        Me.QtyMenu.Text = "QtyMenu"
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
        'CurrName
        '
        Me.CurrName.Name = "CurrName"
        Me.CurrName.Size = New System.Drawing.Size(161, 22)
        Me.CurrName.Text = "CurrName"
        '
        'ChargeMenu
        '
        Me.ChargeMenu.Name = "ChargeMenu"
        Me.ChargeMenu.Size = New System.Drawing.Size(161, 22)
        Me.ChargeMenu.Text = "ChargeMenu"
        '
        'CurncyDbMenu
        '
        Me.CurncyDbMenu.Name = "CurncyDbMenu"
        Me.CurncyDbMenu.Size = New System.Drawing.Size(161, 22)
        Me.CurncyDbMenu.Text = "CurncyDbMenu"
        '
        'Notesmenu
        '
        Me.Notesmenu.Name = "Notesmenu"
        Me.Notesmenu.Size = New System.Drawing.Size(161, 22)
        Me.Notesmenu.Text = "Notesmenu"
        '
        'lengthMenu
        '
        Me.lengthMenu.Name = "lengthMenu"
        Me.lengthMenu.Size = New System.Drawing.Size(161, 22)
        Me.lengthMenu.Text = "lengthMenu"
        '
        'widthMenu
        '
        Me.widthMenu.Name = "widthMenu"
        Me.widthMenu.Size = New System.Drawing.Size(161, 22)
        Me.widthMenu.Text = "widthMenu"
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
        'TXT2
        '
        Me.TXT2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT2.Location = New System.Drawing.Point(7, 14)
        Me.TXT2.Name = "TXT2"
        Me.TXT2.Size = New System.Drawing.Size(260, 16)
        Me.TXT2.TabIndex = 107
        '
        'LblDlvry
        '
        Me.LblDlvry.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblDlvry.Location = New System.Drawing.Point(464, 40)
        Me.LblDlvry.Name = "LblDlvry"
        Me.LblDlvry.Size = New System.Drawing.Size(97, 24)
        Me.LblDlvry.TabIndex = 122
        Me.LblDlvry.Text = "حالة التسليم"
        '
        'LblCostCenter
        '
        Me.LblCostCenter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCostCenter.Location = New System.Drawing.Point(464, 14)
        Me.LblCostCenter.Name = "LblCostCenter"
        Me.LblCostCenter.Size = New System.Drawing.Size(97, 24)
        Me.LblCostCenter.TabIndex = 119
        Me.LblCostCenter.Text = "مركز التكلفة"
        '
        'MskUDateA
        '
        Me.MskUDateA.Location = New System.Drawing.Point(44, 63)
        Me.MskUDateA.Mask = "00 /00 /0000"
        Me.MskUDateA.Name = "MskUDateA"
        Me.MskUDateA.Size = New System.Drawing.Size(75, 20)
        Me.MskUDateA.TabIndex = 210
        Me.MskUDateA.Visible = False
        '
        'TxtEstUserName
        '
        Me.TxtEstUserName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserName.Location = New System.Drawing.Point(2, 69)
        Me.TxtEstUserName.Name = "TxtEstUserName"
        Me.TxtEstUserName.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserName.TabIndex = 213
        Me.TxtEstUserName.Visible = False
        '
        'TxtEstUserNo
        '
        Me.TxtEstUserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserNo.Location = New System.Drawing.Point(3, 49)
        Me.TxtEstUserNo.Name = "TxtEstUserNo"
        Me.TxtEstUserNo.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserNo.TabIndex = 212
        Me.TxtEstUserNo.Visible = False
        '
        'LblCostCenterNo
        '
        Me.LblCostCenterNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCostCenterNo.Location = New System.Drawing.Point(177, 14)
        Me.LblCostCenterNo.Name = "LblCostCenterNo"
        Me.LblCostCenterNo.Size = New System.Drawing.Size(78, 22)
        Me.LblCostCenterNo.TabIndex = 120
        Me.LblCostCenterNo.Text = "رقم البائع"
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
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Kyo-Tux-Phuzion-Sign-Select.ico")
        Me.ImageList1.Images.SetKeyName(1, "ico_compstui0004.ico")
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HideUnhideMenu, Me.SaveDsMenu, Me.ReDesWindow73TSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PopUpMenu.Size = New System.Drawing.Size(178, 70)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'SaveDsMenu
        '
        Me.SaveDsMenu.Name = "SaveDsMenu"
        Me.SaveDsMenu.Size = New System.Drawing.Size(177, 22)
        Me.SaveDsMenu.Text = "حفـظ تصميـم الجـدول"
        '
        'ReDesWindow73TSM
        '
        Me.ReDesWindow73TSM.Name = "ReDesWindow73TSM"
        Me.ReDesWindow73TSM.Size = New System.Drawing.Size(177, 22)
        Me.ReDesWindow73TSM.Text = "اعادة تصميم النافذة"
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
        'GRB7
        '
        Me.GRB7.Controls.Add(Me.CmbCustName)
        Me.GRB7.Controls.Add(Me.LblCustNo)
        Me.GRB7.Controls.Add(Me.TxtCustNo)
        Me.GRB7.Controls.Add(Me.LblCashAco)
        Me.GRB7.Controls.Add(Me.TxtRef)
        Me.GRB7.Controls.Add(Me.LblRef)
        Me.GRB7.Controls.Add(Me.TxtNotes)
        Me.GRB7.Controls.Add(Me.LblNotes)
        Me.GRB7.Location = New System.Drawing.Point(3, 145)
        Me.GRB7.Name = "GRB7"
        Me.GRB7.Size = New System.Drawing.Size(570, 135)
        Me.GRB7.TabIndex = 200
        Me.GRB7.TabStop = False
        '
        'CmbCustName
        '
        Me.CmbCustName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCustName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCustName.FormattingEnabled = True
        Me.CmbCustName.Location = New System.Drawing.Point(190, 71)
        Me.CmbCustName.Name = "CmbCustName"
        Me.CmbCustName.Size = New System.Drawing.Size(267, 21)
        Me.CmbCustName.TabIndex = 127
        '
        'LblCustNo
        '
        Me.LblCustNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCustNo.Location = New System.Drawing.Point(470, 94)
        Me.LblCustNo.Name = "LblCustNo"
        Me.LblCustNo.Size = New System.Drawing.Size(90, 24)
        Me.LblCustNo.TabIndex = 130
        Me.LblCustNo.Text = "رقم الحساب"
        Me.LblCustNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustNo
        '
        Me.TxtCustNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustNo.Location = New System.Drawing.Point(268, 94)
        Me.TxtCustNo.Name = "TxtCustNo"
        Me.TxtCustNo.Size = New System.Drawing.Size(189, 24)
        Me.TxtCustNo.TabIndex = 128
        '
        'LblCashAco
        '
        Me.LblCashAco.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCashAco.Location = New System.Drawing.Point(470, 70)
        Me.LblCashAco.Name = "LblCashAco"
        Me.LblCashAco.Size = New System.Drawing.Size(90, 24)
        Me.LblCashAco.TabIndex = 129
        Me.LblCashAco.Text = "حساب العميل"
        Me.LblCashAco.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRef
        '
        Me.TxtRef.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtRef.Location = New System.Drawing.Point(24, 42)
        Me.TxtRef.Name = "TxtRef"
        Me.TxtRef.Size = New System.Drawing.Size(270, 24)
        Me.TxtRef.TabIndex = 26
        '
        'LblRef
        '
        Me.LblRef.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblRef.Location = New System.Drawing.Point(305, 40)
        Me.LblRef.Name = "LblRef"
        Me.LblRef.Size = New System.Drawing.Size(90, 24)
        Me.LblRef.TabIndex = 124
        Me.LblRef.Text = "المرجع"
        '
        'TxtNotes
        '
        Me.TxtNotes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtNotes.Location = New System.Drawing.Point(24, 15)
        Me.TxtNotes.Name = "TxtNotes"
        Me.TxtNotes.Size = New System.Drawing.Size(270, 24)
        Me.TxtNotes.TabIndex = 25
        '
        'LblNotes
        '
        Me.LblNotes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblNotes.Location = New System.Drawing.Point(305, 13)
        Me.LblNotes.Name = "LblNotes"
        Me.LblNotes.Size = New System.Drawing.Size(90, 24)
        Me.LblNotes.TabIndex = 123
        Me.LblNotes.Text = "الملاحظــــات"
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
        'MskUTimeA
        '
        Me.MskUTimeA.Location = New System.Drawing.Point(44, 43)
        Me.MskUTimeA.Mask = "00:00:00"
        Me.MskUTimeA.Name = "MskUTimeA"
        Me.MskUTimeA.Size = New System.Drawing.Size(56, 20)
        Me.MskUTimeA.TabIndex = 211
        Me.MskUTimeA.ValidatingType = GetType(Date)
        Me.MskUTimeA.Visible = False
        '
        'BtnCCSearch
        '
        Me.BtnCCSearch.ImageIndex = 5
        Me.BtnCCSearch.ImageList = Me.ImageList2
        Me.BtnCCSearch.Location = New System.Drawing.Point(174, 7)
        Me.BtnCCSearch.Name = "BtnCCSearch"
        Me.BtnCCSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnCCSearch.TabIndex = 121
        Me.BtnCCSearch.TabStop = False
        Me.BtnCCSearch.UseVisualStyleBackColor = True
        '
        'GRB11
        '
        Me.GRB11.Controls.Add(Me.TxtInvCost)
        Me.GRB11.Controls.Add(Me.Label17)
        Me.GRB11.Controls.Add(Me.TxtItmQnt)
        Me.GRB11.Controls.Add(Me.LblTOTDB)
        Me.GRB11.Controls.Add(Me.LblAmWithoutDisc)
        Me.GRB11.Controls.Add(Me.LblAmontBDisc)
        Me.GRB11.Controls.Add(Me.TxtAmntTot)
        Me.GRB11.Controls.Add(Me.Label18)
        Me.GRB11.Location = New System.Drawing.Point(3, 491)
        Me.GRB11.Name = "GRB11"
        Me.GRB11.Size = New System.Drawing.Size(410, 93)
        Me.GRB11.TabIndex = 205
        Me.GRB11.TabStop = False
        '
        'TxtInvCost
        '
        Me.TxtInvCost.BackColor = System.Drawing.Color.LightGreen
        Me.TxtInvCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInvCost.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtInvCost.Location = New System.Drawing.Point(150, 65)
        Me.TxtInvCost.Name = "TxtInvCost"
        Me.TxtInvCost.Size = New System.Drawing.Size(156, 24)
        Me.TxtInvCost.TabIndex = 177
        Me.TxtInvCost.TabStop = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightGray
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label17.Location = New System.Drawing.Point(311, 63)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 24)
        Me.Label17.TabIndex = 176
        Me.Label17.Text = "تكلفة الفاتورة"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtItmQnt
        '
        Me.TxtItmQnt.BackColor = System.Drawing.Color.LightBlue
        Me.TxtItmQnt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItmQnt.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtItmQnt.Location = New System.Drawing.Point(150, 10)
        Me.TxtItmQnt.Name = "TxtItmQnt"
        Me.TxtItmQnt.Size = New System.Drawing.Size(156, 24)
        Me.TxtItmQnt.TabIndex = 175
        Me.TxtItmQnt.TabStop = False
        '
        'LblTOTDB
        '
        Me.LblTOTDB.BackColor = System.Drawing.Color.LightGray
        Me.LblTOTDB.Location = New System.Drawing.Point(311, 10)
        Me.LblTOTDB.Name = "LblTOTDB"
        Me.LblTOTDB.Size = New System.Drawing.Size(90, 24)
        Me.LblTOTDB.TabIndex = 174
        Me.LblTOTDB.Text = "اجمالي الكميات "
        '
        'LblAmWithoutDisc
        '
        Me.LblAmWithoutDisc.BackColor = System.Drawing.Color.DarkGray
        Me.LblAmWithoutDisc.Location = New System.Drawing.Point(10, 64)
        Me.LblAmWithoutDisc.Name = "LblAmWithoutDisc"
        Me.LblAmWithoutDisc.Size = New System.Drawing.Size(136, 24)
        Me.LblAmWithoutDisc.TabIndex = 173
        Me.LblAmWithoutDisc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAmontBDisc
        '
        Me.LblAmontBDisc.BackColor = System.Drawing.Color.Transparent
        Me.LblAmontBDisc.Location = New System.Drawing.Point(8, 35)
        Me.LblAmontBDisc.Name = "LblAmontBDisc"
        Me.LblAmontBDisc.Size = New System.Drawing.Size(142, 24)
        Me.LblAmontBDisc.TabIndex = 155
        Me.LblAmontBDisc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtAmntTot
        '
        Me.TxtAmntTot.BackColor = System.Drawing.Color.MistyRose
        Me.TxtAmntTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmntTot.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtAmntTot.Location = New System.Drawing.Point(150, 36)
        Me.TxtAmntTot.Name = "TxtAmntTot"
        Me.TxtAmntTot.Size = New System.Drawing.Size(156, 24)
        Me.TxtAmntTot.TabIndex = 147
        Me.TxtAmntTot.TabStop = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightGray
        Me.Label18.Location = New System.Drawing.Point(311, 36)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 24)
        Me.Label18.TabIndex = 146
        Me.Label18.Text = "صافي  الفاتورة"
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
        'TxtGregNo
        '
        Me.TxtGregNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtGregNo.Location = New System.Drawing.Point(8, 65)
        Me.TxtGregNo.Name = "TxtGregNo"
        Me.TxtGregNo.Size = New System.Drawing.Size(85, 26)
        Me.TxtGregNo.TabIndex = 209
        '
        'CmbCostCenter
        '
        Me.CmbCostCenter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCostCenter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCostCenter.FormattingEnabled = True
        Me.CmbCostCenter.Location = New System.Drawing.Point(228, 15)
        Me.CmbCostCenter.Name = "CmbCostCenter"
        Me.CmbCostCenter.Size = New System.Drawing.Size(232, 21)
        Me.CmbCostCenter.TabIndex = 22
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
        'RdDlvryOk
        '
        Me.RdDlvryOk.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdDlvryOk.Location = New System.Drawing.Point(338, 41)
        Me.RdDlvryOk.Name = "RdDlvryOk"
        Me.RdDlvryOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdDlvryOk.Size = New System.Drawing.Size(120, 22)
        Me.RdDlvryOk.TabIndex = 23
        Me.RdDlvryOk.TabStop = True
        Me.RdDlvryOk.Text = "تم التسليم"
        Me.RdDlvryOk.UseVisualStyleBackColor = False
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
        'GRB6
        '
        Me.GRB6.Controls.Add(Me.RdDlvryNo)
        Me.GRB6.Controls.Add(Me.RdDlvryOk)
        Me.GRB6.Controls.Add(Me.BtnCCSearch)
        Me.GRB6.Controls.Add(Me.CmbCostCenter)
        Me.GRB6.Controls.Add(Me.LblDlvry)
        Me.GRB6.Controls.Add(Me.LblCostCenter)
        Me.GRB6.Controls.Add(Me.LblCostCenterNo)
        Me.GRB6.Location = New System.Drawing.Point(410, 95)
        Me.GRB6.Name = "GRB6"
        Me.GRB6.Size = New System.Drawing.Size(569, 70)
        Me.GRB6.TabIndex = 199
        Me.GRB6.TabStop = False
        '
        'RdDlvryNo
        '
        Me.RdDlvryNo.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdDlvryNo.Location = New System.Drawing.Point(174, 42)
        Me.RdDlvryNo.Name = "RdDlvryNo"
        Me.RdDlvryNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdDlvryNo.Size = New System.Drawing.Size(120, 22)
        Me.RdDlvryNo.TabIndex = 24
        Me.RdDlvryNo.TabStop = True
        Me.RdDlvryNo.Text = "لم تسلم"
        Me.RdDlvryNo.UseVisualStyleBackColor = False
        '
        'CombNo
        '
        Me.CombNo.FormattingEnabled = True
        Me.CombNo.Location = New System.Drawing.Point(357, 15)
        Me.CombNo.Name = "CombNo"
        Me.CombNo.Size = New System.Drawing.Size(85, 21)
        Me.CombNo.TabIndex = 14
        '
        'MskFDATE
        '
        Me.MskFDATE.AllowDrop = True
        Me.MskFDATE.Location = New System.Drawing.Point(110, 12)
        Me.MskFDATE.Mask = "00 /00 /0000"
        Me.MskFDATE.Name = "MskFDATE"
        Me.MskFDATE.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskFDATE.Size = New System.Drawing.Size(75, 20)
        Me.MskFDATE.TabIndex = 15
        Me.MskFDATE.ValidatingType = GetType(Date)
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
        Me.GRB1.TabIndex = 196
        Me.GRB1.TabStop = False
        '
        'DTPFTime
        '
        Me.DTPFTime.CalendarFont = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPFTime.CustomFormat = "HH:mm"
        Me.DTPFTime.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPFTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFTime.Location = New System.Drawing.Point(6, 11)
        Me.DTPFTime.Name = "DTPFTime"
        Me.DTPFTime.ShowUpDown = True
        Me.DTPFTime.Size = New System.Drawing.Size(65, 27)
        Me.DTPFTime.TabIndex = 215
        '
        'LblTime
        '
        Me.LblTime.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblTime.Location = New System.Drawing.Point(64, 12)
        Me.LblTime.Name = "LblTime"
        Me.LblTime.Size = New System.Drawing.Size(40, 24)
        Me.LblTime.TabIndex = 214
        Me.LblTime.Text = "الوقت"
        '
        'GRB5
        '
        Me.GRB5.Controls.Add(Me.CmbSalesMan)
        Me.GRB5.Controls.Add(Me.LblSalesManNo)
        Me.GRB5.Controls.Add(Me.LblSalesMan)
        Me.GRB5.Location = New System.Drawing.Point(3, 94)
        Me.GRB5.Name = "GRB5"
        Me.GRB5.Size = New System.Drawing.Size(401, 45)
        Me.GRB5.TabIndex = 198
        Me.GRB5.TabStop = False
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
        Me.GRB2.Size = New System.Drawing.Size(252, 40)
        Me.GRB2.TabIndex = 207
        Me.GRB2.TabStop = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.DGV1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DGV1.ColumnHeadersHeight = 25
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle16
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(187, 31)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DGV1.RowHeadersWidth = 25
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.DGV1.Size = New System.Drawing.Size(535, 68)
        Me.DGV1.TabIndex = 201
        '
        'TGV
        '
        Me.TGV.BackColor = System.Drawing.Color.Yellow
        Me.TGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGV.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TGV.Location = New System.Drawing.Point(98, 49)
        Me.TGV.Name = "TGV"
        Me.TGV.Size = New System.Drawing.Size(110, 17)
        Me.TGV.TabIndex = 208
        Me.TGV.Visible = False
        '
        'GRB8
        '
        Me.GRB8.Controls.Add(Me.CmbCurrency)
        Me.GRB8.Controls.Add(Me.C1)
        Me.GRB8.Controls.Add(Me.DGV1)
        Me.GRB8.Location = New System.Drawing.Point(3, 281)
        Me.GRB8.Name = "GRB8"
        Me.GRB8.Size = New System.Drawing.Size(976, 210)
        Me.GRB8.TabIndex = 202
        Me.GRB8.TabStop = False
        Me.GRB8.Text = " "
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
        Me.FLP1.TabIndex = 206
        '
        'TxtSerchOriDocNo
        '
        Me.TxtSerchOriDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchOriDocNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchOriDocNo.Location = New System.Drawing.Point(323, 15)
        Me.TxtSerchOriDocNo.Name = "TxtSerchOriDocNo"
        Me.TxtSerchOriDocNo.Size = New System.Drawing.Size(29, 23)
        Me.TxtSerchOriDocNo.TabIndex = 119
        '
        'TxtSerchVouTbl
        '
        Me.TxtSerchVouTbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchVouTbl.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchVouTbl.Location = New System.Drawing.Point(290, 15)
        Me.TxtSerchVouTbl.Name = "TxtSerchVouTbl"
        Me.TxtSerchVouTbl.Size = New System.Drawing.Size(29, 23)
        Me.TxtSerchVouTbl.TabIndex = 118
        '
        'TxtSerchDocNo
        '
        Me.TxtSerchDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchDocNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchDocNo.Location = New System.Drawing.Point(356, 15)
        Me.TxtSerchDocNo.Name = "TxtSerchDocNo"
        Me.TxtSerchDocNo.Size = New System.Drawing.Size(29, 23)
        Me.TxtSerchDocNo.TabIndex = 117
        '
        'TxtSerchTBLName
        '
        Me.TxtSerchTBLName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchTBLName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchTBLName.Location = New System.Drawing.Point(389, 15)
        Me.TxtSerchTBLName.Name = "TxtSerchTBLName"
        Me.TxtSerchTBLName.Size = New System.Drawing.Size(29, 23)
        Me.TxtSerchTBLName.TabIndex = 116
        '
        'TxtSerchFileName
        '
        Me.TxtSerchFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerchFileName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerchFileName.Location = New System.Drawing.Point(422, 15)
        Me.TxtSerchFileName.Name = "TxtSerchFileName"
        Me.TxtSerchFileName.Size = New System.Drawing.Size(29, 23)
        Me.TxtSerchFileName.TabIndex = 115
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(257, 15)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(29, 23)
        Me.TextBox1.TabIndex = 114
        '
        'Form73
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 612)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.MskUDateA)
        Me.Controls.Add(Me.TxtEstUserName)
        Me.Controls.Add(Me.TxtEstUserNo)
        Me.Controls.Add(Me.GRB7)
        Me.Controls.Add(Me.MskUTimeA)
        Me.Controls.Add(Me.GRB11)
        Me.Controls.Add(Me.TxtGregNo)
        Me.Controls.Add(Me.GRB6)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.GRB5)
        Me.Controls.Add(Me.TGV)
        Me.Controls.Add(Me.GRB8)
        Me.Controls.Add(Me.FLP1)
        Me.Name = "Form73"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form73"
        Me.PopUpMenu.ResumeLayout(False)
        Me.GRB7.ResumeLayout(False)
        Me.GRB7.PerformLayout()
        Me.GRB11.ResumeLayout(False)
        Me.GRB11.PerformLayout()
        Me.GRB6.ResumeLayout(False)
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB5.ResumeLayout(False)
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB8.ResumeLayout(False)
        Me.GRB8.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
