Partial Class Form10
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form10))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Pnl01 = New System.Windows.Forms.Panel()
        Me.BtnBarcodeItm = New System.Windows.Forms.Button()
        Me.BDN = New System.Windows.Forms.Button()
        Me.BUP = New System.Windows.Forms.Button()
        Me.CombNo = New System.Windows.Forms.ComboBox()
        Me.BtnReview = New System.Windows.Forms.RadioButton()
        Me.TXTNO = New System.Windows.Forms.TextBox()
        Me.L1 = New System.Windows.Forms.Label()
        Me.Btnprint = New System.Windows.Forms.RadioButton()
        Me.TxtBarcodeNo = New System.Windows.Forms.TextBox()
        Me.Lbl01 = New System.Windows.Forms.Label()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Pnl05 = New System.Windows.Forms.Panel()
        Me.GRB10 = New System.Windows.Forms.GroupBox()
        Me.CmbDiscType = New System.Windows.Forms.ComboBox()
        Me.TxtItmQnt = New System.Windows.Forms.TextBox()
        Me.TxtEstUserName = New System.Windows.Forms.TextBox()
        Me.TxtEstUserNo = New System.Windows.Forms.TextBox()
        Me.MskUDateA = New System.Windows.Forms.MaskedTextBox()
        Me.MskUTimeA = New System.Windows.Forms.MaskedTextBox()
        Me.CmbSalesAcc = New System.Windows.Forms.ComboBox()
        Me.LblSalesAccNo = New System.Windows.Forms.Label()
        Me.TxtCustNo = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TxtItmTotDisc = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtDiscTot = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtDiscNet = New System.Windows.Forms.TextBox()
        Me.Pnl04 = New System.Windows.Forms.Panel()
        Me.GRB11 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LblAmWithoutDisc = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LblAmontBDisc = New System.Windows.Forms.Label()
        Me.TxtInvCost = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblTime = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.Pnl02 = New System.Windows.Forms.Panel()
        Me.BtnRowDel = New System.Windows.Forms.Button()
        Me.RdPrice = New System.Windows.Forms.RadioButton()
        Me.RdQnt = New System.Windows.Forms.RadioButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtDiscVar = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.CmbCustName = New System.Windows.Forms.ComboBox()
        Me.LblVatAmnt = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ChkSendEmail = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DTPFTime = New System.Windows.Forms.DateTimePicker()
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox()
        Me.TxtCust2Mobile = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtAmntTot = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Pnl03 = New System.Windows.Forms.Panel()
        Me.DGV801 = New System.Windows.Forms.DataGridView()
        Me.LblBaki = New System.Windows.Forms.Label()
        Me.TxtCashPay = New System.Windows.Forms.TextBox()
        Me.LblCashPay = New System.Windows.Forms.Label()
        Me.LblTotAmntAfVat = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnZero = New System.Windows.Forms.Button()
        Me.BtnNine = New System.Windows.Forms.Button()
        Me.BtnEight = New System.Windows.Forms.Button()
        Me.BtnSeven = New System.Windows.Forms.Button()
        Me.BtnDot = New System.Windows.Forms.Button()
        Me.BtnSix = New System.Windows.Forms.Button()
        Me.BtnFive = New System.Windows.Forms.Button()
        Me.BtnFour = New System.Windows.Forms.Button()
        Me.BtnC = New System.Windows.Forms.Button()
        Me.BtnThree = New System.Windows.Forms.Button()
        Me.BtnTwo = New System.Windows.Forms.Button()
        Me.BtnOne = New System.Windows.Forms.Button()
        Me.TxtNumber = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Pnl06 = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HideUnhideMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sermenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Itmno = New System.Windows.Forms.ToolStripMenuItem()
        Me.Desc1Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Desc2Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Desc3Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnitMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.QtyMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PriceMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiscMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmountMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CostCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrName = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChargeMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurncyDbMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Notesmenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefMenu = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.SaveDsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetOriginalDesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReDesWindowTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pnl01.SuspendLayout()
        Me.GRB10.SuspendLayout()
        Me.Pnl04.SuspendLayout()
        Me.GRB11.SuspendLayout()
        Me.Pnl02.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl03.SuspendLayout()
        CType(Me.DGV801, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl06.SuspendLayout()
        Me.PopUpMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pnl01
        '
        Me.Pnl01.Controls.Add(Me.BtnBarcodeItm)
        Me.Pnl01.Controls.Add(Me.BDN)
        Me.Pnl01.Controls.Add(Me.BUP)
        Me.Pnl01.Controls.Add(Me.CombNo)
        Me.Pnl01.Controls.Add(Me.BtnReview)
        Me.Pnl01.Controls.Add(Me.TXTNO)
        Me.Pnl01.Controls.Add(Me.L1)
        Me.Pnl01.Controls.Add(Me.Btnprint)
        Me.Pnl01.Controls.Add(Me.TxtBarcodeNo)
        Me.Pnl01.Controls.Add(Me.Lbl01)
        Me.Pnl01.Controls.Add(Me.BtnNew)
        Me.Pnl01.Controls.Add(Me.BtnEdit)
        Me.Pnl01.Controls.Add(Me.BtnDelete)
        Me.Pnl01.Location = New System.Drawing.Point(2, 1)
        Me.Pnl01.Name = "Pnl01"
        Me.Pnl01.Size = New System.Drawing.Size(1008, 40)
        Me.Pnl01.TabIndex = 0
        '
        'BtnBarcodeItm
        '
        Me.BtnBarcodeItm.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnBarcodeItm.BackgroundImage = CType(resources.GetObject("BtnBarcodeItm.BackgroundImage"), System.Drawing.Image)
        Me.BtnBarcodeItm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnBarcodeItm.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnBarcodeItm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBarcodeItm.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnBarcodeItm.Location = New System.Drawing.Point(751, 2)
        Me.BtnBarcodeItm.Name = "BtnBarcodeItm"
        Me.BtnBarcodeItm.Size = New System.Drawing.Size(46, 36)
        Me.BtnBarcodeItm.TabIndex = 225
        Me.BtnBarcodeItm.TabStop = False
        Me.BtnBarcodeItm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBarcodeItm.UseVisualStyleBackColor = False
        '
        'BDN
        '
        Me.BDN.BackgroundImage = CType(resources.GetObject("BDN.BackgroundImage"), System.Drawing.Image)
        Me.BDN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BDN.ImageIndex = 1
        Me.BDN.Location = New System.Drawing.Point(3, 3)
        Me.BDN.Name = "BDN"
        Me.BDN.Size = New System.Drawing.Size(35, 34)
        Me.BDN.TabIndex = 224
        Me.BDN.UseVisualStyleBackColor = True
        '
        'BUP
        '
        Me.BUP.BackgroundImage = CType(resources.GetObject("BUP.BackgroundImage"), System.Drawing.Image)
        Me.BUP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BUP.ImageIndex = 0
        Me.BUP.Location = New System.Drawing.Point(37, 3)
        Me.BUP.Name = "BUP"
        Me.BUP.Size = New System.Drawing.Size(35, 34)
        Me.BUP.TabIndex = 223
        Me.BUP.UseVisualStyleBackColor = True
        '
        'CombNo
        '
        Me.CombNo.FormattingEnabled = True
        Me.CombNo.Location = New System.Drawing.Point(76, 8)
        Me.CombNo.Name = "CombNo"
        Me.CombNo.Size = New System.Drawing.Size(138, 22)
        Me.CombNo.TabIndex = 222
        '
        'BtnReview
        '
        Me.BtnReview.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnReview.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnReview.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnReview.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BtnReview.Image = CType(resources.GetObject("BtnReview.Image"), System.Drawing.Image)
        Me.BtnReview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReview.Location = New System.Drawing.Point(372, 3)
        Me.BtnReview.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.BtnReview.Name = "BtnReview"
        Me.BtnReview.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnReview.Size = New System.Drawing.Size(90, 34)
        Me.BtnReview.TabIndex = 221
        Me.BtnReview.TabStop = True
        Me.BtnReview.Text = "عرض"
        Me.BtnReview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnReview.UseVisualStyleBackColor = False
        '
        'TXTNO
        '
        Me.TXTNO.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXTNO.Location = New System.Drawing.Point(76, 8)
        Me.TXTNO.Name = "TXTNO"
        Me.TXTNO.Size = New System.Drawing.Size(138, 24)
        Me.TXTNO.TabIndex = 219
        '
        'L1
        '
        Me.L1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.L1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L1.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L1.Location = New System.Drawing.Point(216, 8)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(58, 24)
        Me.L1.TabIndex = 220
        Me.L1.Text = "الفاتورة"
        Me.L1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btnprint
        '
        Me.Btnprint.Appearance = System.Windows.Forms.Appearance.Button
        Me.Btnprint.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Btnprint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btnprint.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Btnprint.Image = CType(resources.GetObject("Btnprint.Image"), System.Drawing.Image)
        Me.Btnprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnprint.Location = New System.Drawing.Point(279, 3)
        Me.Btnprint.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.Btnprint.Name = "Btnprint"
        Me.Btnprint.Padding = New System.Windows.Forms.Padding(1)
        Me.Btnprint.Size = New System.Drawing.Size(90, 34)
        Me.Btnprint.TabIndex = 214
        Me.Btnprint.TabStop = True
        Me.Btnprint.Text = "طباعة"
        Me.Btnprint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btnprint.UseVisualStyleBackColor = False
        '
        'TxtBarcodeNo
        '
        Me.TxtBarcodeNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtBarcodeNo.Location = New System.Drawing.Point(801, 7)
        Me.TxtBarcodeNo.MaxLength = 70
        Me.TxtBarcodeNo.Name = "TxtBarcodeNo"
        Me.TxtBarcodeNo.Size = New System.Drawing.Size(153, 24)
        Me.TxtBarcodeNo.TabIndex = 126
        '
        'Lbl01
        '
        Me.Lbl01.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl01.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl01.Location = New System.Drawing.Point(952, 9)
        Me.Lbl01.Name = "Lbl01"
        Me.Lbl01.Size = New System.Drawing.Size(50, 20)
        Me.Lbl01.TabIndex = 0
        Me.Lbl01.Text = "باركود"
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
        Me.BtnNew.Location = New System.Drawing.Point(651, 3)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 1, 1, 0)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnNew.Size = New System.Drawing.Size(90, 34)
        Me.BtnNew.TabIndex = 218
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
        Me.BtnEdit.Location = New System.Drawing.Point(558, 3)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnEdit.Size = New System.Drawing.Size(90, 34)
        Me.BtnEdit.TabIndex = 215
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
        Me.BtnDelete.Location = New System.Drawing.Point(465, 3)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnDelete.Size = New System.Drawing.Size(90, 34)
        Me.BtnDelete.TabIndex = 216
        Me.BtnDelete.TabStop = True
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1498964720_arrow-down.ico")
        Me.ImageList1.Images.SetKeyName(1, "Awicons-Vista-Artistic-Delete.ico")
        Me.ImageList1.Images.SetKeyName(2, "1482544701_Log Out.ico")
        Me.ImageList1.Images.SetKeyName(3, "Designbolts-Seo-Search-Engine-Optimization.ico")
        Me.ImageList1.Images.SetKeyName(4, ChrW(&H202B) & "Aha-Soft-Large-Business-Card-file - نسخة.ico")
        Me.ImageList1.Images.SetKeyName(5, "images18.jpg")
        Me.ImageList1.Images.SetKeyName(6, "printPreview.ico")
        Me.ImageList1.Images.SetKeyName(7, "print7.jpg")
        Me.ImageList1.Images.SetKeyName(8, "Search03.ico")
        Me.ImageList1.Images.SetKeyName(9, "AddImg.ico")
        Me.ImageList1.Images.SetKeyName(10, "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico")
        '
        'Pnl05
        '
        Me.Pnl05.Location = New System.Drawing.Point(2, 41)
        Me.Pnl05.Name = "Pnl05"
        Me.Pnl05.Size = New System.Drawing.Size(367, 579)
        Me.Pnl05.TabIndex = 1
        '
        'GRB10
        '
        Me.GRB10.Controls.Add(Me.CmbDiscType)
        Me.GRB10.Controls.Add(Me.TxtItmQnt)
        Me.GRB10.Controls.Add(Me.TxtEstUserName)
        Me.GRB10.Controls.Add(Me.TxtEstUserNo)
        Me.GRB10.Controls.Add(Me.MskUDateA)
        Me.GRB10.Controls.Add(Me.MskUTimeA)
        Me.GRB10.Controls.Add(Me.CmbSalesAcc)
        Me.GRB10.Controls.Add(Me.LblSalesAccNo)
        Me.GRB10.Controls.Add(Me.TxtCustNo)
        Me.GRB10.Controls.Add(Me.ComboBox1)
        Me.GRB10.Controls.Add(Me.TxtItmTotDisc)
        Me.GRB10.Controls.Add(Me.Label13)
        Me.GRB10.Controls.Add(Me.TxtDiscTot)
        Me.GRB10.Controls.Add(Me.Label14)
        Me.GRB10.Controls.Add(Me.TxtDiscNet)
        Me.GRB10.Location = New System.Drawing.Point(180, 5)
        Me.GRB10.Name = "GRB10"
        Me.GRB10.Size = New System.Drawing.Size(125, 48)
        Me.GRB10.TabIndex = 235
        Me.GRB10.TabStop = False
        Me.GRB10.Visible = False
        '
        'CmbDiscType
        '
        Me.CmbDiscType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbDiscType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbDiscType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbDiscType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDiscType.FormattingEnabled = True
        Me.CmbDiscType.Location = New System.Drawing.Point(186, 15)
        Me.CmbDiscType.Name = "CmbDiscType"
        Me.CmbDiscType.Size = New System.Drawing.Size(71, 22)
        Me.CmbDiscType.TabIndex = 214
        '
        'TxtItmQnt
        '
        Me.TxtItmQnt.BackColor = System.Drawing.Color.LightBlue
        Me.TxtItmQnt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItmQnt.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtItmQnt.Location = New System.Drawing.Point(62, 222)
        Me.TxtItmQnt.Name = "TxtItmQnt"
        Me.TxtItmQnt.Size = New System.Drawing.Size(118, 24)
        Me.TxtItmQnt.TabIndex = 170
        Me.TxtItmQnt.TabStop = False
        '
        'TxtEstUserName
        '
        Me.TxtEstUserName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserName.Location = New System.Drawing.Point(10, 178)
        Me.TxtEstUserName.Name = "TxtEstUserName"
        Me.TxtEstUserName.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserName.TabIndex = 169
        Me.TxtEstUserName.Visible = False
        '
        'TxtEstUserNo
        '
        Me.TxtEstUserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserNo.Location = New System.Drawing.Point(68, 183)
        Me.TxtEstUserNo.Name = "TxtEstUserNo"
        Me.TxtEstUserNo.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserNo.TabIndex = 168
        Me.TxtEstUserNo.Visible = False
        '
        'MskUDateA
        '
        Me.MskUDateA.Location = New System.Drawing.Point(70, 155)
        Me.MskUDateA.Mask = "00 /00 /0000"
        Me.MskUDateA.Name = "MskUDateA"
        Me.MskUDateA.Size = New System.Drawing.Size(75, 22)
        Me.MskUDateA.TabIndex = 166
        Me.MskUDateA.Visible = False
        '
        'MskUTimeA
        '
        Me.MskUTimeA.Location = New System.Drawing.Point(8, 152)
        Me.MskUTimeA.Mask = "00:00:00"
        Me.MskUTimeA.Name = "MskUTimeA"
        Me.MskUTimeA.Size = New System.Drawing.Size(56, 22)
        Me.MskUTimeA.TabIndex = 167
        Me.MskUTimeA.ValidatingType = GetType(Date)
        Me.MskUTimeA.Visible = False
        '
        'CmbSalesAcc
        '
        Me.CmbSalesAcc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbSalesAcc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSalesAcc.FormattingEnabled = True
        Me.CmbSalesAcc.Location = New System.Drawing.Point(6, 127)
        Me.CmbSalesAcc.Name = "CmbSalesAcc"
        Me.CmbSalesAcc.Size = New System.Drawing.Size(232, 22)
        Me.CmbSalesAcc.TabIndex = 147
        '
        'LblSalesAccNo
        '
        Me.LblSalesAccNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblSalesAccNo.Location = New System.Drawing.Point(212, 131)
        Me.LblSalesAccNo.Name = "LblSalesAccNo"
        Me.LblSalesAccNo.Size = New System.Drawing.Size(78, 22)
        Me.LblSalesAccNo.TabIndex = 148
        Me.LblSalesAccNo.Text = "ح المبيعات"
        '
        'TxtCustNo
        '
        Me.TxtCustNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCustNo.Location = New System.Drawing.Point(8, 99)
        Me.TxtCustNo.Name = "TxtCustNo"
        Me.TxtCustNo.Size = New System.Drawing.Size(189, 22)
        Me.TxtCustNo.TabIndex = 18
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(8, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(92, 22)
        Me.ComboBox1.TabIndex = 146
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
        'Pnl04
        '
        Me.Pnl04.Controls.Add(Me.LblTime)
        Me.Pnl04.Controls.Add(Me.GRB11)
        Me.Pnl04.Controls.Add(Me.GRB10)
        Me.Pnl04.Controls.Add(Me.BtnExit)
        Me.Pnl04.Location = New System.Drawing.Point(2, 621)
        Me.Pnl04.Name = "Pnl04"
        Me.Pnl04.Size = New System.Drawing.Size(367, 36)
        Me.Pnl04.TabIndex = 2
        '
        'GRB11
        '
        Me.GRB11.Controls.Add(Me.Label11)
        Me.GRB11.Controls.Add(Me.Label12)
        Me.GRB11.Controls.Add(Me.Label15)
        Me.GRB11.Controls.Add(Me.LblAmWithoutDisc)
        Me.GRB11.Controls.Add(Me.Label16)
        Me.GRB11.Controls.Add(Me.LblAmontBDisc)
        Me.GRB11.Controls.Add(Me.TxtInvCost)
        Me.GRB11.Controls.Add(Me.Label17)
        Me.GRB11.Location = New System.Drawing.Point(286, 0)
        Me.GRB11.Name = "GRB11"
        Me.GRB11.Size = New System.Drawing.Size(83, 42)
        Me.GRB11.TabIndex = 236
        Me.GRB11.TabStop = False
        Me.GRB11.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightGray
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label11.Location = New System.Drawing.Point(6, 39)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 24)
        Me.Label11.TabIndex = 170
        Me.Label11.Text = "المبلغ بعد الضريبة"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightGray
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label12.Location = New System.Drawing.Point(6, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 24)
        Me.Label12.TabIndex = 168
        Me.Label12.Text = "مبلغ الضريبة"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.LightGray
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label15.Location = New System.Drawing.Point(229, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 24)
        Me.Label15.TabIndex = 166
        Me.Label15.Text = "مبلغ بعد خصم الصنف"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.LightGray
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label16.Location = New System.Drawing.Point(229, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 24)
        Me.Label16.TabIndex = 156
        Me.Label16.Text = "المبلغ قبل الخصم"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'LblTime
        '
        Me.LblTime.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblTime.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTime.Location = New System.Drawing.Point(87, 5)
        Me.LblTime.Name = "LblTime"
        Me.LblTime.Size = New System.Drawing.Size(124, 27)
        Me.LblTime.TabIndex = 239
        Me.LblTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnExit
        '
        Me.BtnExit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnExit.AutoCheck = False
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnExit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(3, 3)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 1, 1, 0)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnExit.Size = New System.Drawing.Size(80, 30)
        Me.BtnExit.TabIndex = 213
        Me.BtnExit.TabStop = True
        Me.BtnExit.Text = "خروج"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'Pnl02
        '
        Me.Pnl02.Controls.Add(Me.BtnRowDel)
        Me.Pnl02.Controls.Add(Me.RdPrice)
        Me.Pnl02.Controls.Add(Me.RdQnt)
        Me.Pnl02.Controls.Add(Me.Label19)
        Me.Pnl02.Controls.Add(Me.TxtDiscVar)
        Me.Pnl02.Controls.Add(Me.DGV1)
        Me.Pnl02.Controls.Add(Me.CmbCustName)
        Me.Pnl02.Controls.Add(Me.LblVatAmnt)
        Me.Pnl02.Controls.Add(Me.Label3)
        Me.Pnl02.Controls.Add(Me.Label10)
        Me.Pnl02.Controls.Add(Me.ChkSendEmail)
        Me.Pnl02.Controls.Add(Me.Label8)
        Me.Pnl02.Controls.Add(Me.DTPFTime)
        Me.Pnl02.Controls.Add(Me.MskFDATE)
        Me.Pnl02.Controls.Add(Me.TxtCust2Mobile)
        Me.Pnl02.Controls.Add(Me.Label7)
        Me.Pnl02.Controls.Add(Me.TxtAmntTot)
        Me.Pnl02.Controls.Add(Me.Label9)
        Me.Pnl02.Controls.Add(Me.Label18)
        Me.Pnl02.Location = New System.Drawing.Point(495, 41)
        Me.Pnl02.Name = "Pnl02"
        Me.Pnl02.Size = New System.Drawing.Size(515, 397)
        Me.Pnl02.TabIndex = 3
        '
        'BtnRowDel
        '
        Me.BtnRowDel.BackColor = System.Drawing.Color.LightSalmon
        Me.BtnRowDel.BackgroundImage = CType(resources.GetObject("BtnRowDel.BackgroundImage"), System.Drawing.Image)
        Me.BtnRowDel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnRowDel.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnRowDel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnRowDel.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnRowDel.Location = New System.Drawing.Point(3, 273)
        Me.BtnRowDel.Name = "BtnRowDel"
        Me.BtnRowDel.Size = New System.Drawing.Size(59, 35)
        Me.BtnRowDel.TabIndex = 244
        Me.BtnRowDel.TabStop = False
        Me.BtnRowDel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRowDel.UseVisualStyleBackColor = False
        '
        'RdPrice
        '
        Me.RdPrice.Location = New System.Drawing.Point(308, 281)
        Me.RdPrice.Name = "RdPrice"
        Me.RdPrice.Size = New System.Drawing.Size(100, 18)
        Me.RdPrice.TabIndex = 243
        Me.RdPrice.TabStop = True
        Me.RdPrice.Text = "سعر"
        Me.RdPrice.UseVisualStyleBackColor = True
        '
        'RdQnt
        '
        Me.RdQnt.Location = New System.Drawing.Point(411, 282)
        Me.RdQnt.Name = "RdQnt"
        Me.RdQnt.Size = New System.Drawing.Size(100, 18)
        Me.RdQnt.TabIndex = 242
        Me.RdQnt.TabStop = True
        Me.RdQnt.Text = "كمية"
        Me.RdQnt.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label19.Location = New System.Drawing.Point(81, 367)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(44, 27)
        Me.Label19.TabIndex = 241
        Me.Label19.Text = "الخصم"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtDiscVar
        '
        Me.TxtDiscVar.BackColor = System.Drawing.Color.White
        Me.TxtDiscVar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscVar.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDiscVar.Location = New System.Drawing.Point(4, 367)
        Me.TxtDiscVar.Name = "TxtDiscVar"
        Me.TxtDiscVar.Size = New System.Drawing.Size(75, 24)
        Me.TxtDiscVar.TabIndex = 147
        Me.TxtDiscVar.TabStop = False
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
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.ColumnHeadersHeight = 25
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(4, 3)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.RowHeadersWidth = 25
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(508, 270)
        Me.DGV1.TabIndex = 240
        '
        'CmbCustName
        '
        Me.CmbCustName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCustName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCustName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCustName.FormattingEnabled = True
        Me.CmbCustName.Location = New System.Drawing.Point(3, 309)
        Me.CmbCustName.Name = "CmbCustName"
        Me.CmbCustName.Size = New System.Drawing.Size(236, 24)
        Me.CmbCustName.TabIndex = 239
        '
        'LblVatAmnt
        '
        Me.LblVatAmnt.BackColor = System.Drawing.Color.DarkGray
        Me.LblVatAmnt.Location = New System.Drawing.Point(130, 367)
        Me.LblVatAmnt.Name = "LblVatAmnt"
        Me.LblVatAmnt.Size = New System.Drawing.Size(109, 24)
        Me.LblVatAmnt.TabIndex = 169
        Me.LblVatAmnt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(240, 368)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 24)
        Me.Label3.TabIndex = 229
        Me.Label3.Text = "الضريبة"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(238, 308)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 27)
        Me.Label10.TabIndex = 238
        Me.Label10.Text = "العميل"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkSendEmail
        '
        Me.ChkSendEmail.Location = New System.Drawing.Point(446, 305)
        Me.ChkSendEmail.Name = "ChkSendEmail"
        Me.ChkSendEmail.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkSendEmail.Size = New System.Drawing.Size(66, 27)
        Me.ChkSendEmail.TabIndex = 237
        Me.ChkSendEmail.Text = "طلبية"
        Me.ChkSendEmail.UseVisualStyleBackColor = True
        Me.ChkSendEmail.Visible = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(238, 336)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 27)
        Me.Label8.TabIndex = 235
        Me.Label8.Text = "التاريخ"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DTPFTime
        '
        Me.DTPFTime.CalendarFont = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPFTime.CustomFormat = "HH:mm"
        Me.DTPFTime.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPFTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFTime.Location = New System.Drawing.Point(4, 337)
        Me.DTPFTime.Name = "DTPFTime"
        Me.DTPFTime.ShowUpDown = True
        Me.DTPFTime.Size = New System.Drawing.Size(75, 27)
        Me.DTPFTime.TabIndex = 234
        '
        'MskFDATE
        '
        Me.MskFDATE.AllowDrop = True
        Me.MskFDATE.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.MskFDATE.Location = New System.Drawing.Point(130, 336)
        Me.MskFDATE.Mask = "00 /00 /0000"
        Me.MskFDATE.Name = "MskFDATE"
        Me.MskFDATE.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskFDATE.Size = New System.Drawing.Size(109, 27)
        Me.MskFDATE.TabIndex = 231
        Me.MskFDATE.ValidatingType = GetType(Date)
        '
        'TxtCust2Mobile
        '
        Me.TxtCust2Mobile.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TxtCust2Mobile.Location = New System.Drawing.Point(297, 336)
        Me.TxtCust2Mobile.MaxLength = 70
        Me.TxtCust2Mobile.Name = "TxtCust2Mobile"
        Me.TxtCust2Mobile.Size = New System.Drawing.Size(151, 27)
        Me.TxtCust2Mobile.TabIndex = 230
        Me.TxtCust2Mobile.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(451, 337)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 27)
        Me.Label7.TabIndex = 229
        Me.Label7.Text = "جوال"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAmntTot
        '
        Me.TxtAmntTot.BackColor = System.Drawing.Color.MistyRose
        Me.TxtAmntTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmntTot.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.TxtAmntTot.Location = New System.Drawing.Point(297, 366)
        Me.TxtAmntTot.Name = "TxtAmntTot"
        Me.TxtAmntTot.Size = New System.Drawing.Size(151, 28)
        Me.TxtAmntTot.TabIndex = 147
        Me.TxtAmntTot.TabStop = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(81, 336)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 27)
        Me.Label9.TabIndex = 236
        Me.Label9.Text = "الوقت"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label18.Location = New System.Drawing.Point(456, 367)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 27)
        Me.Label18.TabIndex = 146
        Me.Label18.Text = "الاجمالي"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pnl03
        '
        Me.Pnl03.BackColor = System.Drawing.Color.LightBlue
        Me.Pnl03.Controls.Add(Me.DGV801)
        Me.Pnl03.Controls.Add(Me.LblBaki)
        Me.Pnl03.Controls.Add(Me.TxtCashPay)
        Me.Pnl03.Controls.Add(Me.LblCashPay)
        Me.Pnl03.Controls.Add(Me.LblTotAmntAfVat)
        Me.Pnl03.Controls.Add(Me.Label1)
        Me.Pnl03.Controls.Add(Me.BtnZero)
        Me.Pnl03.Controls.Add(Me.BtnNine)
        Me.Pnl03.Controls.Add(Me.BtnEight)
        Me.Pnl03.Controls.Add(Me.BtnSeven)
        Me.Pnl03.Controls.Add(Me.BtnDot)
        Me.Pnl03.Controls.Add(Me.BtnSix)
        Me.Pnl03.Controls.Add(Me.BtnFive)
        Me.Pnl03.Controls.Add(Me.BtnFour)
        Me.Pnl03.Controls.Add(Me.BtnC)
        Me.Pnl03.Controls.Add(Me.BtnThree)
        Me.Pnl03.Controls.Add(Me.BtnTwo)
        Me.Pnl03.Controls.Add(Me.BtnOne)
        Me.Pnl03.Controls.Add(Me.TxtNumber)
        Me.Pnl03.Controls.Add(Me.Button1)
        Me.Pnl03.Location = New System.Drawing.Point(495, 438)
        Me.Pnl03.Name = "Pnl03"
        Me.Pnl03.Size = New System.Drawing.Size(515, 217)
        Me.Pnl03.TabIndex = 4
        '
        'DGV801
        '
        Me.DGV801.AllowUserToAddRows = False
        Me.DGV801.AllowUserToDeleteRows = False
        Me.DGV801.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV801.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV801.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV801.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV801.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV801.ColumnHeadersHeight = 20
        Me.DGV801.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV801.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV801.EnableHeadersVisualStyles = False
        Me.DGV801.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV801.Location = New System.Drawing.Point(4, 53)
        Me.DGV801.MultiSelect = False
        Me.DGV801.Name = "DGV801"
        Me.DGV801.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV801.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV801.RowHeadersVisible = False
        Me.DGV801.RowHeadersWidth = 25
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.DGV801.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGV801.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV801.Size = New System.Drawing.Size(214, 140)
        Me.DGV801.TabIndex = 212
        '
        'LblBaki
        '
        Me.LblBaki.BackColor = System.Drawing.Color.Maroon
        Me.LblBaki.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblBaki.Location = New System.Drawing.Point(4, 194)
        Me.LblBaki.Name = "LblBaki"
        Me.LblBaki.Size = New System.Drawing.Size(214, 20)
        Me.LblBaki.TabIndex = 232
        Me.LblBaki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtCashPay
        '
        Me.TxtCashPay.BackColor = System.Drawing.Color.LightBlue
        Me.TxtCashPay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCashPay.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCashPay.Location = New System.Drawing.Point(4, 28)
        Me.TxtCashPay.Name = "TxtCashPay"
        Me.TxtCashPay.Size = New System.Drawing.Size(115, 24)
        Me.TxtCashPay.TabIndex = 172
        Me.TxtCashPay.TabStop = False
        '
        'LblCashPay
        '
        Me.LblCashPay.BackColor = System.Drawing.Color.LightBlue
        Me.LblCashPay.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblCashPay.Location = New System.Drawing.Point(132, 28)
        Me.LblCashPay.Name = "LblCashPay"
        Me.LblCashPay.Size = New System.Drawing.Size(85, 24)
        Me.LblCashPay.TabIndex = 171
        Me.LblCashPay.Text = "المدفوع نقدا"
        Me.LblCashPay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTotAmntAfVat
        '
        Me.LblTotAmntAfVat.BackColor = System.Drawing.Color.LightBlue
        Me.LblTotAmntAfVat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotAmntAfVat.Location = New System.Drawing.Point(4, 3)
        Me.LblTotAmntAfVat.Name = "LblTotAmntAfVat"
        Me.LblTotAmntAfVat.Size = New System.Drawing.Size(115, 24)
        Me.LblTotAmntAfVat.TabIndex = 167
        Me.LblTotAmntAfVat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightBlue
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(161, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 24)
        Me.Label1.TabIndex = 225
        Me.Label1.Text = "الاجمالي"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnZero
        '
        Me.BtnZero.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnZero.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold)
        Me.BtnZero.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnZero.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnZero.Location = New System.Drawing.Point(436, 159)
        Me.BtnZero.Name = "BtnZero"
        Me.BtnZero.Size = New System.Drawing.Size(70, 54)
        Me.BtnZero.TabIndex = 224
        Me.BtnZero.TabStop = False
        Me.BtnZero.Text = "0"
        Me.BtnZero.UseVisualStyleBackColor = False
        '
        'BtnNine
        '
        Me.BtnNine.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnNine.Font = New System.Drawing.Font("Arial", 25.25!, System.Drawing.FontStyle.Bold)
        Me.BtnNine.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNine.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnNine.Location = New System.Drawing.Point(364, 159)
        Me.BtnNine.Name = "BtnNine"
        Me.BtnNine.Size = New System.Drawing.Size(70, 54)
        Me.BtnNine.TabIndex = 223
        Me.BtnNine.TabStop = False
        Me.BtnNine.Text = "9"
        Me.BtnNine.UseVisualStyleBackColor = False
        '
        'BtnEight
        '
        Me.BtnEight.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnEight.Font = New System.Drawing.Font("Arial", 25.25!, System.Drawing.FontStyle.Bold)
        Me.BtnEight.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEight.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnEight.Location = New System.Drawing.Point(294, 159)
        Me.BtnEight.Name = "BtnEight"
        Me.BtnEight.Size = New System.Drawing.Size(70, 54)
        Me.BtnEight.TabIndex = 222
        Me.BtnEight.TabStop = False
        Me.BtnEight.Text = "8"
        Me.BtnEight.UseVisualStyleBackColor = False
        '
        'BtnSeven
        '
        Me.BtnSeven.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnSeven.Font = New System.Drawing.Font("Arial", 25.25!, System.Drawing.FontStyle.Bold)
        Me.BtnSeven.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeven.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnSeven.Location = New System.Drawing.Point(224, 159)
        Me.BtnSeven.Name = "BtnSeven"
        Me.BtnSeven.Size = New System.Drawing.Size(70, 54)
        Me.BtnSeven.TabIndex = 221
        Me.BtnSeven.TabStop = False
        Me.BtnSeven.Text = "7"
        Me.BtnSeven.UseVisualStyleBackColor = False
        '
        'BtnDot
        '
        Me.BtnDot.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnDot.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDot.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDot.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnDot.Location = New System.Drawing.Point(436, 104)
        Me.BtnDot.Name = "BtnDot"
        Me.BtnDot.Size = New System.Drawing.Size(70, 54)
        Me.BtnDot.TabIndex = 220
        Me.BtnDot.TabStop = False
        Me.BtnDot.Text = "."
        Me.BtnDot.UseVisualStyleBackColor = False
        '
        'BtnSix
        '
        Me.BtnSix.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnSix.Font = New System.Drawing.Font("Arial", 25.25!, System.Drawing.FontStyle.Bold)
        Me.BtnSix.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSix.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnSix.Location = New System.Drawing.Point(364, 104)
        Me.BtnSix.Name = "BtnSix"
        Me.BtnSix.Size = New System.Drawing.Size(70, 54)
        Me.BtnSix.TabIndex = 219
        Me.BtnSix.TabStop = False
        Me.BtnSix.Text = "6"
        Me.BtnSix.UseVisualStyleBackColor = False
        '
        'BtnFive
        '
        Me.BtnFive.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnFive.Font = New System.Drawing.Font("Arial", 25.25!, System.Drawing.FontStyle.Bold)
        Me.BtnFive.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnFive.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnFive.Location = New System.Drawing.Point(294, 104)
        Me.BtnFive.Name = "BtnFive"
        Me.BtnFive.Size = New System.Drawing.Size(70, 54)
        Me.BtnFive.TabIndex = 218
        Me.BtnFive.TabStop = False
        Me.BtnFive.Text = "5"
        Me.BtnFive.UseVisualStyleBackColor = False
        '
        'BtnFour
        '
        Me.BtnFour.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnFour.Font = New System.Drawing.Font("Arial", 25.25!, System.Drawing.FontStyle.Bold)
        Me.BtnFour.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnFour.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnFour.Location = New System.Drawing.Point(224, 104)
        Me.BtnFour.Name = "BtnFour"
        Me.BtnFour.Size = New System.Drawing.Size(70, 54)
        Me.BtnFour.TabIndex = 217
        Me.BtnFour.TabStop = False
        Me.BtnFour.Text = "4"
        Me.BtnFour.UseVisualStyleBackColor = False
        '
        'BtnC
        '
        Me.BtnC.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnC.Font = New System.Drawing.Font("Arial", 21.0!, System.Drawing.FontStyle.Bold)
        Me.BtnC.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnC.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnC.Location = New System.Drawing.Point(436, 50)
        Me.BtnC.Name = "BtnC"
        Me.BtnC.Size = New System.Drawing.Size(70, 54)
        Me.BtnC.TabIndex = 216
        Me.BtnC.TabStop = False
        Me.BtnC.Text = "C"
        Me.BtnC.UseVisualStyleBackColor = False
        '
        'BtnThree
        '
        Me.BtnThree.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnThree.Font = New System.Drawing.Font("Arial", 25.25!, System.Drawing.FontStyle.Bold)
        Me.BtnThree.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnThree.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnThree.Location = New System.Drawing.Point(364, 50)
        Me.BtnThree.Name = "BtnThree"
        Me.BtnThree.Size = New System.Drawing.Size(70, 54)
        Me.BtnThree.TabIndex = 215
        Me.BtnThree.TabStop = False
        Me.BtnThree.Text = "3"
        Me.BtnThree.UseVisualStyleBackColor = False
        '
        'BtnTwo
        '
        Me.BtnTwo.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnTwo.Font = New System.Drawing.Font("Arial", 25.25!, System.Drawing.FontStyle.Bold)
        Me.BtnTwo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnTwo.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnTwo.Location = New System.Drawing.Point(294, 50)
        Me.BtnTwo.Name = "BtnTwo"
        Me.BtnTwo.Size = New System.Drawing.Size(70, 54)
        Me.BtnTwo.TabIndex = 214
        Me.BtnTwo.TabStop = False
        Me.BtnTwo.Text = "2"
        Me.BtnTwo.UseVisualStyleBackColor = False
        '
        'BtnOne
        '
        Me.BtnOne.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnOne.Font = New System.Drawing.Font("Arial", 25.25!, System.Drawing.FontStyle.Bold)
        Me.BtnOne.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOne.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.BtnOne.Location = New System.Drawing.Point(224, 50)
        Me.BtnOne.Name = "BtnOne"
        Me.BtnOne.Size = New System.Drawing.Size(70, 54)
        Me.BtnOne.TabIndex = 213
        Me.BtnOne.TabStop = False
        Me.BtnOne.Text = "1"
        Me.BtnOne.UseVisualStyleBackColor = False
        '
        'TxtNumber
        '
        Me.TxtNumber.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.TxtNumber.Location = New System.Drawing.Point(224, 5)
        Me.TxtNumber.MaxLength = 70
        Me.TxtNumber.Name = "TxtNumber"
        Me.TxtNumber.Size = New System.Drawing.Size(210, 40)
        Me.TxtNumber.TabIndex = 212
        Me.TxtNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.ImageKey = "Oxygen-Icons.org-Oxygen-Actions-go-previous.ico"
        Me.Button1.Location = New System.Drawing.Point(436, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 48)
        Me.Button1.TabIndex = 211
        Me.Button1.TabStop = False
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Pnl06
        '
        Me.Pnl06.BackColor = System.Drawing.Color.FloralWhite
        Me.Pnl06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pnl06.Controls.Add(Me.TextBox1)
        Me.Pnl06.Location = New System.Drawing.Point(370, 41)
        Me.Pnl06.Name = "Pnl06"
        Me.Pnl06.Size = New System.Drawing.Size(124, 614)
        Me.Pnl06.TabIndex = 5
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TextBox1.Location = New System.Drawing.Point(2, 3)
        Me.TextBox1.MaxLength = 70
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(118, 24)
        Me.TextBox1.TabIndex = 128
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
        Me.PopUpMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PopUpMenu.Size = New System.Drawing.Size(184, 92)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'HideUnhideMenu
        '
        Me.HideUnhideMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sermenu, Me.Itmno, Me.Desc1Menu, Me.Desc2Menu, Me.Desc3Menu, Me.UnitMenu, Me.QtyMenu, Me.PriceMenu, Me.DiscMenu, Me.AmountMenu, Me.CostCenter, Me.CurrName, Me.ChargeMenu, Me.CurncyDbMenu, Me.Notesmenu, Me.RefMenu, Me.lengthMenu, Me.widthMenu, Me.heightMenu, Me.weightMenu, Me.ExtAmntMenu, Me.GText01Menu, Me.GText02Menu, Me.GText03Menu, Me.GText04Menu, Me.OrderNoTSM, Me.AlSHadTSM, Me.ExpDateMenu, Me.GText05Menu, Me.AmtBfDiscMenu, Me.AmtDiscMenu, Me.VatPerMenu, Me.VatAmtMenu, Me.AmtAfVat, Me.VatAccno, Me.VatAccName, Me.VatClassNo, Me.VatClassName, Me.ItmCost})
        Me.HideUnhideMenu.Name = "HideUnhideMenu"
        Me.HideUnhideMenu.Size = New System.Drawing.Size(183, 22)
        Me.HideUnhideMenu.Text = "اخفاء واظهار الاعمدة"
        '
        'Sermenu
        '
        Me.Sermenu.Name = "Sermenu"
        Me.Sermenu.Size = New System.Drawing.Size(161, 22)
        Me.Sermenu.Text = "Sermenu"
        '
        'Itmno
        '
        Me.Itmno.Name = "Itmno"
        Me.Itmno.Size = New System.Drawing.Size(161, 22)
        Me.Itmno.Text = "Itmno"
        '
        'Desc1Menu
        '
        Me.Desc1Menu.Name = "Desc1Menu"
        Me.Desc1Menu.Size = New System.Drawing.Size(161, 22)
        Me.Desc1Menu.Text = "Desc1Menu"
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
        'RefMenu
        '
        Me.RefMenu.Name = "RefMenu"
        Me.RefMenu.Size = New System.Drawing.Size(161, 22)
        Me.RefMenu.Text = "RefMenu"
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
        'SaveDsMenu
        '
        Me.SaveDsMenu.Name = "SaveDsMenu"
        Me.SaveDsMenu.Size = New System.Drawing.Size(183, 22)
        Me.SaveDsMenu.Text = "حفـظ تصميـم الجـدول"
        '
        'GetOriginalDesMenu
        '
        Me.GetOriginalDesMenu.Name = "GetOriginalDesMenu"
        Me.GetOriginalDesMenu.Size = New System.Drawing.Size(183, 22)
        Me.GetOriginalDesMenu.Text = "تصميم النافذة الافتراضي"
        '
        'ReDesWindowTSM
        '
        Me.ReDesWindowTSM.Name = "ReDesWindowTSM"
        Me.ReDesWindowTSM.Size = New System.Drawing.Size(183, 22)
        Me.ReDesWindowTSM.Text = "اعادة تصميم النافذة"
        '
        'Form10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1011, 658)
        Me.Controls.Add(Me.Pnl04)
        Me.Controls.Add(Me.Pnl06)
        Me.Controls.Add(Me.Pnl03)
        Me.Controls.Add(Me.Pnl02)
        Me.Controls.Add(Me.Pnl05)
        Me.Controls.Add(Me.Pnl01)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Form10"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Pnl01.ResumeLayout(False)
        Me.Pnl01.PerformLayout()
        Me.GRB10.ResumeLayout(False)
        Me.GRB10.PerformLayout()
        Me.Pnl04.ResumeLayout(False)
        Me.GRB11.ResumeLayout(False)
        Me.GRB11.PerformLayout()
        Me.Pnl02.ResumeLayout(False)
        Me.Pnl02.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl03.ResumeLayout(False)
        Me.Pnl03.PerformLayout()
        CType(Me.DGV801, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl06.ResumeLayout(False)
        Me.Pnl06.PerformLayout()
        Me.PopUpMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
