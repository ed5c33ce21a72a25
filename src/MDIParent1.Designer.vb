Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim PXMnuFile As System.Windows.Forms.ToolStripMenuItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIParent1))
        Me.MnuUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegUsersTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.PathWindowTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrnchsTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.StocksTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaintTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeBranchTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.SepPerTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip01 = New System.Windows.Forms.MenuStrip()
        Me.PXMnuTases = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuEst = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuBrn = New System.Windows.Forms.ToolStripMenuItem()
        Me.WhsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalManTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarCodPrepTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashPrepTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PXMnuTreeTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpnVouTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuJV = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountsTreeMnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SRDocMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MITCostCentertTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcFix = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccNoChangeMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmplxRecMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmplxPeMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinSettingTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmCardTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesCashTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesCreditTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReCashTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReCreditTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.QutationTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeliveryVouTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurCashTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurCreditTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurReCashTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurReCreditTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurOrderTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceiveVouTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddIndAccTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustCardTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.IvtStokTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.IvtExeTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.LTPTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PXToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PTBRMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.IAIMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SFAMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepRpTS1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncomeListTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepJeTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinancialCenterMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CostCenterRpts = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainCost = New System.Windows.Forms.ToolStripMenuItem()
        Me.CostStatmentTSI = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvRepTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmMovTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovItmTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComMovVarTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommActivityTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebtReconstTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonthCustBlncRepTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.SManSalesTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailVatStatmentTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurActivityTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.IARepTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PXWindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecRevSTM = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendSmsMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tarseed01TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.BakupTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovedataTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportItemFromExcelTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CArcheiveTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalcTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PXTSMِAccQuery = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolsTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DelTempFilesTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetAccNAmeVouToolSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.unknoenAcc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportInvoicesTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ميزانمراجعةشاملToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransactionWithotAcc = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecoredRevTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProtectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.POsDemoTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccQueryTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebSiteMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PXMenuOptionsTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPrepTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesCashPrntDTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesCreditPrntDTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReCashPrntDTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReCreditPrntDTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PursCashPrntDTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PursCreditPrntDTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PursReCashPrntDTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PursReCreditPrntDTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.POPrntDTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.QutionPrntDTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.VatPrepTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PXHelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.REGIONALSETTINGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SEARCHToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TESTToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Test2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GtestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeAccSrearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DgvAccSrearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MOveAccountTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.brnemptyMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.PtReportCheckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendsmsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CostCenterTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PXChargeMenuTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuListsTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarsTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarlineTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShrPolictTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShipInvTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarsReportsTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarsDefDaraTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustInfoRepTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecRepTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MntOrdRepTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarDelegTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.TraficTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mturtyVouTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdminCtrlTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerListMainTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainRepTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarReceptTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaintOrderTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MangWindowTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.NorMainRepTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SEPR0 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TlSp2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TlSp3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TlSp4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TlSp5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TlSp6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TlSp7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TlSp8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TPrg1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.TlSp9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveD1 = New System.Windows.Forms.SaveFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.EvtRepTSM = New System.Windows.Forms.ToolStripMenuItem()
        PXMnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip01.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'PXMnuFile
        '
        PXMnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuUser, Me.RegUsersTSM, Me.ToolStripSeparator4, Me.PathWindowTSM, Me.ControlTSM, Me.BrnchsTSM, Me.StocksTSM, Me.MaintTSM, Me.ChangeBranchTSM, Me.SepPerTSM, Me.ExitTSM})
        PXMnuFile.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        PXMnuFile.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        PXMnuFile.Name = "PXMnuFile"
        PXMnuFile.Size = New System.Drawing.Size(41, 22)
        PXMnuFile.Text = "ملف"
        '
        'MnuUser
        '
        Me.MnuUser.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.MnuUser.Image = CType(resources.GetObject("MnuUser.Image"), System.Drawing.Image)
        Me.MnuUser.ImageTransparentColor = System.Drawing.Color.Black
        Me.MnuUser.Name = "MnuUser"
        Me.MnuUser.Size = New System.Drawing.Size(183, 22)
        Me.MnuUser.Text = "صلاحيات المستخدمين"
        '
        'RegUsersTSM
        '
        Me.RegUsersTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.RegUsersTSM.Image = CType(resources.GetObject("RegUsersTSM.Image"), System.Drawing.Image)
        Me.RegUsersTSM.Name = "RegUsersTSM"
        Me.RegUsersTSM.Size = New System.Drawing.Size(183, 22)
        Me.RegUsersTSM.Text = " المستخدمين"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(180, 6)
        '
        'PathWindowTSM
        '
        Me.PathWindowTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.PathWindowTSM.Image = CType(resources.GetObject("PathWindowTSM.Image"), System.Drawing.Image)
        Me.PathWindowTSM.Name = "PathWindowTSM"
        Me.PathWindowTSM.Size = New System.Drawing.Size(183, 22)
        Me.PathWindowTSM.Text = "مسارات البرنامج"
        '
        'ControlTSM
        '
        Me.ControlTSM.BackColor = System.Drawing.Color.SkyBlue
        Me.ControlTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.ControlTSM.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.ControlTSM.Name = "ControlTSM"
        Me.ControlTSM.Size = New System.Drawing.Size(183, 22)
        Me.ControlTSM.Text = "التحكم"
        '
        'BrnchsTSM
        '
        Me.BrnchsTSM.BackColor = System.Drawing.Color.SkyBlue
        Me.BrnchsTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.BrnchsTSM.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.BrnchsTSM.Name = "BrnchsTSM"
        Me.BrnchsTSM.Size = New System.Drawing.Size(183, 22)
        Me.BrnchsTSM.Text = "الحسابات"
        '
        'StocksTSM
        '
        Me.StocksTSM.BackColor = System.Drawing.Color.SkyBlue
        Me.StocksTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.StocksTSM.Image = CType(resources.GetObject("StocksTSM.Image"), System.Drawing.Image)
        Me.StocksTSM.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.StocksTSM.Name = "StocksTSM"
        Me.StocksTSM.Size = New System.Drawing.Size(183, 22)
        Me.StocksTSM.Text = "مراكز تجارية"
        '
        'MaintTSM
        '
        Me.MaintTSM.Name = "MaintTSM"
        Me.MaintTSM.Size = New System.Drawing.Size(183, 22)
        Me.MaintTSM.Text = "ورش الصيانة"
        '
        'ChangeBranchTSM
        '
        Me.ChangeBranchTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.ChangeBranchTSM.Image = CType(resources.GetObject("ChangeBranchTSM.Image"), System.Drawing.Image)
        Me.ChangeBranchTSM.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.ChangeBranchTSM.Name = "ChangeBranchTSM"
        Me.ChangeBranchTSM.Size = New System.Drawing.Size(183, 22)
        Me.ChangeBranchTSM.Text = "تبديل الفروع"
        '
        'SepPerTSM
        '
        Me.SepPerTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.SepPerTSM.Image = CType(resources.GetObject("SepPerTSM.Image"), System.Drawing.Image)
        Me.SepPerTSM.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.SepPerTSM.Name = "SepPerTSM"
        Me.SepPerTSM.Size = New System.Drawing.Size(183, 22)
        Me.SepPerTSM.Text = "الفترات المفصولة"
        '
        'ExitTSM
        '
        Me.ExitTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.ExitTSM.Image = CType(resources.GetObject("ExitTSM.Image"), System.Drawing.Image)
        Me.ExitTSM.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.ExitTSM.Name = "ExitTSM"
        Me.ExitTSM.Size = New System.Drawing.Size(183, 22)
        Me.ExitTSM.Text = "الخروج من البرنامج "
        '
        'MenuStrip01
        '
        Me.MenuStrip01.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip01.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip01.GripMargin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.MenuStrip01.Items.AddRange(New System.Windows.Forms.ToolStripItem() {PXMnuFile, Me.PXMnuTases, Me.PXMnuTreeTSM, Me.PXToolsMenu, Me.PXWindowsMenu, Me.PXTSMِAccQuery, Me.PXMenuOptionsTSM, Me.PXHelpMenu, Me.PXChargeMenuTSM})
        Me.MenuStrip01.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip01.MdiWindowListItem = Me.PXWindowsMenu
        Me.MenuStrip01.Name = "MenuStrip01"
        Me.MenuStrip01.Padding = New System.Windows.Forms.Padding(6, 0, 6, 2)
        Me.MenuStrip01.Size = New System.Drawing.Size(873, 24)
        Me.MenuStrip01.TabIndex = 5
        '
        'PXMnuTases
        '
        Me.PXMnuTases.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuEst, Me.MnuBrn, Me.WhsMenu, Me.ToolStripSeparator6, Me.SalManTSM, Me.BarCodPrepTSM, Me.CashPrepTSM})
        Me.PXMnuTases.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.PXMnuTases.Name = "PXMnuTases"
        Me.PXMnuTases.Size = New System.Drawing.Size(51, 22)
        Me.PXMnuTases.Text = "تاسيس"
        '
        'MnuEst
        '
        Me.MnuEst.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.MnuEst.Image = CType(resources.GetObject("MnuEst.Image"), System.Drawing.Image)
        Me.MnuEst.ImageTransparentColor = System.Drawing.Color.Black
        Me.MnuEst.Name = "MnuEst"
        Me.MnuEst.ShowShortcutKeys = False
        Me.MnuEst.Size = New System.Drawing.Size(168, 22)
        Me.MnuEst.Text = "المؤسسة"
        '
        'MnuBrn
        '
        Me.MnuBrn.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.MnuBrn.Image = CType(resources.GetObject("MnuBrn.Image"), System.Drawing.Image)
        Me.MnuBrn.ImageTransparentColor = System.Drawing.Color.Black
        Me.MnuBrn.Name = "MnuBrn"
        Me.MnuBrn.ShowShortcutKeys = False
        Me.MnuBrn.Size = New System.Drawing.Size(168, 22)
        Me.MnuBrn.Text = "الفروع"
        '
        'WhsMenu
        '
        Me.WhsMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.WhsMenu.Image = CType(resources.GetObject("WhsMenu.Image"), System.Drawing.Image)
        Me.WhsMenu.Name = "WhsMenu"
        Me.WhsMenu.Size = New System.Drawing.Size(168, 22)
        Me.WhsMenu.Text = "تاسيس المستودعات"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(165, 6)
        '
        'SalManTSM
        '
        Me.SalManTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.SalManTSM.Image = CType(resources.GetObject("SalManTSM.Image"), System.Drawing.Image)
        Me.SalManTSM.Name = "SalManTSM"
        Me.SalManTSM.Size = New System.Drawing.Size(168, 22)
        Me.SalManTSM.Text = "قائمة البائعين"
        '
        'BarCodPrepTSM
        '
        Me.BarCodPrepTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.BarCodPrepTSM.Name = "BarCodPrepTSM"
        Me.BarCodPrepTSM.Size = New System.Drawing.Size(168, 22)
        Me.BarCodPrepTSM.Text = "اعدادات الباكود"
        '
        'CashPrepTSM
        '
        Me.CashPrepTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!)
        Me.CashPrepTSM.Name = "CashPrepTSM"
        Me.CashPrepTSM.Size = New System.Drawing.Size(168, 22)
        Me.CashPrepTSM.Text = "انواع الدفع النقدي"
        '
        'PXMnuTreeTSM
        '
        Me.PXMnuTreeTSM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpnVouTSM, Me.MnuJV, Me.AccountsTreeMnu, Me.SRDocMenu, Me.SPDMenu, Me.MITCostCentertTSM, Me.ExcFix, Me.AccNoChangeMenu, Me.CmplxRecMenu, Me.CmplxPeMenu, Me.FinSettingTSM, Me.ItmCardTSM, Me.SalesCashTSM, Me.SalesCreditTSM, Me.SalesReCashTSM, Me.SalesReCreditTSM, Me.QutationTSM, Me.DeliveryVouTSM, Me.PurCashTSM, Me.PurCreditTSM, Me.PurReCashTSM, Me.PurReCreditTSM, Me.PurOrderTSM, Me.ReceiveVouTSM, Me.AddIndAccTSM, Me.CustCardTSM, Me.IvtStokTSM, Me.IvtExeTSM, Me.LTPTSM})
        Me.PXMnuTreeTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PXMnuTreeTSM.Name = "PXMnuTreeTSM"
        Me.PXMnuTreeTSM.Size = New System.Drawing.Size(73, 22)
        Me.PXMnuTreeTSM.Tag = ""
        Me.PXMnuTreeTSM.Text = "المعــاملات"
        '
        'OpnVouTSM
        '
        Me.OpnVouTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpnVouTSM.Image = CType(resources.GetObject("OpnVouTSM.Image"), System.Drawing.Image)
        Me.OpnVouTSM.Name = "OpnVouTSM"
        Me.OpnVouTSM.Size = New System.Drawing.Size(186, 22)
        Me.OpnVouTSM.Text = "القيد الافتتاحي"
        '
        'MnuJV
        '
        Me.MnuJV.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MnuJV.Image = CType(resources.GetObject("MnuJV.Image"), System.Drawing.Image)
        Me.MnuJV.Name = "MnuJV"
        Me.MnuJV.Size = New System.Drawing.Size(186, 22)
        Me.MnuJV.Text = "قيد اليومية "
        '
        'AccountsTreeMnu
        '
        Me.AccountsTreeMnu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccountsTreeMnu.Image = CType(resources.GetObject("AccountsTreeMnu.Image"), System.Drawing.Image)
        Me.AccountsTreeMnu.Name = "AccountsTreeMnu"
        Me.AccountsTreeMnu.Size = New System.Drawing.Size(186, 22)
        Me.AccountsTreeMnu.Text = "شجرة الحسابات"
        '
        'SRDocMenu
        '
        Me.SRDocMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SRDocMenu.Image = CType(resources.GetObject("SRDocMenu.Image"), System.Drawing.Image)
        Me.SRDocMenu.Name = "SRDocMenu"
        Me.SRDocMenu.Size = New System.Drawing.Size(186, 22)
        Me.SRDocMenu.Text = "قبض بسيط"
        '
        'SPDMenu
        '
        Me.SPDMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SPDMenu.Image = CType(resources.GetObject("SPDMenu.Image"), System.Drawing.Image)
        Me.SPDMenu.Name = "SPDMenu"
        Me.SPDMenu.Size = New System.Drawing.Size(186, 22)
        Me.SPDMenu.Text = "صرف بسيط"
        '
        'MITCostCentertTSM
        '
        Me.MITCostCentertTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MITCostCentertTSM.Image = CType(resources.GetObject("MITCostCentertTSM.Image"), System.Drawing.Image)
        Me.MITCostCentertTSM.Name = "MITCostCentertTSM"
        Me.MITCostCentertTSM.Size = New System.Drawing.Size(186, 22)
        Me.MITCostCentertTSM.Text = "مركز التكلفة"
        '
        'ExcFix
        '
        Me.ExcFix.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExcFix.Image = CType(resources.GetObject("ExcFix.Image"), System.Drawing.Image)
        Me.ExcFix.Name = "ExcFix"
        Me.ExcFix.Size = New System.Drawing.Size(186, 22)
        Me.ExcFix.Text = "استبعاد الاصول"
        '
        'AccNoChangeMenu
        '
        Me.AccNoChangeMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccNoChangeMenu.Image = CType(resources.GetObject("AccNoChangeMenu.Image"), System.Drawing.Image)
        Me.AccNoChangeMenu.Name = "AccNoChangeMenu"
        Me.AccNoChangeMenu.Size = New System.Drawing.Size(186, 22)
        Me.AccNoChangeMenu.Text = "تبديل ارقام الحسابات"
        '
        'CmplxRecMenu
        '
        Me.CmplxRecMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmplxRecMenu.Image = CType(resources.GetObject("CmplxRecMenu.Image"), System.Drawing.Image)
        Me.CmplxRecMenu.Name = "CmplxRecMenu"
        Me.CmplxRecMenu.Size = New System.Drawing.Size(186, 22)
        Me.CmplxRecMenu.Text = "القبض المتعدد"
        '
        'CmplxPeMenu
        '
        Me.CmplxPeMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmplxPeMenu.Image = CType(resources.GetObject("CmplxPeMenu.Image"), System.Drawing.Image)
        Me.CmplxPeMenu.Name = "CmplxPeMenu"
        Me.CmplxPeMenu.Size = New System.Drawing.Size(186, 22)
        Me.CmplxPeMenu.Text = "الصرف المتعدد"
        '
        'FinSettingTSM
        '
        Me.FinSettingTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FinSettingTSM.Image = CType(resources.GetObject("FinSettingTSM.Image"), System.Drawing.Image)
        Me.FinSettingTSM.Name = "FinSettingTSM"
        Me.FinSettingTSM.Size = New System.Drawing.Size(186, 22)
        Me.FinSettingTSM.Text = "اعدادات الجرد"
        '
        'ItmCardTSM
        '
        Me.ItmCardTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItmCardTSM.Image = CType(resources.GetObject("ItmCardTSM.Image"), System.Drawing.Image)
        Me.ItmCardTSM.Name = "ItmCardTSM"
        Me.ItmCardTSM.Size = New System.Drawing.Size(186, 22)
        Me.ItmCardTSM.Text = "بطاقة الصنف"
        '
        'SalesCashTSM
        '
        Me.SalesCashTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesCashTSM.Image = CType(resources.GetObject("SalesCashTSM.Image"), System.Drawing.Image)
        Me.SalesCashTSM.Name = "SalesCashTSM"
        Me.SalesCashTSM.Size = New System.Drawing.Size(186, 22)
        Me.SalesCashTSM.Text = "مبيعات نقدية"
        '
        'SalesCreditTSM
        '
        Me.SalesCreditTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesCreditTSM.Image = CType(resources.GetObject("SalesCreditTSM.Image"), System.Drawing.Image)
        Me.SalesCreditTSM.Name = "SalesCreditTSM"
        Me.SalesCreditTSM.Size = New System.Drawing.Size(186, 22)
        Me.SalesCreditTSM.Text = "مبيعات اجله"
        '
        'SalesReCashTSM
        '
        Me.SalesReCashTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesReCashTSM.Image = CType(resources.GetObject("SalesReCashTSM.Image"), System.Drawing.Image)
        Me.SalesReCashTSM.Name = "SalesReCashTSM"
        Me.SalesReCashTSM.Size = New System.Drawing.Size(186, 22)
        Me.SalesReCashTSM.Text = "مرتجع مبيعات نقدي "
        '
        'SalesReCreditTSM
        '
        Me.SalesReCreditTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesReCreditTSM.Image = CType(resources.GetObject("SalesReCreditTSM.Image"), System.Drawing.Image)
        Me.SalesReCreditTSM.Name = "SalesReCreditTSM"
        Me.SalesReCreditTSM.Size = New System.Drawing.Size(186, 22)
        Me.SalesReCreditTSM.Text = "مرتجع مبيعات اجل"
        '
        'QutationTSM
        '
        Me.QutationTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QutationTSM.Image = CType(resources.GetObject("QutationTSM.Image"), System.Drawing.Image)
        Me.QutationTSM.Name = "QutationTSM"
        Me.QutationTSM.Size = New System.Drawing.Size(186, 22)
        Me.QutationTSM.Text = "عرض السعر"
        '
        'DeliveryVouTSM
        '
        Me.DeliveryVouTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeliveryVouTSM.Image = CType(resources.GetObject("DeliveryVouTSM.Image"), System.Drawing.Image)
        Me.DeliveryVouTSM.Name = "DeliveryVouTSM"
        Me.DeliveryVouTSM.Size = New System.Drawing.Size(186, 22)
        Me.DeliveryVouTSM.Text = "سند تسليم "
        '
        'PurCashTSM
        '
        Me.PurCashTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PurCashTSM.Image = CType(resources.GetObject("PurCashTSM.Image"), System.Drawing.Image)
        Me.PurCashTSM.Name = "PurCashTSM"
        Me.PurCashTSM.Size = New System.Drawing.Size(186, 22)
        Me.PurCashTSM.Text = "مشتريات نقدية "
        '
        'PurCreditTSM
        '
        Me.PurCreditTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PurCreditTSM.Image = CType(resources.GetObject("PurCreditTSM.Image"), System.Drawing.Image)
        Me.PurCreditTSM.Name = "PurCreditTSM"
        Me.PurCreditTSM.Size = New System.Drawing.Size(186, 22)
        Me.PurCreditTSM.Text = "مشتريات اجلة "
        '
        'PurReCashTSM
        '
        Me.PurReCashTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PurReCashTSM.Image = CType(resources.GetObject("PurReCashTSM.Image"), System.Drawing.Image)
        Me.PurReCashTSM.Name = "PurReCashTSM"
        Me.PurReCashTSM.Size = New System.Drawing.Size(186, 22)
        Me.PurReCashTSM.Text = "مرتجع مشتريات نقدي "
        '
        'PurReCreditTSM
        '
        Me.PurReCreditTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PurReCreditTSM.Image = CType(resources.GetObject("PurReCreditTSM.Image"), System.Drawing.Image)
        Me.PurReCreditTSM.Name = "PurReCreditTSM"
        Me.PurReCreditTSM.Size = New System.Drawing.Size(186, 22)
        Me.PurReCreditTSM.Text = "مرتجع مشتريات اجله"
        '
        'PurOrderTSM
        '
        Me.PurOrderTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PurOrderTSM.Image = CType(resources.GetObject("PurOrderTSM.Image"), System.Drawing.Image)
        Me.PurOrderTSM.Name = "PurOrderTSM"
        Me.PurOrderTSM.Size = New System.Drawing.Size(186, 22)
        Me.PurOrderTSM.Text = "طلب شراء"
        '
        'ReceiveVouTSM
        '
        Me.ReceiveVouTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiveVouTSM.Image = CType(resources.GetObject("ReceiveVouTSM.Image"), System.Drawing.Image)
        Me.ReceiveVouTSM.Name = "ReceiveVouTSM"
        Me.ReceiveVouTSM.Size = New System.Drawing.Size(186, 22)
        Me.ReceiveVouTSM.Text = "سند استلام"
        '
        'AddIndAccTSM
        '
        Me.AddIndAccTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddIndAccTSM.Image = CType(resources.GetObject("AddIndAccTSM.Image"), System.Drawing.Image)
        Me.AddIndAccTSM.Name = "AddIndAccTSM"
        Me.AddIndAccTSM.Size = New System.Drawing.Size(186, 22)
        Me.AddIndAccTSM.Text = "اضافة حسابات تحليليه"
        '
        'CustCardTSM
        '
        Me.CustCardTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustCardTSM.Image = CType(resources.GetObject("CustCardTSM.Image"), System.Drawing.Image)
        Me.CustCardTSM.Name = "CustCardTSM"
        Me.CustCardTSM.Size = New System.Drawing.Size(186, 22)
        Me.CustCardTSM.Text = "بطاقة العميل"
        Me.CustCardTSM.Visible = False
        '
        'IvtStokTSM
        '
        Me.IvtStokTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvtStokTSM.Image = CType(resources.GetObject("IvtStokTSM.Image"), System.Drawing.Image)
        Me.IvtStokTSM.Name = "IvtStokTSM"
        Me.IvtStokTSM.Size = New System.Drawing.Size(186, 22)
        Me.IvtStokTSM.Text = "جرد البضاعة"
        '
        'IvtExeTSM
        '
        Me.IvtExeTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvtExeTSM.Image = CType(resources.GetObject("IvtExeTSM.Image"), System.Drawing.Image)
        Me.IvtExeTSM.Name = "IvtExeTSM"
        Me.IvtExeTSM.Size = New System.Drawing.Size(186, 22)
        Me.IvtExeTSM.Text = "تطبيق الجرد"
        '
        'LTPTSM
        '
        Me.LTPTSM.Image = CType(resources.GetObject("LTPTSM.Image"), System.Drawing.Image)
        Me.LTPTSM.Name = "LTPTSM"
        Me.LTPTSM.Size = New System.Drawing.Size(186, 22)
        Me.LTPTSM.Text = "اذن نقل داخلي "
        '
        'PXToolsMenu
        '
        Me.PXToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PTBRMenu, Me.IAIMenu, Me.SFAMenu, Me.DepRpTS1, Me.IncomeListTSM, Me.RepJeTSM, Me.FinancialCenterMenu, Me.CostCenterRpts, Me.InvRepTSM, Me.ItmMovTSM, Me.MovItmTSM, Me.ComMovVarTSM, Me.CommActivityTSM, Me.DebtReconstTSM, Me.MonthCustBlncRepTSM, Me.SManSalesTSM, Me.DetailVatStatmentTSM, Me.PurActivityTSM, Me.IARepTSM})
        Me.PXToolsMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PXToolsMenu.Name = "PXToolsMenu"
        Me.PXToolsMenu.Size = New System.Drawing.Size(57, 22)
        Me.PXToolsMenu.Text = "التقارير"
        '
        'PTBRMenu
        '
        Me.PTBRMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PTBRMenu.Image = CType(resources.GetObject("PTBRMenu.Image"), System.Drawing.Image)
        Me.PTBRMenu.Name = "PTBRMenu"
        Me.PTBRMenu.Size = New System.Drawing.Size(229, 22)
        Me.PTBRMenu.Text = "ميزان المراجعة الشامل"
        '
        'IAIMenu
        '
        Me.IAIMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IAIMenu.Image = CType(resources.GetObject("IAIMenu.Image"), System.Drawing.Image)
        Me.IAIMenu.Name = "IAIMenu"
        Me.IAIMenu.Size = New System.Drawing.Size(229, 22)
        Me.IAIMenu.Text = "بيانات الحسابات الجزئية"
        '
        'SFAMenu
        '
        Me.SFAMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SFAMenu.Image = CType(resources.GetObject("SFAMenu.Image"), System.Drawing.Image)
        Me.SFAMenu.Name = "SFAMenu"
        Me.SFAMenu.Size = New System.Drawing.Size(229, 22)
        Me.SFAMenu.Text = "كشف الحساب المفصل"
        '
        'DepRpTS1
        '
        Me.DepRpTS1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DepRpTS1.Image = CType(resources.GetObject("DepRpTS1.Image"), System.Drawing.Image)
        Me.DepRpTS1.Name = "DepRpTS1"
        Me.DepRpTS1.Size = New System.Drawing.Size(229, 22)
        Me.DepRpTS1.Text = "استهلاك الاصول الثابتة"
        '
        'IncomeListTSM
        '
        Me.IncomeListTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IncomeListTSM.Image = CType(resources.GetObject("IncomeListTSM.Image"), System.Drawing.Image)
        Me.IncomeListTSM.Name = "IncomeListTSM"
        Me.IncomeListTSM.Size = New System.Drawing.Size(229, 22)
        Me.IncomeListTSM.Text = "قائمة الدخل "
        '
        'RepJeTSM
        '
        Me.RepJeTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RepJeTSM.Image = CType(resources.GetObject("RepJeTSM.Image"), System.Drawing.Image)
        Me.RepJeTSM.Name = "RepJeTSM"
        Me.RepJeTSM.Size = New System.Drawing.Size(229, 22)
        Me.RepJeTSM.Text = "دفتر القيود اليومية"
        '
        'FinancialCenterMenu
        '
        Me.FinancialCenterMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FinancialCenterMenu.Image = CType(resources.GetObject("FinancialCenterMenu.Image"), System.Drawing.Image)
        Me.FinancialCenterMenu.Name = "FinancialCenterMenu"
        Me.FinancialCenterMenu.Size = New System.Drawing.Size(229, 22)
        Me.FinancialCenterMenu.Text = "الميزانية العمومية"
        '
        'CostCenterRpts
        '
        Me.CostCenterRpts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainCost, Me.CostStatmentTSI})
        Me.CostCenterRpts.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CostCenterRpts.Image = CType(resources.GetObject("CostCenterRpts.Image"), System.Drawing.Image)
        Me.CostCenterRpts.Name = "CostCenterRpts"
        Me.CostCenterRpts.Size = New System.Drawing.Size(229, 22)
        Me.CostCenterRpts.Text = "تقرير مراكز التكلفة"
        '
        'MainCost
        '
        Me.MainCost.Name = "MainCost"
        Me.MainCost.Size = New System.Drawing.Size(197, 22)
        Me.MainCost.Text = "تقرير الرئيسي"
        '
        'CostStatmentTSI
        '
        Me.CostStatmentTSI.Name = "CostStatmentTSI"
        Me.CostStatmentTSI.Size = New System.Drawing.Size(197, 22)
        Me.CostStatmentTSI.Text = "كشف حساب  مركز تكلفة"
        '
        'InvRepTSM
        '
        Me.InvRepTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvRepTSM.Image = CType(resources.GetObject("InvRepTSM.Image"), System.Drawing.Image)
        Me.InvRepTSM.Name = "InvRepTSM"
        Me.InvRepTSM.Size = New System.Drawing.Size(229, 22)
        Me.InvRepTSM.Text = "جــرد البضــاعة"
        '
        'ItmMovTSM
        '
        Me.ItmMovTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItmMovTSM.Image = CType(resources.GetObject("ItmMovTSM.Image"), System.Drawing.Image)
        Me.ItmMovTSM.Name = "ItmMovTSM"
        Me.ItmMovTSM.Size = New System.Drawing.Size(229, 22)
        Me.ItmMovTSM.Text = "كشف الحركة لصنف "
        '
        'MovItmTSM
        '
        Me.MovItmTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MovItmTSM.Image = CType(resources.GetObject("MovItmTSM.Image"), System.Drawing.Image)
        Me.MovItmTSM.Name = "MovItmTSM"
        Me.MovItmTSM.Size = New System.Drawing.Size(229, 22)
        Me.MovItmTSM.Text = "تقرير حركة الاصناف "
        '
        'ComMovVarTSM
        '
        Me.ComMovVarTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComMovVarTSM.Image = CType(resources.GetObject("ComMovVarTSM.Image"), System.Drawing.Image)
        Me.ComMovVarTSM.Name = "ComMovVarTSM"
        Me.ComMovVarTSM.Size = New System.Drawing.Size(229, 22)
        Me.ComMovVarTSM.Text = "تقرير الحركة التجارية للاصناف"
        '
        'CommActivityTSM
        '
        Me.CommActivityTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommActivityTSM.Image = CType(resources.GetObject("CommActivityTSM.Image"), System.Drawing.Image)
        Me.CommActivityTSM.Name = "CommActivityTSM"
        Me.CommActivityTSM.Size = New System.Drawing.Size(229, 22)
        Me.CommActivityTSM.Text = "النشاط التجاري"
        '
        'DebtReconstTSM
        '
        Me.DebtReconstTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DebtReconstTSM.Image = CType(resources.GetObject("DebtReconstTSM.Image"), System.Drawing.Image)
        Me.DebtReconstTSM.Name = "DebtReconstTSM"
        Me.DebtReconstTSM.Size = New System.Drawing.Size(229, 22)
        Me.DebtReconstTSM.Text = "تقرير اعمار ديون العملاء"
        '
        'MonthCustBlncRepTSM
        '
        Me.MonthCustBlncRepTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonthCustBlncRepTSM.Image = CType(resources.GetObject("MonthCustBlncRepTSM.Image"), System.Drawing.Image)
        Me.MonthCustBlncRepTSM.Name = "MonthCustBlncRepTSM"
        Me.MonthCustBlncRepTSM.Size = New System.Drawing.Size(229, 22)
        Me.MonthCustBlncRepTSM.Text = "تقرير الارصدة الشهرية للعملاء "
        '
        'SManSalesTSM
        '
        Me.SManSalesTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SManSalesTSM.Image = CType(resources.GetObject("SManSalesTSM.Image"), System.Drawing.Image)
        Me.SManSalesTSM.Name = "SManSalesTSM"
        Me.SManSalesTSM.Size = New System.Drawing.Size(229, 22)
        Me.SManSalesTSM.Text = "مبيعات المندوبين"
        '
        'DetailVatStatmentTSM
        '
        Me.DetailVatStatmentTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailVatStatmentTSM.Image = CType(resources.GetObject("DetailVatStatmentTSM.Image"), System.Drawing.Image)
        Me.DetailVatStatmentTSM.Name = "DetailVatStatmentTSM"
        Me.DetailVatStatmentTSM.Size = New System.Drawing.Size(229, 22)
        Me.DetailVatStatmentTSM.Text = "الحركة التفصيلية للضريبة"
        '
        'PurActivityTSM
        '
        Me.PurActivityTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PurActivityTSM.Image = CType(resources.GetObject("PurActivityTSM.Image"), System.Drawing.Image)
        Me.PurActivityTSM.Name = "PurActivityTSM"
        Me.PurActivityTSM.Size = New System.Drawing.Size(229, 22)
        Me.PurActivityTSM.Text = "تقرير حركة المشتريات "
        '
        'IARepTSM
        '
        Me.IARepTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IARepTSM.Image = CType(resources.GetObject("IARepTSM.Image"), System.Drawing.Image)
        Me.IARepTSM.Name = "IARepTSM"
        Me.IARepTSM.Size = New System.Drawing.Size(229, 22)
        Me.IARepTSM.Text = "تحليل حركة الاصناف"
        '
        'PXWindowsMenu
        '
        Me.PXWindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecRevSTM, Me.SendSmsMI, Me.Tarseed01TSM, Me.BakupTSM, Me.MovedataTSM, Me.ImportItemFromExcelTSM, Me.CArcheiveTSM, Me.CalcTSM})
        Me.PXWindowsMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PXWindowsMenu.Name = "PXWindowsMenu"
        Me.PXWindowsMenu.Size = New System.Drawing.Size(57, 22)
        Me.PXWindowsMenu.Text = "الادوات"
        '
        'RecRevSTM
        '
        Me.RecRevSTM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecRevSTM.Image = CType(resources.GetObject("RecRevSTM.Image"), System.Drawing.Image)
        Me.RecRevSTM.Name = "RecRevSTM"
        Me.RecRevSTM.Size = New System.Drawing.Size(212, 22)
        Me.RecRevSTM.Text = "صيانة قواعد البيانات"
        '
        'SendSmsMI
        '
        Me.SendSmsMI.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendSmsMI.Image = CType(resources.GetObject("SendSmsMI.Image"), System.Drawing.Image)
        Me.SendSmsMI.Name = "SendSmsMI"
        Me.SendSmsMI.Size = New System.Drawing.Size(212, 22)
        Me.SendSmsMI.Text = "ارسال رساله"
        '
        'Tarseed01TSM
        '
        Me.Tarseed01TSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tarseed01TSM.Name = "Tarseed01TSM"
        Me.Tarseed01TSM.Size = New System.Drawing.Size(212, 22)
        Me.Tarseed01TSM.Text = "الترصيد السنوي"
        '
        'BakupTSM
        '
        Me.BakupTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BakupTSM.Image = CType(resources.GetObject("BakupTSM.Image"), System.Drawing.Image)
        Me.BakupTSM.Name = "BakupTSM"
        Me.BakupTSM.Size = New System.Drawing.Size(212, 22)
        Me.BakupTSM.Text = "النسخ الاحتياطي"
        '
        'MovedataTSM
        '
        Me.MovedataTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MovedataTSM.Image = CType(resources.GetObject("MovedataTSM.Image"), System.Drawing.Image)
        Me.MovedataTSM.Name = "MovedataTSM"
        Me.MovedataTSM.Size = New System.Drawing.Size(212, 22)
        Me.MovedataTSM.Text = "ترحيل الارصدة بين الفروع "
        '
        'ImportItemFromExcelTSM
        '
        Me.ImportItemFromExcelTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportItemFromExcelTSM.Image = CType(resources.GetObject("ImportItemFromExcelTSM.Image"), System.Drawing.Image)
        Me.ImportItemFromExcelTSM.Name = "ImportItemFromExcelTSM"
        Me.ImportItemFromExcelTSM.Size = New System.Drawing.Size(212, 22)
        Me.ImportItemFromExcelTSM.Text = "استيراد الاصناف من الاكسل"
        '
        'CArcheiveTSM
        '
        Me.CArcheiveTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CArcheiveTSM.Image = CType(resources.GetObject("CArcheiveTSM.Image"), System.Drawing.Image)
        Me.CArcheiveTSM.Name = "CArcheiveTSM"
        Me.CArcheiveTSM.Size = New System.Drawing.Size(212, 22)
        Me.CArcheiveTSM.Text = "الارشيف "
        '
        'CalcTSM
        '
        Me.CalcTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalcTSM.Image = CType(resources.GetObject("CalcTSM.Image"), System.Drawing.Image)
        Me.CalcTSM.Name = "CalcTSM"
        Me.CalcTSM.Size = New System.Drawing.Size(212, 22)
        Me.CalcTSM.Text = "الالة الحاسبة"
        '
        'PXTSMِAccQuery
        '
        Me.PXTSMِAccQuery.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolsTSM, Me.AccQueryTSM, Me.AboutMenu, Me.WebSiteMenu})
        Me.PXTSMِAccQuery.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PXTSMِAccQuery.Name = "PXTSMِAccQuery"
        Me.PXTSMِAccQuery.Size = New System.Drawing.Size(69, 22)
        Me.PXTSMِAccQuery.Text = "المساعدة "
        '
        'HelpToolsTSM
        '
        Me.HelpToolsTSM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DelTempFilesTSM, Me.GetAccNAmeVouToolSM, Me.unknoenAcc, Me.ImportInvoicesTSM, Me.ميزانمراجعةشاملToolStripMenuItem, Me.TransactionWithotAcc, Me.RecoredRevTSM, Me.ProtectToolStripMenuItem, Me.POsDemoTSM})
        Me.HelpToolsTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpToolsTSM.Image = CType(resources.GetObject("HelpToolsTSM.Image"), System.Drawing.Image)
        Me.HelpToolsTSM.Name = "HelpToolsTSM"
        Me.HelpToolsTSM.Size = New System.Drawing.Size(158, 22)
        Me.HelpToolsTSM.Text = "ادوات مساعدة "
        '
        'DelTempFilesTSM
        '
        Me.DelTempFilesTSM.Name = "DelTempFilesTSM"
        Me.DelTempFilesTSM.Size = New System.Drawing.Size(258, 22)
        Me.DelTempFilesTSM.Text = "الغاء كافة الملفات المؤقتة Sql Server"
        '
        'GetAccNAmeVouToolSM
        '
        Me.GetAccNAmeVouToolSM.Name = "GetAccNAmeVouToolSM"
        Me.GetAccNAmeVouToolSM.Size = New System.Drawing.Size(258, 22)
        Me.GetAccNAmeVouToolSM.Text = "مليء اسم الحساب بقيد اليومية "
        '
        'unknoenAcc
        '
        Me.unknoenAcc.ForeColor = System.Drawing.Color.Black
        Me.unknoenAcc.Name = "unknoenAcc"
        Me.unknoenAcc.Size = New System.Drawing.Size(258, 22)
        Me.unknoenAcc.Text = "حساب غير معرف بالقيد"
        '
        'ImportInvoicesTSM
        '
        Me.ImportInvoicesTSM.Name = "ImportInvoicesTSM"
        Me.ImportInvoicesTSM.Size = New System.Drawing.Size(258, 22)
        Me.ImportInvoicesTSM.Text = "استيراد ملفات / تخليص"
        '
        'ميزانمراجعةشاملToolStripMenuItem
        '
        Me.ميزانمراجعةشاملToolStripMenuItem.Name = "ميزانمراجعةشاملToolStripMenuItem"
        Me.ميزانمراجعةشاملToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.ميزانمراجعةشاملToolStripMenuItem.Text = "ميزان مراجعة شامل "
        '
        'TransactionWithotAcc
        '
        Me.TransactionWithotAcc.Name = "TransactionWithotAcc"
        Me.TransactionWithotAcc.Size = New System.Drawing.Size(258, 22)
        Me.TransactionWithotAcc.Text = "حركة بدون حساب "
        '
        'RecoredRevTSM
        '
        Me.RecoredRevTSM.Name = "RecoredRevTSM"
        Me.RecoredRevTSM.Size = New System.Drawing.Size(258, 22)
        Me.RecoredRevTSM.Text = "مراجعة التسجيلات "
        '
        'ProtectToolStripMenuItem
        '
        Me.ProtectToolStripMenuItem.Name = "ProtectToolStripMenuItem"
        Me.ProtectToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.ProtectToolStripMenuItem.Text = "Protect"
        '
        'POsDemoTSM
        '
        Me.POsDemoTSM.Name = "POsDemoTSM"
        Me.POsDemoTSM.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.POsDemoTSM.Size = New System.Drawing.Size(258, 22)
        Me.POsDemoTSM.Text = "POsDemo"
        '
        'AccQueryTSM
        '
        Me.AccQueryTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccQueryTSM.Image = CType(resources.GetObject("AccQueryTSM.Image"), System.Drawing.Image)
        Me.AccQueryTSM.Name = "AccQueryTSM"
        Me.AccQueryTSM.Size = New System.Drawing.Size(158, 22)
        Me.AccQueryTSM.Text = "استعلام الحسابات"
        '
        'AboutMenu
        '
        Me.AboutMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AboutMenu.Image = CType(resources.GetObject("AboutMenu.Image"), System.Drawing.Image)
        Me.AboutMenu.Name = "AboutMenu"
        Me.AboutMenu.Size = New System.Drawing.Size(158, 22)
        Me.AboutMenu.Text = "حول البرنامج"
        '
        'WebSiteMenu
        '
        Me.WebSiteMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebSiteMenu.Image = CType(resources.GetObject("WebSiteMenu.Image"), System.Drawing.Image)
        Me.WebSiteMenu.Name = "WebSiteMenu"
        Me.WebSiteMenu.Size = New System.Drawing.Size(158, 22)
        Me.WebSiteMenu.Text = "الموقع"
        '
        'PXMenuOptionsTSM
        '
        Me.PXMenuOptionsTSM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintPrepTSM, Me.VatPrepTSM})
        Me.PXMenuOptionsTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PXMenuOptionsTSM.Name = "PXMenuOptionsTSM"
        Me.PXMenuOptionsTSM.Size = New System.Drawing.Size(71, 22)
        Me.PXMenuOptionsTSM.Text = "خيـــــارات"
        '
        'PrintPrepTSM
        '
        Me.PrintPrepTSM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalesCashPrntDTSM, Me.SalesCreditPrntDTSM, Me.SalesReCashPrntDTSM, Me.SalesReCreditPrntDTSM, Me.PursCashPrntDTSM, Me.PursCreditPrntDTSM, Me.PursReCashPrntDTSM, Me.PursReCreditPrntDTSM, Me.POPrntDTSM, Me.QutionPrntDTSM})
        Me.PrintPrepTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrintPrepTSM.Image = CType(resources.GetObject("PrintPrepTSM.Image"), System.Drawing.Image)
        Me.PrintPrepTSM.Name = "PrintPrepTSM"
        Me.PrintPrepTSM.Size = New System.Drawing.Size(158, 22)
        Me.PrintPrepTSM.Text = "اعدادات الطباعة "
        '
        'SalesCashPrntDTSM
        '
        Me.SalesCashPrntDTSM.Image = CType(resources.GetObject("SalesCashPrntDTSM.Image"), System.Drawing.Image)
        Me.SalesCashPrntDTSM.Name = "SalesCashPrntDTSM"
        Me.SalesCashPrntDTSM.Size = New System.Drawing.Size(186, 22)
        Me.SalesCashPrntDTSM.Text = "البيع النقدي "
        '
        'SalesCreditPrntDTSM
        '
        Me.SalesCreditPrntDTSM.Image = CType(resources.GetObject("SalesCreditPrntDTSM.Image"), System.Drawing.Image)
        Me.SalesCreditPrntDTSM.Name = "SalesCreditPrntDTSM"
        Me.SalesCreditPrntDTSM.Size = New System.Drawing.Size(186, 22)
        Me.SalesCreditPrntDTSM.Text = "مبيعات اجلة"
        '
        'SalesReCashPrntDTSM
        '
        Me.SalesReCashPrntDTSM.Image = CType(resources.GetObject("SalesReCashPrntDTSM.Image"), System.Drawing.Image)
        Me.SalesReCashPrntDTSM.Name = "SalesReCashPrntDTSM"
        Me.SalesReCashPrntDTSM.Size = New System.Drawing.Size(186, 22)
        Me.SalesReCashPrntDTSM.Text = "مرتجع مبيعات نقدي"
        '
        'SalesReCreditPrntDTSM
        '
        Me.SalesReCreditPrntDTSM.Image = CType(resources.GetObject("SalesReCreditPrntDTSM.Image"), System.Drawing.Image)
        Me.SalesReCreditPrntDTSM.Name = "SalesReCreditPrntDTSM"
        Me.SalesReCreditPrntDTSM.Size = New System.Drawing.Size(186, 22)
        Me.SalesReCreditPrntDTSM.Text = "مرتجع مبيعات اجل"
        '
        'PursCashPrntDTSM
        '
        Me.PursCashPrntDTSM.Image = CType(resources.GetObject("PursCashPrntDTSM.Image"), System.Drawing.Image)
        Me.PursCashPrntDTSM.Name = "PursCashPrntDTSM"
        Me.PursCashPrntDTSM.Size = New System.Drawing.Size(186, 22)
        Me.PursCashPrntDTSM.Text = "المشتريات النقدية "
        '
        'PursCreditPrntDTSM
        '
        Me.PursCreditPrntDTSM.Image = CType(resources.GetObject("PursCreditPrntDTSM.Image"), System.Drawing.Image)
        Me.PursCreditPrntDTSM.Name = "PursCreditPrntDTSM"
        Me.PursCreditPrntDTSM.Size = New System.Drawing.Size(186, 22)
        Me.PursCreditPrntDTSM.Text = "مشريات اجله "
        '
        'PursReCashPrntDTSM
        '
        Me.PursReCashPrntDTSM.Image = CType(resources.GetObject("PursReCashPrntDTSM.Image"), System.Drawing.Image)
        Me.PursReCashPrntDTSM.Name = "PursReCashPrntDTSM"
        Me.PursReCashPrntDTSM.Size = New System.Drawing.Size(186, 22)
        Me.PursReCashPrntDTSM.Text = "مرتجع مشتريات نقدي "
        '
        'PursReCreditPrntDTSM
        '
        Me.PursReCreditPrntDTSM.Image = CType(resources.GetObject("PursReCreditPrntDTSM.Image"), System.Drawing.Image)
        Me.PursReCreditPrntDTSM.Name = "PursReCreditPrntDTSM"
        Me.PursReCreditPrntDTSM.Size = New System.Drawing.Size(186, 22)
        Me.PursReCreditPrntDTSM.Text = "مرتجع مشتريات اجل "
        '
        'POPrntDTSM
        '
        Me.POPrntDTSM.Image = CType(resources.GetObject("POPrntDTSM.Image"), System.Drawing.Image)
        Me.POPrntDTSM.Name = "POPrntDTSM"
        Me.POPrntDTSM.Size = New System.Drawing.Size(186, 22)
        Me.POPrntDTSM.Text = "طلب شراء"
        '
        'QutionPrntDTSM
        '
        Me.QutionPrntDTSM.Image = CType(resources.GetObject("QutionPrntDTSM.Image"), System.Drawing.Image)
        Me.QutionPrntDTSM.Name = "QutionPrntDTSM"
        Me.QutionPrntDTSM.Size = New System.Drawing.Size(186, 22)
        Me.QutionPrntDTSM.Text = "عرض اسعار"
        '
        'VatPrepTSM
        '
        Me.VatPrepTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VatPrepTSM.Name = "VatPrepTSM"
        Me.VatPrepTSM.ShowShortcutKeys = False
        Me.VatPrepTSM.Size = New System.Drawing.Size(158, 22)
        Me.VatPrepTSM.Text = "اعدادات خاصة"
        '
        'PXHelpMenu
        '
        Me.PXHelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem, Me.REGIONALSETTINGToolStripMenuItem, Me.SEARCHToolStripMenuItem1, Me.ToolStripMenuItem3, Me.TESTToolStripMenuItem1, Me.Test2ToolStripMenuItem, Me.GtestToolStripMenuItem, Me.TreeAccSrearchToolStripMenuItem, Me.DgvAccSrearchToolStripMenuItem, Me.MOveAccountTestToolStripMenuItem, Me.brnemptyMI, Me.PtReportCheckToolStripMenuItem, Me.SendsmsToolStripMenuItem, Me.CostCenterTestToolStripMenuItem})
        Me.PXHelpMenu.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PXHelpMenu.Name = "PXHelpMenu"
        Me.PXHelpMenu.Size = New System.Drawing.Size(58, 22)
        Me.PXHelpMenu.Text = "TEST"
        Me.PXHelpMenu.Visible = False
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Image = CType(resources.GetObject("IndexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndexToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Image = CType(resources.GetObject("SearchToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SearchToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(240, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'REGIONALSETTINGToolStripMenuItem
        '
        Me.REGIONALSETTINGToolStripMenuItem.Name = "REGIONALSETTINGToolStripMenuItem"
        Me.REGIONALSETTINGToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.REGIONALSETTINGToolStripMenuItem.Text = "REGIONAL SETTING"
        '
        'SEARCHToolStripMenuItem1
        '
        Me.SEARCHToolStripMenuItem1.Name = "SEARCHToolStripMenuItem1"
        Me.SEARCHToolStripMenuItem1.Size = New System.Drawing.Size(243, 22)
        Me.SEARCHToolStripMenuItem1.Text = "SEARCH"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(243, 22)
        Me.ToolStripMenuItem3.Text = "اعادة تكلفة الاصناف/الاصناف"
        '
        'TESTToolStripMenuItem1
        '
        Me.TESTToolStripMenuItem1.Name = "TESTToolStripMenuItem1"
        Me.TESTToolStripMenuItem1.Size = New System.Drawing.Size(243, 22)
        Me.TESTToolStripMenuItem1.Text = "TEST"
        '
        'Test2ToolStripMenuItem
        '
        Me.Test2ToolStripMenuItem.Name = "Test2ToolStripMenuItem"
        Me.Test2ToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.Test2ToolStripMenuItem.Text = "Test2ToolStripMenuItem"
        '
        'GtestToolStripMenuItem
        '
        Me.GtestToolStripMenuItem.Name = "GtestToolStripMenuItem"
        Me.GtestToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.GtestToolStripMenuItem.Text = "G_test"
        '
        'TreeAccSrearchToolStripMenuItem
        '
        Me.TreeAccSrearchToolStripMenuItem.Name = "TreeAccSrearchToolStripMenuItem"
        Me.TreeAccSrearchToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.TreeAccSrearchToolStripMenuItem.Text = "TreeAccSrearch"
        '
        'DgvAccSrearchToolStripMenuItem
        '
        Me.DgvAccSrearchToolStripMenuItem.Name = "DgvAccSrearchToolStripMenuItem"
        Me.DgvAccSrearchToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.DgvAccSrearchToolStripMenuItem.Text = "DgvAccSrearch"
        '
        'MOveAccountTestToolStripMenuItem
        '
        Me.MOveAccountTestToolStripMenuItem.Name = "MOveAccountTestToolStripMenuItem"
        Me.MOveAccountTestToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.MOveAccountTestToolStripMenuItem.Text = "MOveAccountTest"
        '
        'brnemptyMI
        '
        Me.brnemptyMI.Name = "brnemptyMI"
        Me.brnemptyMI.Size = New System.Drawing.Size(243, 22)
        Me.brnemptyMI.Text = "بضاعة اول/اخر المده "
        '
        'PtReportCheckToolStripMenuItem
        '
        Me.PtReportCheckToolStripMenuItem.Name = "PtReportCheckToolStripMenuItem"
        Me.PtReportCheckToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.PtReportCheckToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.PtReportCheckToolStripMenuItem.Text = "عام اختبار"
        Me.PtReportCheckToolStripMenuItem.Visible = False
        '
        'SendsmsToolStripMenuItem
        '
        Me.SendsmsToolStripMenuItem.Name = "SendsmsToolStripMenuItem"
        Me.SendsmsToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.SendsmsToolStripMenuItem.Text = "Sendsms"
        '
        'CostCenterTestToolStripMenuItem
        '
        Me.CostCenterTestToolStripMenuItem.Name = "CostCenterTestToolStripMenuItem"
        Me.CostCenterTestToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.CostCenterTestToolStripMenuItem.Text = "CostCenterTest"
        '
        'PXChargeMenuTSM
        '
        Me.PXChargeMenuTSM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuListsTSM, Me.CarsTSM, Me.CarlineTSM, Me.ShrPolictTSM, Me.ShipInvTSM, Me.CarsReportsTSM, Me.CarDelegTSM, Me.TraficTSM, Me.mturtyVouTSM, Me.AdminCtrlTSM, Me.PerListMainTSM, Me.MainRepTSM, Me.CarReceptTSM, Me.MaintOrderTSM, Me.MangWindowTSM, Me.NorMainRepTSM})
        Me.PXChargeMenuTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PXChargeMenuTSM.Name = "PXChargeMenuTSM"
        Me.PXChargeMenuTSM.Size = New System.Drawing.Size(57, 22)
        Me.PXChargeMenuTSM.Text = "سيارات"
        '
        'MnuListsTSM
        '
        Me.MnuListsTSM.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MnuListsTSM.Image = CType(resources.GetObject("MnuListsTSM.Image"), System.Drawing.Image)
        Me.MnuListsTSM.Name = "MnuListsTSM"
        Me.MnuListsTSM.Size = New System.Drawing.Size(201, 22)
        Me.MnuListsTSM.Text = "القوائم المنسدله"
        '
        'CarsTSM
        '
        Me.CarsTSM.Image = CType(resources.GetObject("CarsTSM.Image"), System.Drawing.Image)
        Me.CarsTSM.Name = "CarsTSM"
        Me.CarsTSM.Size = New System.Drawing.Size(201, 22)
        Me.CarsTSM.Text = "المركبــــات"
        '
        'CarlineTSM
        '
        Me.CarlineTSM.Image = CType(resources.GetObject("CarlineTSM.Image"), System.Drawing.Image)
        Me.CarlineTSM.Name = "CarlineTSM"
        Me.CarlineTSM.Size = New System.Drawing.Size(201, 22)
        Me.CarlineTSM.Text = "رد السيارة"
        Me.CarlineTSM.Visible = False
        '
        'ShrPolictTSM
        '
        Me.ShrPolictTSM.Image = CType(resources.GetObject("ShrPolictTSM.Image"), System.Drawing.Image)
        Me.ShrPolictTSM.Name = "ShrPolictTSM"
        Me.ShrPolictTSM.Size = New System.Drawing.Size(201, 22)
        Me.ShrPolictTSM.Text = "بوليصة الشحن"
        Me.ShrPolictTSM.Visible = False
        '
        'ShipInvTSM
        '
        Me.ShipInvTSM.Image = CType(resources.GetObject("ShipInvTSM.Image"), System.Drawing.Image)
        Me.ShipInvTSM.Name = "ShipInvTSM"
        Me.ShipInvTSM.Size = New System.Drawing.Size(201, 22)
        Me.ShipInvTSM.Text = "فاتورة التقليات"
        Me.ShipInvTSM.Visible = False
        '
        'CarsReportsTSM
        '
        Me.CarsReportsTSM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CarsDefDaraTSM, Me.CustInfoRepTSM, Me.RecRepTSM, Me.MntOrdRepTSM, Me.EvtRepTSM})
        Me.CarsReportsTSM.Image = CType(resources.GetObject("CarsReportsTSM.Image"), System.Drawing.Image)
        Me.CarsReportsTSM.Name = "CarsReportsTSM"
        Me.CarsReportsTSM.Size = New System.Drawing.Size(201, 22)
        Me.CarsReportsTSM.Text = " تقارير السيارات"
        '
        'CarsDefDaraTSM
        '
        Me.CarsDefDaraTSM.Image = CType(resources.GetObject("CarsDefDaraTSM.Image"), System.Drawing.Image)
        Me.CarsDefDaraTSM.Name = "CarsDefDaraTSM"
        Me.CarsDefDaraTSM.Size = New System.Drawing.Size(180, 22)
        Me.CarsDefDaraTSM.Text = "تقرير السيارات"
        '
        'CustInfoRepTSM
        '
        Me.CustInfoRepTSM.Image = CType(resources.GetObject("CustInfoRepTSM.Image"), System.Drawing.Image)
        Me.CustInfoRepTSM.Name = "CustInfoRepTSM"
        Me.CustInfoRepTSM.Size = New System.Drawing.Size(180, 22)
        Me.CustInfoRepTSM.Text = "تقرير العمـــلاء "
        '
        'RecRepTSM
        '
        Me.RecRepTSM.Image = CType(resources.GetObject("RecRepTSM.Image"), System.Drawing.Image)
        Me.RecRepTSM.Name = "RecRepTSM"
        Me.RecRepTSM.Size = New System.Drawing.Size(180, 22)
        Me.RecRepTSM.Text = "تقرير الاستقبال"
        '
        'MntOrdRepTSM
        '
        Me.MntOrdRepTSM.Image = CType(resources.GetObject("MntOrdRepTSM.Image"), System.Drawing.Image)
        Me.MntOrdRepTSM.Name = "MntOrdRepTSM"
        Me.MntOrdRepTSM.Size = New System.Drawing.Size(180, 22)
        Me.MntOrdRepTSM.Text = "تقرير طلب الصيانة"
        '
        'CarDelegTSM
        '
        Me.CarDelegTSM.Image = CType(resources.GetObject("CarDelegTSM.Image"), System.Drawing.Image)
        Me.CarDelegTSM.Name = "CarDelegTSM"
        Me.CarDelegTSM.Size = New System.Drawing.Size(201, 22)
        Me.CarDelegTSM.Text = "التفويض"
        '
        'TraficTSM
        '
        Me.TraficTSM.Image = CType(resources.GetObject("TraficTSM.Image"), System.Drawing.Image)
        Me.TraficTSM.Name = "TraficTSM"
        Me.TraficTSM.Size = New System.Drawing.Size(201, 22)
        Me.TraficTSM.Text = "مخالفات"
        '
        'mturtyVouTSM
        '
        Me.mturtyVouTSM.Image = CType(resources.GetObject("mturtyVouTSM.Image"), System.Drawing.Image)
        Me.mturtyVouTSM.Name = "mturtyVouTSM"
        Me.mturtyVouTSM.Size = New System.Drawing.Size(201, 22)
        Me.mturtyVouTSM.Text = "اعداد قيود الاستحقاق"
        '
        'AdminCtrlTSM
        '
        Me.AdminCtrlTSM.Image = CType(resources.GetObject("AdminCtrlTSM.Image"), System.Drawing.Image)
        Me.AdminCtrlTSM.Name = "AdminCtrlTSM"
        Me.AdminCtrlTSM.Size = New System.Drawing.Size(201, 22)
        Me.AdminCtrlTSM.Text = "الرقابة الاداريه"
        '
        'PerListMainTSM
        '
        Me.PerListMainTSM.Name = "PerListMainTSM"
        Me.PerListMainTSM.Size = New System.Drawing.Size(201, 22)
        Me.PerListMainTSM.Text = "الصيانة الدورية"
        '
        'MainRepTSM
        '
        Me.MainRepTSM.Name = "MainRepTSM"
        Me.MainRepTSM.Size = New System.Drawing.Size(201, 22)
        Me.MainRepTSM.Text = "اجراءات الصيانة الدورية"
        '
        'CarReceptTSM
        '
        Me.CarReceptTSM.Name = "CarReceptTSM"
        Me.CarReceptTSM.Size = New System.Drawing.Size(201, 22)
        Me.CarReceptTSM.Text = "استقبال السيارة "
        '
        'MaintOrderTSM
        '
        Me.MaintOrderTSM.Name = "MaintOrderTSM"
        Me.MaintOrderTSM.Size = New System.Drawing.Size(201, 22)
        Me.MaintOrderTSM.Text = "طلب صيانة"
        '
        'MangWindowTSM
        '
        Me.MangWindowTSM.Name = "MangWindowTSM"
        Me.MangWindowTSM.Size = New System.Drawing.Size(201, 22)
        Me.MangWindowTSM.Text = " ادارة الورشة"
        '
        'NorMainRepTSM
        '
        Me.NorMainRepTSM.Name = "NorMainRepTSM"
        Me.NorMainRepTSM.Size = New System.Drawing.Size(201, 22)
        Me.NorMainRepTSM.Text = "اجراءات الصيانة العادية"
        '
        'StatusStrip
        '
        Me.StatusStrip.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.SEPR0, Me.TlSp2, Me.TlSp3, Me.TlSp4, Me.TlSp5, Me.TlSp6, Me.TlSp7, Me.TlSp8, Me.TPrg1, Me.TlSp9})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 556)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(873, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel.Text = "Status"
        '
        'SEPR0
        '
        Me.SEPR0.Enabled = False
        Me.SEPR0.Name = "SEPR0"
        Me.SEPR0.Size = New System.Drawing.Size(10, 17)
        Me.SEPR0.Text = "|"
        '
        'TlSp2
        '
        Me.TlSp2.Name = "TlSp2"
        Me.TlSp2.Size = New System.Drawing.Size(0, 17)
        '
        'TlSp3
        '
        Me.TlSp3.Name = "TlSp3"
        Me.TlSp3.Size = New System.Drawing.Size(0, 17)
        '
        'TlSp4
        '
        Me.TlSp4.Name = "TlSp4"
        Me.TlSp4.Size = New System.Drawing.Size(0, 17)
        '
        'TlSp5
        '
        Me.TlSp5.Name = "TlSp5"
        Me.TlSp5.Size = New System.Drawing.Size(0, 17)
        '
        'TlSp6
        '
        Me.TlSp6.Name = "TlSp6"
        Me.TlSp6.Size = New System.Drawing.Size(0, 17)
        '
        'TlSp7
        '
        Me.TlSp7.Name = "TlSp7"
        Me.TlSp7.Size = New System.Drawing.Size(0, 17)
        '
        'TlSp8
        '
        Me.TlSp8.Name = "TlSp8"
        Me.TlSp8.Size = New System.Drawing.Size(0, 17)
        '
        'TPrg1
        '
        Me.TPrg1.Name = "TPrg1"
        Me.TPrg1.Size = New System.Drawing.Size(150, 16)
        Me.TPrg1.Step = 1
        '
        'TlSp9
        '
        Me.TlSp9.Name = "TlSp9"
        Me.TlSp9.Size = New System.Drawing.Size(0, 17)
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Aha-Soft-Large-Business-Card-file.ico")
        Me.ImageList1.Images.SetKeyName(1, "Sbstnblnd-Plateau-Apps-menu-editor.ico")
        Me.ImageList1.Images.SetKeyName(2, "images (2).jpg")
        Me.ImageList1.Images.SetKeyName(3, "images (1).jpg")
        Me.ImageList1.Images.SetKeyName(4, "desgin04.ico")
        Me.ImageList1.Images.SetKeyName(5, "Information05.ico")
        Me.ImageList1.Images.SetKeyName(6, "Custom-Icon-Design-Flatastic-4-Male-user-accept.ico")
        Me.ImageList1.Images.SetKeyName(7, "Information07.ico")
        Me.ImageList1.Images.SetKeyName(8, "Icojam-Blue-Bits-Profile-check.ico")
        Me.ImageList1.Images.SetKeyName(9, "Est03.ico")
        Me.ImageList1.Images.SetKeyName(10, "Acc04.ico")
        Me.ImageList1.Images.SetKeyName(11, "sHOWrOOM01.ico")
        Me.ImageList1.Images.SetKeyName(12, "Oxygen-Icons.org-Oxygen-Apps-preferences-system-windows-actions.ico")
        Me.ImageList1.Images.SetKeyName(13, "Maintenance01.ico")
        Me.ImageList1.Images.SetKeyName(14, "Establishment01.ico")
        '
        'EvtRepTSM
        '
        Me.EvtRepTSM.Name = "EvtRepTSM"
        Me.EvtRepTSM.Size = New System.Drawing.Size(180, 22)
        Me.EvtRepTSM.Text = "تقرير الاجراءات"
        '
        'MDIParent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(873, 578)
        Me.Controls.Add(Me.MenuStrip01)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip01
        Me.Name = "MDIParent1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "الريادة للأنظمة"
        Me.MenuStrip01.ResumeLayout(False)
        Me.MenuStrip01.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
