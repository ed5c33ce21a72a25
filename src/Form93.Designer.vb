Partial Class Form93
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form93))
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnReview = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.Btnprint = New System.Windows.Forms.RadioButton()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.GRB4 = New System.Windows.Forms.GroupBox()
        Me.LblItmParName = New System.Windows.Forms.Label()
        Me.LblItmParNo = New System.Windows.Forms.Label()
        Me.TxtVendor = New System.Windows.Forms.TextBox()
        Me.LblVendor = New System.Windows.Forms.Label()
        Me.TxtMax = New System.Windows.Forms.TextBox()
        Me.LblMax = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.LblType = New System.Windows.Forms.Label()
        Me.TxtLimit = New System.Windows.Forms.TextBox()
        Me.LblLimit = New System.Windows.Forms.Label()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.CombNoCopy01 = New System.Windows.Forms.ComboBox()
        Me.BtnImpData = New System.Windows.Forms.Button()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.BDN = New System.Windows.Forms.Button()
        Me.BUP = New System.Windows.Forms.Button()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.CombNo = New System.Windows.Forms.ComboBox()
        Me.TxtLevel = New System.Windows.Forms.TextBox()
        Me.LblCode = New System.Windows.Forms.Label()
        Me.TxtDesc3 = New System.Windows.Forms.TextBox()
        Me.TxtDesc2 = New System.Windows.Forms.TextBox()
        Me.TxtDesc1 = New System.Windows.Forms.TextBox()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.LblDesc3 = New System.Windows.Forms.Label()
        Me.LblDesc2 = New System.Windows.Forms.Label()
        Me.LblDesc1 = New System.Windows.Forms.Label()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.LblCurr = New System.Windows.Forms.Label()
        Me.CmbCostWay = New System.Windows.Forms.ComboBox()
        Me.LblAmDisc = New System.Windows.Forms.Label()
        Me.BtnAlter = New System.Windows.Forms.Button()
        Me.TxtAmDisc = New System.Windows.Forms.TextBox()
        Me.LblOpenBalance = New System.Windows.Forms.Label()
        Me.TxtPDisc = New System.Windows.Forms.TextBox()
        Me.TxtAlter = New System.Windows.Forms.TextBox()
        Me.TxtOpenBalance = New System.Windows.Forms.TextBox()
        Me.LblPDisc = New System.Windows.Forms.Label()
        Me.LblAlter = New System.Windows.Forms.Label()
        Me.LblCostWay = New System.Windows.Forms.Label()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.LblCat01ID = New System.Windows.Forms.Label()
        Me.LblCat01Name = New System.Windows.Forms.Label()
        Me.CmbCategory4 = New System.Windows.Forms.ComboBox()
        Me.CmbCategory3 = New System.Windows.Forms.ComboBox()
        Me.CmbCategory2 = New System.Windows.Forms.ComboBox()
        Me.CmbCategory1 = New System.Windows.Forms.ComboBox()
        Me.LblCategory1 = New System.Windows.Forms.Label()
        Me.LblCategory4 = New System.Windows.Forms.Label()
        Me.LblCategory3 = New System.Windows.Forms.Label()
        Me.LblCategory2 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP1 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CmbBrcList = New System.Windows.Forms.ComboBox()
        Me.BtnPrvw05 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnPrnt05 = New System.Windows.Forms.Button()
        Me.BtnPrvw04 = New System.Windows.Forms.Button()
        Me.BtnPrnt04 = New System.Windows.Forms.Button()
        Me.BtnPrvw03 = New System.Windows.Forms.Button()
        Me.BtnPrnt03 = New System.Windows.Forms.Button()
        Me.BtnPrvw02 = New System.Windows.Forms.Button()
        Me.BtnPrnt02 = New System.Windows.Forms.Button()
        Me.BtnPrvw01 = New System.Windows.Forms.Button()
        Me.BtnPrnt01 = New System.Windows.Forms.Button()
        Me.ChkU5 = New System.Windows.Forms.CheckBox()
        Me.ChkU4 = New System.Windows.Forms.CheckBox()
        Me.ChkU3 = New System.Windows.Forms.CheckBox()
        Me.ChkU2 = New System.Windows.Forms.CheckBox()
        Me.TxtU5Code = New System.Windows.Forms.TextBox()
        Me.TxtU5LPrice = New System.Windows.Forms.TextBox()
        Me.TxtU5Price = New System.Windows.Forms.TextBox()
        Me.TxtU5Pack = New System.Windows.Forms.TextBox()
        Me.CmbU5Name = New System.Windows.Forms.ComboBox()
        Me.TxtU4Code = New System.Windows.Forms.TextBox()
        Me.TxtU4LPrice = New System.Windows.Forms.TextBox()
        Me.TxtU4Price = New System.Windows.Forms.TextBox()
        Me.TxtU4Pack = New System.Windows.Forms.TextBox()
        Me.CmbU4Name = New System.Windows.Forms.ComboBox()
        Me.TxtU3Code = New System.Windows.Forms.TextBox()
        Me.TxtU3LPrice = New System.Windows.Forms.TextBox()
        Me.TxtU3Price = New System.Windows.Forms.TextBox()
        Me.TxtU3Pack = New System.Windows.Forms.TextBox()
        Me.CmbU3Name = New System.Windows.Forms.ComboBox()
        Me.TxtU2Code = New System.Windows.Forms.TextBox()
        Me.TxtU2LPrice = New System.Windows.Forms.TextBox()
        Me.TxtU2Price = New System.Windows.Forms.TextBox()
        Me.TxtU2Pack = New System.Windows.Forms.TextBox()
        Me.CmbU2Name = New System.Windows.Forms.ComboBox()
        Me.TxtU1LPrice = New System.Windows.Forms.TextBox()
        Me.TxtU1Price = New System.Windows.Forms.TextBox()
        Me.CmbU1Name = New System.Windows.Forms.ComboBox()
        Me.LblUCodeTitle = New System.Windows.Forms.Label()
        Me.LblULPriceTitle = New System.Windows.Forms.Label()
        Me.LblUPriceTitle = New System.Windows.Forms.Label()
        Me.LblUPackTitle = New System.Windows.Forms.Label()
        Me.LblUNameTitle = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Rect1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TP2 = New System.Windows.Forms.TabPage()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TP3 = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtCat5LPrice = New System.Windows.Forms.TextBox()
        Me.TxtCat5Price = New System.Windows.Forms.TextBox()
        Me.TxtCat4LPrice = New System.Windows.Forms.TextBox()
        Me.TxtCat4Price = New System.Windows.Forms.TextBox()
        Me.TxtCat3LPrice = New System.Windows.Forms.TextBox()
        Me.TxtCat3Price = New System.Windows.Forms.TextBox()
        Me.TxtCat2LPrice = New System.Windows.Forms.TextBox()
        Me.TxtCat2Price = New System.Windows.Forms.TextBox()
        Me.LblCustLPrice = New System.Windows.Forms.Label()
        Me.LblCustPrice = New System.Windows.Forms.Label()
        Me.LblCustKind = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Rect2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TP4 = New System.Windows.Forms.TabPage()
        Me.Btndelphoto = New System.Windows.Forms.Button()
        Me.Chk4 = New System.Windows.Forms.CheckBox()
        Me.Chk3 = New System.Windows.Forms.CheckBox()
        Me.Chk2 = New System.Windows.Forms.CheckBox()
        Me.Chk1 = New System.Windows.Forms.CheckBox()
        Me.BtnPhoto = New System.Windows.Forms.Button()
        Me.PIC1 = New System.Windows.Forms.PictureBox()
        Me.TP5 = New System.Windows.Forms.TabPage()
        Me.LblVatPNo = New System.Windows.Forms.Label()
        Me.LblVatRNo = New System.Windows.Forms.Label()
        Me.LblPVatEnName = New System.Windows.Forms.Label()
        Me.LblPVatArName = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtPVatAccName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtPVatAccNo = New System.Windows.Forms.TextBox()
        Me.CmbPVatName = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtPVatPer = New System.Windows.Forms.TextBox()
        Me.ChkPVat = New System.Windows.Forms.CheckBox()
        Me.LblRVatEnName = New System.Windows.Forms.Label()
        Me.LblRVatArName = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtRVatAccName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtRVatAccNo = New System.Windows.Forms.TextBox()
        Me.CmbRVatName = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtRVatPer = New System.Windows.Forms.TextBox()
        Me.ChkRVat = New System.Windows.Forms.CheckBox()
        Me.GRB5 = New System.Windows.Forms.GroupBox()
        Me.CmbSU1Name = New System.Windows.Forms.TextBox()
        Me.TxtSU1LPrice = New System.Windows.Forms.TextBox()
        Me.TxtSU1Price = New System.Windows.Forms.TextBox()
        Me.TxtSU1Pack = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReDesWindow93TSM = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.OpenD1 = New System.Windows.Forms.OpenFileDialog()
        Me.PD2 = New System.Windows.Forms.PrintDialog()
        Me.ImageList4 = New System.Windows.Forms.ImageList(Me.components)
        Me.FLP1.SuspendLayout()
        Me.GRB4.SuspendLayout()
        Me.GRB1.SuspendLayout()
        Me.GRB3.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TP1.SuspendLayout()
        Me.TP2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP3.SuspendLayout()
        Me.TP4.SuspendLayout()
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP5.SuspendLayout()
        Me.GRB5.SuspendLayout()
        Me.PopUpMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'FLP1
        '
        Me.FLP1.BackColor = System.Drawing.Color.LightGray
        Me.FLP1.Controls.Add(Me.BtnNew)
        Me.FLP1.Controls.Add(Me.BtnEdit)
        Me.FLP1.Controls.Add(Me.BtnDelete)
        Me.FLP1.Controls.Add(Me.BtnReview)
        Me.FLP1.Controls.Add(Me.BtnSave)
        Me.FLP1.Controls.Add(Me.Btnprint)
        Me.FLP1.Controls.Add(Me.BtnExit)
        Me.FLP1.Location = New System.Drawing.Point(1, 0)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLP1.Size = New System.Drawing.Size(980, 49)
        Me.FLP1.TabIndex = 235
        '
        'BtnNew
        '
        Me.BtnNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnNew.BackColor = System.Drawing.Color.LightBlue
        Me.BtnNew.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNew.Location = New System.Drawing.Point(839, 3)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(138, 40)
        Me.BtnNew.TabIndex = 328
        Me.BtnNew.TabStop = True
        Me.BtnNew.Text = "جديد"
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
        Me.BtnEdit.Location = New System.Drawing.Point(701, 3)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(138, 40)
        Me.BtnEdit.TabIndex = 329
        Me.BtnEdit.TabStop = True
        Me.BtnEdit.Text = "تعديل"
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
        Me.BtnDelete.Location = New System.Drawing.Point(563, 3)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(138, 40)
        Me.BtnDelete.TabIndex = 330
        Me.BtnDelete.TabStop = True
        Me.BtnDelete.Text = "حذف"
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
        Me.BtnReview.Location = New System.Drawing.Point(425, 3)
        Me.BtnReview.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnReview.Name = "BtnReview"
        Me.BtnReview.Size = New System.Drawing.Size(138, 40)
        Me.BtnReview.TabIndex = 331
        Me.BtnReview.TabStop = True
        Me.BtnReview.Text = "عرض"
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
        Me.BtnSave.Location = New System.Drawing.Point(287, 3)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(138, 40)
        Me.BtnSave.TabIndex = 332
        Me.BtnSave.TabStop = True
        Me.BtnSave.Text = "حفظ"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'Btnprint
        '
        Me.Btnprint.Appearance = System.Windows.Forms.Appearance.Button
        Me.Btnprint.BackColor = System.Drawing.Color.LightBlue
        Me.Btnprint.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnprint.Image = CType(resources.GetObject("Btnprint.Image"), System.Drawing.Image)
        Me.Btnprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnprint.Location = New System.Drawing.Point(149, 3)
        Me.Btnprint.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Btnprint.Name = "Btnprint"
        Me.Btnprint.Size = New System.Drawing.Size(138, 40)
        Me.Btnprint.TabIndex = 333
        Me.Btnprint.TabStop = True
        Me.Btnprint.Text = "طباعة"
        Me.Btnprint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btnprint.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnExit.AutoCheck = False
        Me.BtnExit.BackColor = System.Drawing.Color.LightBlue
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(4, 3)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(145, 40)
        Me.BtnExit.TabIndex = 334
        Me.BtnExit.TabStop = True
        Me.BtnExit.Text = "خروج"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'GRB4
        '
        Me.GRB4.Controls.Add(Me.LblItmParName)
        Me.GRB4.Controls.Add(Me.LblItmParNo)
        Me.GRB4.Controls.Add(Me.TxtVendor)
        Me.GRB4.Controls.Add(Me.LblVendor)
        Me.GRB4.Controls.Add(Me.TxtMax)
        Me.GRB4.Controls.Add(Me.LblMax)
        Me.GRB4.Controls.Add(Me.CmbType)
        Me.GRB4.Controls.Add(Me.LblType)
        Me.GRB4.Controls.Add(Me.TxtLimit)
        Me.GRB4.Controls.Add(Me.LblLimit)
        Me.GRB4.Location = New System.Drawing.Point(3, 56)
        Me.GRB4.Name = "GRB4"
        Me.GRB4.Size = New System.Drawing.Size(483, 142)
        Me.GRB4.TabIndex = 203
        Me.GRB4.TabStop = False
        '
        'LblItmParName
        '
        Me.LblItmParName.BackColor = System.Drawing.Color.LightSeaGreen
        Me.LblItmParName.Location = New System.Drawing.Point(215, 93)
        Me.LblItmParName.Name = "LblItmParName"
        Me.LblItmParName.Size = New System.Drawing.Size(202, 24)
        Me.LblItmParName.TabIndex = 204
        '
        'LblItmParNo
        '
        Me.LblItmParNo.BackColor = System.Drawing.Color.LightSeaGreen
        Me.LblItmParNo.Location = New System.Drawing.Point(7, 92)
        Me.LblItmParNo.Name = "LblItmParNo"
        Me.LblItmParNo.Size = New System.Drawing.Size(202, 24)
        Me.LblItmParNo.TabIndex = 203
        '
        'TxtVendor
        '
        Me.TxtVendor.BackColor = System.Drawing.Color.White
        Me.TxtVendor.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtVendor.Location = New System.Drawing.Point(8, 42)
        Me.TxtVendor.Name = "TxtVendor"
        Me.TxtVendor.Size = New System.Drawing.Size(339, 22)
        Me.TxtVendor.TabIndex = 9
        '
        'LblVendor
        '
        Me.LblVendor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblVendor.Location = New System.Drawing.Point(352, 41)
        Me.LblVendor.Name = "LblVendor"
        Me.LblVendor.Size = New System.Drawing.Size(124, 24)
        Me.LblVendor.TabIndex = 202
        '
        'TxtMax
        '
        Me.TxtMax.BackColor = System.Drawing.Color.White
        Me.TxtMax.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtMax.Location = New System.Drawing.Point(8, 67)
        Me.TxtMax.Name = "TxtMax"
        Me.TxtMax.Size = New System.Drawing.Size(94, 22)
        Me.TxtMax.TabIndex = 11
        '
        'LblMax
        '
        Me.LblMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblMax.Location = New System.Drawing.Point(108, 66)
        Me.LblMax.Name = "LblMax"
        Me.LblMax.Size = New System.Drawing.Size(124, 24)
        Me.LblMax.TabIndex = 199
        '
        'CmbType
        '
        Me.CmbType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbType.BackColor = System.Drawing.Color.White
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.Location = New System.Drawing.Point(8, 15)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbType.Size = New System.Drawing.Size(339, 24)
        Me.CmbType.TabIndex = 8
        '
        'LblType
        '
        Me.LblType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblType.Location = New System.Drawing.Point(352, 16)
        Me.LblType.Name = "LblType"
        Me.LblType.Size = New System.Drawing.Size(124, 24)
        Me.LblType.TabIndex = 197
        '
        'TxtLimit
        '
        Me.TxtLimit.BackColor = System.Drawing.Color.White
        Me.TxtLimit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtLimit.Location = New System.Drawing.Point(254, 68)
        Me.TxtLimit.Name = "TxtLimit"
        Me.TxtLimit.Size = New System.Drawing.Size(92, 22)
        Me.TxtLimit.TabIndex = 10
        '
        'LblLimit
        '
        Me.LblLimit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblLimit.Location = New System.Drawing.Point(352, 67)
        Me.LblLimit.Name = "LblLimit"
        Me.LblLimit.Size = New System.Drawing.Size(124, 24)
        Me.LblLimit.TabIndex = 45
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.CombNoCopy01)
        Me.GRB1.Controls.Add(Me.BtnImpData)
        Me.GRB1.Controls.Add(Me.BDN)
        Me.GRB1.Controls.Add(Me.BUP)
        Me.GRB1.Controls.Add(Me.BtnSearch)
        Me.GRB1.Controls.Add(Me.CombNo)
        Me.GRB1.Controls.Add(Me.TxtLevel)
        Me.GRB1.Controls.Add(Me.LblCode)
        Me.GRB1.Controls.Add(Me.TxtDesc3)
        Me.GRB1.Controls.Add(Me.TxtDesc2)
        Me.GRB1.Controls.Add(Me.TxtDesc1)
        Me.GRB1.Controls.Add(Me.TxtCode)
        Me.GRB1.Controls.Add(Me.LblDesc3)
        Me.GRB1.Controls.Add(Me.LblDesc2)
        Me.GRB1.Controls.Add(Me.LblDesc1)
        Me.GRB1.Location = New System.Drawing.Point(492, 56)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(486, 172)
        Me.GRB1.TabIndex = 202
        Me.GRB1.TabStop = False
        '
        'CombNoCopy01
        '
        Me.CombNoCopy01.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.CombNoCopy01.FormattingEnabled = True
        Me.CombNoCopy01.Location = New System.Drawing.Point(235, 52)
        Me.CombNoCopy01.Name = "CombNoCopy01"
        Me.CombNoCopy01.Size = New System.Drawing.Size(85, 21)
        Me.CombNoCopy01.TabIndex = 206
        '
        'BtnImpData
        '
        Me.BtnImpData.ImageIndex = 2
        Me.BtnImpData.ImageList = Me.ImageList3
        Me.BtnImpData.Location = New System.Drawing.Point(8, 15)
        Me.BtnImpData.Name = "BtnImpData"
        Me.BtnImpData.Size = New System.Drawing.Size(48, 34)
        Me.BtnImpData.TabIndex = 198
        Me.BtnImpData.TabStop = False
        Me.BtnImpData.UseVisualStyleBackColor = True
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "up1.jpg")
        Me.ImageList3.Images.SetKeyName(1, "down.ico")
        Me.ImageList3.Images.SetKeyName(2, "ImpExp.ico")
        Me.ImageList3.Images.SetKeyName(3, "Search.ico")
        Me.ImageList3.Images.SetKeyName(4, "old_edit_find_replace.ico")
        Me.ImageList3.Images.SetKeyName(5, "SEARCH.ico")
        '
        'BDN
        '
        Me.BDN.ImageIndex = 1
        Me.BDN.ImageList = Me.ImageList3
        Me.BDN.Location = New System.Drawing.Point(81, 15)
        Me.BDN.Name = "BDN"
        Me.BDN.Size = New System.Drawing.Size(29, 34)
        Me.BDN.TabIndex = 196
        Me.BDN.UseVisualStyleBackColor = True
        '
        'BUP
        '
        Me.BUP.ImageIndex = 0
        Me.BUP.ImageList = Me.ImageList3
        Me.BUP.Location = New System.Drawing.Point(109, 15)
        Me.BUP.Name = "BUP"
        Me.BUP.Size = New System.Drawing.Size(29, 34)
        Me.BUP.TabIndex = 195
        Me.BUP.UseVisualStyleBackColor = True
        '
        'BtnSearch
        '
        Me.BtnSearch.ImageIndex = 4
        Me.BtnSearch.ImageList = Me.ImageList3
        Me.BtnSearch.Location = New System.Drawing.Point(31, 13)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnSearch.TabIndex = 197
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'CombNo
        '
        Me.CombNo.FormattingEnabled = True
        Me.CombNo.Location = New System.Drawing.Point(187, 35)
        Me.CombNo.Name = "CombNo"
        Me.CombNo.Size = New System.Drawing.Size(160, 21)
        Me.CombNo.TabIndex = 59
        '
        'TxtLevel
        '
        Me.TxtLevel.BackColor = System.Drawing.Color.White
        Me.TxtLevel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtLevel.Location = New System.Drawing.Point(145, 25)
        Me.TxtLevel.Name = "TxtLevel"
        Me.TxtLevel.Size = New System.Drawing.Size(36, 22)
        Me.TxtLevel.TabIndex = 57
        '
        'LblCode
        '
        Me.LblCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCode.Location = New System.Drawing.Point(352, 26)
        Me.LblCode.Name = "LblCode"
        Me.LblCode.Size = New System.Drawing.Size(124, 24)
        Me.LblCode.TabIndex = 50
        '
        'TxtDesc3
        '
        Me.TxtDesc3.BackColor = System.Drawing.Color.White
        Me.TxtDesc3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtDesc3.Location = New System.Drawing.Point(8, 129)
        Me.TxtDesc3.Name = "TxtDesc3"
        Me.TxtDesc3.Size = New System.Drawing.Size(339, 22)
        Me.TxtDesc3.TabIndex = 7
        '
        'TxtDesc2
        '
        Me.TxtDesc2.BackColor = System.Drawing.Color.White
        Me.TxtDesc2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtDesc2.Location = New System.Drawing.Point(8, 102)
        Me.TxtDesc2.Name = "TxtDesc2"
        Me.TxtDesc2.Size = New System.Drawing.Size(339, 22)
        Me.TxtDesc2.TabIndex = 6
        '
        'TxtDesc1
        '
        Me.TxtDesc1.BackColor = System.Drawing.Color.White
        Me.TxtDesc1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtDesc1.Location = New System.Drawing.Point(8, 77)
        Me.TxtDesc1.Name = "TxtDesc1"
        Me.TxtDesc1.Size = New System.Drawing.Size(339, 22)
        Me.TxtDesc1.TabIndex = 5
        '
        'TxtCode
        '
        Me.TxtCode.BackColor = System.Drawing.Color.White
        Me.TxtCode.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtCode.Location = New System.Drawing.Point(187, 26)
        Me.TxtCode.MaxLength = 15
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(160, 22)
        Me.TxtCode.TabIndex = 4
        '
        'LblDesc3
        '
        Me.LblDesc3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDesc3.Location = New System.Drawing.Point(352, 129)
        Me.LblDesc3.Name = "LblDesc3"
        Me.LblDesc3.Size = New System.Drawing.Size(124, 24)
        Me.LblDesc3.TabIndex = 45
        '
        'LblDesc2
        '
        Me.LblDesc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDesc2.Location = New System.Drawing.Point(352, 102)
        Me.LblDesc2.Name = "LblDesc2"
        Me.LblDesc2.Size = New System.Drawing.Size(124, 24)
        Me.LblDesc2.TabIndex = 44
        '
        'LblDesc1
        '
        Me.LblDesc1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDesc1.Location = New System.Drawing.Point(352, 76)
        Me.LblDesc1.Name = "LblDesc1"
        Me.LblDesc1.Size = New System.Drawing.Size(124, 24)
        Me.LblDesc1.TabIndex = 43
        '
        'GRB3
        '
        Me.GRB3.Controls.Add(Me.LblCurr)
        Me.GRB3.Controls.Add(Me.CmbCostWay)
        Me.GRB3.Controls.Add(Me.LblAmDisc)
        Me.GRB3.Controls.Add(Me.BtnAlter)
        Me.GRB3.Controls.Add(Me.TxtAmDisc)
        Me.GRB3.Controls.Add(Me.LblOpenBalance)
        Me.GRB3.Controls.Add(Me.TxtPDisc)
        Me.GRB3.Controls.Add(Me.TxtAlter)
        Me.GRB3.Controls.Add(Me.TxtOpenBalance)
        Me.GRB3.Controls.Add(Me.LblPDisc)
        Me.GRB3.Controls.Add(Me.LblAlter)
        Me.GRB3.Controls.Add(Me.LblCostWay)
        Me.GRB3.Location = New System.Drawing.Point(492, 234)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.Size = New System.Drawing.Size(486, 142)
        Me.GRB3.TabIndex = 205
        Me.GRB3.TabStop = False
        '
        'LblCurr
        '
        Me.LblCurr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCurr.Location = New System.Drawing.Point(153, 26)
        Me.LblCurr.Name = "LblCurr"
        Me.LblCurr.Size = New System.Drawing.Size(75, 22)
        Me.LblCurr.TabIndex = 197
        '
        'CmbCostWay
        '
        Me.CmbCostWay.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCostWay.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCostWay.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbCostWay.FormattingEnabled = True
        Me.CmbCostWay.Location = New System.Drawing.Point(8, 51)
        Me.CmbCostWay.Name = "CmbCostWay"
        Me.CmbCostWay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCostWay.Size = New System.Drawing.Size(339, 24)
        Me.CmbCostWay.TabIndex = 13
        '
        'LblAmDisc
        '
        Me.LblAmDisc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblAmDisc.Location = New System.Drawing.Point(127, 105)
        Me.LblAmDisc.Name = "LblAmDisc"
        Me.LblAmDisc.Size = New System.Drawing.Size(101, 24)
        Me.LblAmDisc.TabIndex = 195
        '
        'BtnAlter
        '
        Me.BtnAlter.ImageIndex = 2
        Me.BtnAlter.Location = New System.Drawing.Point(8, 78)
        Me.BtnAlter.Name = "BtnAlter"
        Me.BtnAlter.Size = New System.Drawing.Size(48, 24)
        Me.BtnAlter.TabIndex = 194
        Me.BtnAlter.TabStop = False
        Me.BtnAlter.UseVisualStyleBackColor = True
        '
        'TxtAmDisc
        '
        Me.TxtAmDisc.BackColor = System.Drawing.Color.White
        Me.TxtAmDisc.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtAmDisc.Location = New System.Drawing.Point(8, 105)
        Me.TxtAmDisc.Name = "TxtAmDisc"
        Me.TxtAmDisc.Size = New System.Drawing.Size(113, 22)
        Me.TxtAmDisc.TabIndex = 16
        '
        'LblOpenBalance
        '
        Me.LblOpenBalance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblOpenBalance.Location = New System.Drawing.Point(352, 26)
        Me.LblOpenBalance.Name = "LblOpenBalance"
        Me.LblOpenBalance.Size = New System.Drawing.Size(124, 24)
        Me.LblOpenBalance.TabIndex = 50
        '
        'TxtPDisc
        '
        Me.TxtPDisc.BackColor = System.Drawing.Color.White
        Me.TxtPDisc.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtPDisc.Location = New System.Drawing.Point(235, 103)
        Me.TxtPDisc.Name = "TxtPDisc"
        Me.TxtPDisc.Size = New System.Drawing.Size(113, 22)
        Me.TxtPDisc.TabIndex = 15
        '
        'TxtAlter
        '
        Me.TxtAlter.BackColor = System.Drawing.Color.White
        Me.TxtAlter.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtAlter.Location = New System.Drawing.Point(60, 78)
        Me.TxtAlter.Name = "TxtAlter"
        Me.TxtAlter.Size = New System.Drawing.Size(287, 22)
        Me.TxtAlter.TabIndex = 14
        '
        'TxtOpenBalance
        '
        Me.TxtOpenBalance.BackColor = System.Drawing.Color.White
        Me.TxtOpenBalance.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtOpenBalance.Location = New System.Drawing.Point(234, 26)
        Me.TxtOpenBalance.MaxLength = 15
        Me.TxtOpenBalance.Name = "TxtOpenBalance"
        Me.TxtOpenBalance.Size = New System.Drawing.Size(113, 22)
        Me.TxtOpenBalance.TabIndex = 12
        '
        'LblPDisc
        '
        Me.LblPDisc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblPDisc.Location = New System.Drawing.Point(352, 105)
        Me.LblPDisc.Name = "LblPDisc"
        Me.LblPDisc.Size = New System.Drawing.Size(124, 24)
        Me.LblPDisc.TabIndex = 45
        '
        'LblAlter
        '
        Me.LblAlter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblAlter.Location = New System.Drawing.Point(352, 78)
        Me.LblAlter.Name = "LblAlter"
        Me.LblAlter.Size = New System.Drawing.Size(124, 24)
        Me.LblAlter.TabIndex = 44
        '
        'LblCostWay
        '
        Me.LblCostWay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCostWay.Location = New System.Drawing.Point(352, 52)
        Me.LblCostWay.Name = "LblCostWay"
        Me.LblCostWay.Size = New System.Drawing.Size(124, 24)
        Me.LblCostWay.TabIndex = 43
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.LblCat01ID)
        Me.GRB2.Controls.Add(Me.LblCat01Name)
        Me.GRB2.Controls.Add(Me.CmbCategory4)
        Me.GRB2.Controls.Add(Me.CmbCategory3)
        Me.GRB2.Controls.Add(Me.CmbCategory2)
        Me.GRB2.Controls.Add(Me.CmbCategory1)
        Me.GRB2.Controls.Add(Me.LblCategory1)
        Me.GRB2.Controls.Add(Me.LblCategory4)
        Me.GRB2.Controls.Add(Me.LblCategory3)
        Me.GRB2.Controls.Add(Me.LblCategory2)
        Me.GRB2.Location = New System.Drawing.Point(5, 234)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(481, 142)
        Me.GRB2.TabIndex = 206
        Me.GRB2.TabStop = False
        '
        'LblCat01ID
        '
        Me.LblCat01ID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCat01ID.Location = New System.Drawing.Point(25, 30)
        Me.LblCat01ID.Name = "LblCat01ID"
        Me.LblCat01ID.Size = New System.Drawing.Size(12, 24)
        Me.LblCat01ID.TabIndex = 52
        '
        'LblCat01Name
        '
        Me.LblCat01Name.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCat01Name.Location = New System.Drawing.Point(5, 30)
        Me.LblCat01Name.Name = "LblCat01Name"
        Me.LblCat01Name.Size = New System.Drawing.Size(14, 24)
        Me.LblCat01Name.TabIndex = 51
        '
        'CmbCategory4
        '
        Me.CmbCategory4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCategory4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCategory4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbCategory4.FormattingEnabled = True
        Me.CmbCategory4.Location = New System.Drawing.Point(83, 104)
        Me.CmbCategory4.Name = "CmbCategory4"
        Me.CmbCategory4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCategory4.Size = New System.Drawing.Size(263, 24)
        Me.CmbCategory4.TabIndex = 20
        '
        'CmbCategory3
        '
        Me.CmbCategory3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCategory3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCategory3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbCategory3.FormattingEnabled = True
        Me.CmbCategory3.Location = New System.Drawing.Point(83, 78)
        Me.CmbCategory3.Name = "CmbCategory3"
        Me.CmbCategory3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCategory3.Size = New System.Drawing.Size(263, 24)
        Me.CmbCategory3.TabIndex = 19
        '
        'CmbCategory2
        '
        Me.CmbCategory2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCategory2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCategory2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbCategory2.FormattingEnabled = True
        Me.CmbCategory2.Location = New System.Drawing.Point(83, 50)
        Me.CmbCategory2.Name = "CmbCategory2"
        Me.CmbCategory2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCategory2.Size = New System.Drawing.Size(263, 24)
        Me.CmbCategory2.TabIndex = 18
        '
        'CmbCategory1
        '
        Me.CmbCategory1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCategory1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCategory1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbCategory1.FormattingEnabled = True
        Me.CmbCategory1.Location = New System.Drawing.Point(83, 25)
        Me.CmbCategory1.Name = "CmbCategory1"
        Me.CmbCategory1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbCategory1.Size = New System.Drawing.Size(263, 24)
        Me.CmbCategory1.TabIndex = 17
        '
        'LblCategory1
        '
        Me.LblCategory1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCategory1.Location = New System.Drawing.Point(352, 25)
        Me.LblCategory1.Name = "LblCategory1"
        Me.LblCategory1.Size = New System.Drawing.Size(124, 24)
        Me.LblCategory1.TabIndex = 50
        '
        'LblCategory4
        '
        Me.LblCategory4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCategory4.Location = New System.Drawing.Point(352, 103)
        Me.LblCategory4.Name = "LblCategory4"
        Me.LblCategory4.Size = New System.Drawing.Size(124, 24)
        Me.LblCategory4.TabIndex = 45
        '
        'LblCategory3
        '
        Me.LblCategory3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCategory3.Location = New System.Drawing.Point(352, 77)
        Me.LblCategory3.Name = "LblCategory3"
        Me.LblCategory3.Size = New System.Drawing.Size(124, 24)
        Me.LblCategory3.TabIndex = 44
        '
        'LblCategory2
        '
        Me.LblCategory2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCategory2.Location = New System.Drawing.Point(352, 51)
        Me.LblCategory2.Name = "LblCategory2"
        Me.LblCategory2.Size = New System.Drawing.Size(124, 24)
        Me.LblCategory2.TabIndex = 43
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TP1)
        Me.TabControl1.Controls.Add(Me.TP2)
        Me.TabControl1.Controls.Add(Me.TP3)
        Me.TabControl1.Controls.Add(Me.TP4)
        Me.TabControl1.Controls.Add(Me.TP5)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(0, 405)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(983, 214)
        Me.TabControl1.TabIndex = 208
        '
        'TP1
        '
        Me.TP1.Controls.Add(Me.Label9)
        Me.TP1.Controls.Add(Me.CmbBrcList)
        Me.TP1.Controls.Add(Me.BtnPrvw05)
        Me.TP1.Controls.Add(Me.BtnPrnt05)
        Me.TP1.Controls.Add(Me.BtnPrvw04)
        Me.TP1.Controls.Add(Me.BtnPrnt04)
        Me.TP1.Controls.Add(Me.BtnPrvw03)
        Me.TP1.Controls.Add(Me.BtnPrnt03)
        Me.TP1.Controls.Add(Me.BtnPrvw02)
        Me.TP1.Controls.Add(Me.BtnPrnt02)
        Me.TP1.Controls.Add(Me.BtnPrvw01)
        Me.TP1.Controls.Add(Me.BtnPrnt01)
        Me.TP1.Controls.Add(Me.ChkU5)
        Me.TP1.Controls.Add(Me.ChkU4)
        Me.TP1.Controls.Add(Me.ChkU3)
        Me.TP1.Controls.Add(Me.ChkU2)
        Me.TP1.Controls.Add(Me.TxtU5Code)
        Me.TP1.Controls.Add(Me.TxtU5LPrice)
        Me.TP1.Controls.Add(Me.TxtU5Price)
        Me.TP1.Controls.Add(Me.TxtU5Pack)
        Me.TP1.Controls.Add(Me.CmbU5Name)
        Me.TP1.Controls.Add(Me.TxtU4Code)
        Me.TP1.Controls.Add(Me.TxtU4LPrice)
        Me.TP1.Controls.Add(Me.TxtU4Price)
        Me.TP1.Controls.Add(Me.TxtU4Pack)
        Me.TP1.Controls.Add(Me.CmbU4Name)
        Me.TP1.Controls.Add(Me.TxtU3Code)
        Me.TP1.Controls.Add(Me.TxtU3LPrice)
        Me.TP1.Controls.Add(Me.TxtU3Price)
        Me.TP1.Controls.Add(Me.TxtU3Pack)
        Me.TP1.Controls.Add(Me.CmbU3Name)
        Me.TP1.Controls.Add(Me.TxtU2Code)
        Me.TP1.Controls.Add(Me.TxtU2LPrice)
        Me.TP1.Controls.Add(Me.TxtU2Price)
        Me.TP1.Controls.Add(Me.TxtU2Pack)
        Me.TP1.Controls.Add(Me.CmbU2Name)
        Me.TP1.Controls.Add(Me.TxtU1LPrice)
        Me.TP1.Controls.Add(Me.TxtU1Price)
        Me.TP1.Controls.Add(Me.CmbU1Name)
        Me.TP1.Controls.Add(Me.LblUCodeTitle)
        Me.TP1.Controls.Add(Me.LblULPriceTitle)
        Me.TP1.Controls.Add(Me.LblUPriceTitle)
        Me.TP1.Controls.Add(Me.LblUPackTitle)
        Me.TP1.Controls.Add(Me.LblUNameTitle)
        Me.TP1.Controls.Add(Me.ShapeContainer1)
        Me.TP1.ImageKey = "Custom-Icon-Design-Pretty-Office-5-Unit-completed.ico"
        Me.TP1.Location = New System.Drawing.Point(4, 23)
        Me.TP1.Name = "TP1"
        Me.TP1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP1.Size = New System.Drawing.Size(975, 187)
        Me.TP1.TabIndex = 0
        Me.TP1.Text = "الوحدات"
        Me.TP1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label9.Location = New System.Drawing.Point(211, 42)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 17)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "اختر تصميم الباركود"
        '
        'CmbBrcList
        '
        Me.CmbBrcList.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbBrcList.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbBrcList.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbBrcList.FormattingEnabled = True
        Me.CmbBrcList.Location = New System.Drawing.Point(84, 39)
        Me.CmbBrcList.Name = "CmbBrcList"
        Me.CmbBrcList.Size = New System.Drawing.Size(121, 24)
        Me.CmbBrcList.TabIndex = 129
        '
        'BtnPrvw05
        '
        Me.BtnPrvw05.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPrvw05.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnPrvw05.ImageIndex = 9
        Me.BtnPrvw05.ImageList = Me.ImageList1
        Me.BtnPrvw05.Location = New System.Drawing.Point(45, 149)
        Me.BtnPrvw05.Name = "BtnPrvw05"
        Me.BtnPrvw05.Size = New System.Drawing.Size(35, 27)
        Me.BtnPrvw05.TabIndex = 127
        Me.BtnPrvw05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrvw05.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Custom-Icon-Design-Pretty-Office-5-Unit-completed.ico")
        Me.ImageList1.Images.SetKeyName(1, "Aha-Soft-Standard-Portfolio-Price.ico")
        Me.ImageList1.Images.SetKeyName(2, "Custom-Icon-Design-Flatastic-4-Inventory-maintenance.ico")
        Me.ImageList1.Images.SetKeyName(3, "Custom-Icon-Design-Pretty-Office-5-Options.ico")
        Me.ImageList1.Images.SetKeyName(4, "Babasse-Imod-Options.ico")
        Me.ImageList1.Images.SetKeyName(5, "Harwen-Pleasant-Folder-Options.ico")
        Me.ImageList1.Images.SetKeyName(6, "Dryicons-Aesthetica-2-Image-add.ico")
        Me.ImageList1.Images.SetKeyName(7, "1482544574_vector_66_12.ico")
        Me.ImageList1.Images.SetKeyName(8, "1482544701_Log Out.ico")
        Me.ImageList1.Images.SetKeyName(9, "printPreview.ico")
        Me.ImageList1.Images.SetKeyName(10, "Print1.jpg")
        '
        'BtnPrnt05
        '
        Me.BtnPrnt05.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPrnt05.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnPrnt05.ImageIndex = 10
        Me.BtnPrnt05.ImageList = Me.ImageList1
        Me.BtnPrnt05.Location = New System.Drawing.Point(10, 149)
        Me.BtnPrnt05.Name = "BtnPrnt05"
        Me.BtnPrnt05.Size = New System.Drawing.Size(35, 27)
        Me.BtnPrnt05.TabIndex = 126
        Me.BtnPrnt05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnt05.UseVisualStyleBackColor = False
        '
        'BtnPrvw04
        '
        Me.BtnPrvw04.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPrvw04.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnPrvw04.ImageIndex = 9
        Me.BtnPrvw04.ImageList = Me.ImageList1
        Me.BtnPrvw04.Location = New System.Drawing.Point(45, 122)
        Me.BtnPrvw04.Name = "BtnPrvw04"
        Me.BtnPrvw04.Size = New System.Drawing.Size(35, 27)
        Me.BtnPrvw04.TabIndex = 125
        Me.BtnPrvw04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrvw04.UseVisualStyleBackColor = False
        '
        'BtnPrnt04
        '
        Me.BtnPrnt04.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPrnt04.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnPrnt04.ImageIndex = 10
        Me.BtnPrnt04.ImageList = Me.ImageList1
        Me.BtnPrnt04.Location = New System.Drawing.Point(10, 122)
        Me.BtnPrnt04.Name = "BtnPrnt04"
        Me.BtnPrnt04.Size = New System.Drawing.Size(35, 27)
        Me.BtnPrnt04.TabIndex = 124
        Me.BtnPrnt04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnt04.UseVisualStyleBackColor = False
        '
        'BtnPrvw03
        '
        Me.BtnPrvw03.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPrvw03.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnPrvw03.ImageIndex = 9
        Me.BtnPrvw03.ImageList = Me.ImageList1
        Me.BtnPrvw03.Location = New System.Drawing.Point(45, 95)
        Me.BtnPrvw03.Name = "BtnPrvw03"
        Me.BtnPrvw03.Size = New System.Drawing.Size(35, 27)
        Me.BtnPrvw03.TabIndex = 123
        Me.BtnPrvw03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrvw03.UseVisualStyleBackColor = False
        '
        'BtnPrnt03
        '
        Me.BtnPrnt03.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPrnt03.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnPrnt03.ImageIndex = 10
        Me.BtnPrnt03.ImageList = Me.ImageList1
        Me.BtnPrnt03.Location = New System.Drawing.Point(10, 95)
        Me.BtnPrnt03.Name = "BtnPrnt03"
        Me.BtnPrnt03.Size = New System.Drawing.Size(35, 27)
        Me.BtnPrnt03.TabIndex = 122
        Me.BtnPrnt03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnt03.UseVisualStyleBackColor = False
        '
        'BtnPrvw02
        '
        Me.BtnPrvw02.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPrvw02.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnPrvw02.ImageIndex = 9
        Me.BtnPrvw02.ImageList = Me.ImageList1
        Me.BtnPrvw02.Location = New System.Drawing.Point(45, 68)
        Me.BtnPrvw02.Name = "BtnPrvw02"
        Me.BtnPrvw02.Size = New System.Drawing.Size(35, 27)
        Me.BtnPrvw02.TabIndex = 121
        Me.BtnPrvw02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrvw02.UseVisualStyleBackColor = False
        '
        'BtnPrnt02
        '
        Me.BtnPrnt02.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPrnt02.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnPrnt02.ImageIndex = 10
        Me.BtnPrnt02.ImageList = Me.ImageList1
        Me.BtnPrnt02.Location = New System.Drawing.Point(10, 68)
        Me.BtnPrnt02.Name = "BtnPrnt02"
        Me.BtnPrnt02.Size = New System.Drawing.Size(35, 27)
        Me.BtnPrnt02.TabIndex = 120
        Me.BtnPrnt02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnt02.UseVisualStyleBackColor = False
        '
        'BtnPrvw01
        '
        Me.BtnPrvw01.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPrvw01.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnPrvw01.ImageIndex = 9
        Me.BtnPrvw01.ImageList = Me.ImageList1
        Me.BtnPrvw01.Location = New System.Drawing.Point(45, 38)
        Me.BtnPrvw01.Name = "BtnPrvw01"
        Me.BtnPrvw01.Size = New System.Drawing.Size(35, 30)
        Me.BtnPrvw01.TabIndex = 119
        Me.BtnPrvw01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrvw01.UseVisualStyleBackColor = False
        '
        'BtnPrnt01
        '
        Me.BtnPrnt01.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPrnt01.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnPrnt01.ImageIndex = 10
        Me.BtnPrnt01.ImageList = Me.ImageList1
        Me.BtnPrnt01.Location = New System.Drawing.Point(10, 38)
        Me.BtnPrnt01.Name = "BtnPrnt01"
        Me.BtnPrnt01.Size = New System.Drawing.Size(35, 30)
        Me.BtnPrnt01.TabIndex = 118
        Me.BtnPrnt01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrnt01.UseVisualStyleBackColor = False
        '
        'ChkU5
        '
        Me.ChkU5.AutoSize = True
        Me.ChkU5.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ChkU5.Location = New System.Drawing.Point(949, 153)
        Me.ChkU5.Name = "ChkU5"
        Me.ChkU5.Size = New System.Drawing.Size(15, 14)
        Me.ChkU5.TabIndex = 48
        Me.ChkU5.UseVisualStyleBackColor = True
        '
        'ChkU4
        '
        Me.ChkU4.AutoSize = True
        Me.ChkU4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ChkU4.Location = New System.Drawing.Point(949, 126)
        Me.ChkU4.Name = "ChkU4"
        Me.ChkU4.Size = New System.Drawing.Size(15, 14)
        Me.ChkU4.TabIndex = 42
        Me.ChkU4.UseVisualStyleBackColor = True
        '
        'ChkU3
        '
        Me.ChkU3.AutoSize = True
        Me.ChkU3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ChkU3.Location = New System.Drawing.Point(949, 100)
        Me.ChkU3.Name = "ChkU3"
        Me.ChkU3.Size = New System.Drawing.Size(15, 14)
        Me.ChkU3.TabIndex = 36
        Me.ChkU3.UseVisualStyleBackColor = True
        '
        'ChkU2
        '
        Me.ChkU2.AutoSize = True
        Me.ChkU2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ChkU2.Location = New System.Drawing.Point(949, 73)
        Me.ChkU2.Name = "ChkU2"
        Me.ChkU2.Size = New System.Drawing.Size(15, 14)
        Me.ChkU2.TabIndex = 30
        Me.ChkU2.UseVisualStyleBackColor = True
        '
        'TxtU5Code
        '
        Me.TxtU5Code.BackColor = System.Drawing.Color.White
        Me.TxtU5Code.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU5Code.Location = New System.Drawing.Point(85, 149)
        Me.TxtU5Code.MaxLength = 15
        Me.TxtU5Code.Name = "TxtU5Code"
        Me.TxtU5Code.Size = New System.Drawing.Size(291, 22)
        Me.TxtU5Code.TabIndex = 53
        '
        'TxtU5LPrice
        '
        Me.TxtU5LPrice.BackColor = System.Drawing.Color.White
        Me.TxtU5LPrice.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU5LPrice.Location = New System.Drawing.Point(382, 149)
        Me.TxtU5LPrice.MaxLength = 15
        Me.TxtU5LPrice.Name = "TxtU5LPrice"
        Me.TxtU5LPrice.Size = New System.Drawing.Size(120, 22)
        Me.TxtU5LPrice.TabIndex = 52
        '
        'TxtU5Price
        '
        Me.TxtU5Price.BackColor = System.Drawing.Color.White
        Me.TxtU5Price.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU5Price.Location = New System.Drawing.Point(507, 149)
        Me.TxtU5Price.MaxLength = 15
        Me.TxtU5Price.Name = "TxtU5Price"
        Me.TxtU5Price.Size = New System.Drawing.Size(120, 22)
        Me.TxtU5Price.TabIndex = 51
        '
        'TxtU5Pack
        '
        Me.TxtU5Pack.BackColor = System.Drawing.Color.White
        Me.TxtU5Pack.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU5Pack.Location = New System.Drawing.Point(633, 149)
        Me.TxtU5Pack.MaxLength = 15
        Me.TxtU5Pack.Name = "TxtU5Pack"
        Me.TxtU5Pack.Size = New System.Drawing.Size(104, 22)
        Me.TxtU5Pack.TabIndex = 50
        '
        'CmbU5Name
        '
        Me.CmbU5Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbU5Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbU5Name.BackColor = System.Drawing.Color.White
        Me.CmbU5Name.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbU5Name.FormattingEnabled = True
        Me.CmbU5Name.Location = New System.Drawing.Point(743, 148)
        Me.CmbU5Name.Name = "CmbU5Name"
        Me.CmbU5Name.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbU5Name.Size = New System.Drawing.Size(197, 24)
        Me.CmbU5Name.TabIndex = 49
        '
        'TxtU4Code
        '
        Me.TxtU4Code.BackColor = System.Drawing.Color.White
        Me.TxtU4Code.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU4Code.Location = New System.Drawing.Point(85, 122)
        Me.TxtU4Code.MaxLength = 15
        Me.TxtU4Code.Name = "TxtU4Code"
        Me.TxtU4Code.Size = New System.Drawing.Size(291, 22)
        Me.TxtU4Code.TabIndex = 47
        '
        'TxtU4LPrice
        '
        Me.TxtU4LPrice.BackColor = System.Drawing.Color.White
        Me.TxtU4LPrice.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU4LPrice.Location = New System.Drawing.Point(382, 122)
        Me.TxtU4LPrice.MaxLength = 15
        Me.TxtU4LPrice.Name = "TxtU4LPrice"
        Me.TxtU4LPrice.Size = New System.Drawing.Size(120, 22)
        Me.TxtU4LPrice.TabIndex = 46
        '
        'TxtU4Price
        '
        Me.TxtU4Price.BackColor = System.Drawing.Color.White
        Me.TxtU4Price.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU4Price.Location = New System.Drawing.Point(507, 122)
        Me.TxtU4Price.MaxLength = 15
        Me.TxtU4Price.Name = "TxtU4Price"
        Me.TxtU4Price.Size = New System.Drawing.Size(120, 22)
        Me.TxtU4Price.TabIndex = 45
        '
        'TxtU4Pack
        '
        Me.TxtU4Pack.BackColor = System.Drawing.Color.White
        Me.TxtU4Pack.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU4Pack.Location = New System.Drawing.Point(633, 122)
        Me.TxtU4Pack.MaxLength = 15
        Me.TxtU4Pack.Name = "TxtU4Pack"
        Me.TxtU4Pack.Size = New System.Drawing.Size(104, 22)
        Me.TxtU4Pack.TabIndex = 44
        '
        'CmbU4Name
        '
        Me.CmbU4Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbU4Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbU4Name.BackColor = System.Drawing.Color.White
        Me.CmbU4Name.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbU4Name.FormattingEnabled = True
        Me.CmbU4Name.Location = New System.Drawing.Point(743, 121)
        Me.CmbU4Name.Name = "CmbU4Name"
        Me.CmbU4Name.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbU4Name.Size = New System.Drawing.Size(197, 24)
        Me.CmbU4Name.TabIndex = 43
        '
        'TxtU3Code
        '
        Me.TxtU3Code.BackColor = System.Drawing.Color.White
        Me.TxtU3Code.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU3Code.Location = New System.Drawing.Point(85, 96)
        Me.TxtU3Code.MaxLength = 15
        Me.TxtU3Code.Name = "TxtU3Code"
        Me.TxtU3Code.Size = New System.Drawing.Size(291, 22)
        Me.TxtU3Code.TabIndex = 41
        '
        'TxtU3LPrice
        '
        Me.TxtU3LPrice.BackColor = System.Drawing.Color.White
        Me.TxtU3LPrice.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU3LPrice.Location = New System.Drawing.Point(382, 96)
        Me.TxtU3LPrice.MaxLength = 15
        Me.TxtU3LPrice.Name = "TxtU3LPrice"
        Me.TxtU3LPrice.Size = New System.Drawing.Size(120, 22)
        Me.TxtU3LPrice.TabIndex = 40
        '
        'TxtU3Price
        '
        Me.TxtU3Price.BackColor = System.Drawing.Color.White
        Me.TxtU3Price.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU3Price.Location = New System.Drawing.Point(507, 96)
        Me.TxtU3Price.MaxLength = 15
        Me.TxtU3Price.Name = "TxtU3Price"
        Me.TxtU3Price.Size = New System.Drawing.Size(120, 22)
        Me.TxtU3Price.TabIndex = 39
        '
        'TxtU3Pack
        '
        Me.TxtU3Pack.BackColor = System.Drawing.Color.White
        Me.TxtU3Pack.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU3Pack.Location = New System.Drawing.Point(633, 96)
        Me.TxtU3Pack.MaxLength = 15
        Me.TxtU3Pack.Name = "TxtU3Pack"
        Me.TxtU3Pack.Size = New System.Drawing.Size(104, 22)
        Me.TxtU3Pack.TabIndex = 38
        '
        'CmbU3Name
        '
        Me.CmbU3Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbU3Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbU3Name.BackColor = System.Drawing.Color.White
        Me.CmbU3Name.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbU3Name.FormattingEnabled = True
        Me.CmbU3Name.Location = New System.Drawing.Point(743, 95)
        Me.CmbU3Name.Name = "CmbU3Name"
        Me.CmbU3Name.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbU3Name.Size = New System.Drawing.Size(197, 24)
        Me.CmbU3Name.TabIndex = 37
        '
        'TxtU2Code
        '
        Me.TxtU2Code.BackColor = System.Drawing.Color.White
        Me.TxtU2Code.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU2Code.Location = New System.Drawing.Point(85, 69)
        Me.TxtU2Code.MaxLength = 15
        Me.TxtU2Code.Name = "TxtU2Code"
        Me.TxtU2Code.Size = New System.Drawing.Size(291, 22)
        Me.TxtU2Code.TabIndex = 35
        '
        'TxtU2LPrice
        '
        Me.TxtU2LPrice.BackColor = System.Drawing.Color.White
        Me.TxtU2LPrice.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU2LPrice.Location = New System.Drawing.Point(382, 69)
        Me.TxtU2LPrice.MaxLength = 15
        Me.TxtU2LPrice.Name = "TxtU2LPrice"
        Me.TxtU2LPrice.Size = New System.Drawing.Size(120, 22)
        Me.TxtU2LPrice.TabIndex = 34
        '
        'TxtU2Price
        '
        Me.TxtU2Price.BackColor = System.Drawing.Color.White
        Me.TxtU2Price.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU2Price.Location = New System.Drawing.Point(507, 69)
        Me.TxtU2Price.MaxLength = 15
        Me.TxtU2Price.Name = "TxtU2Price"
        Me.TxtU2Price.Size = New System.Drawing.Size(120, 22)
        Me.TxtU2Price.TabIndex = 33
        '
        'TxtU2Pack
        '
        Me.TxtU2Pack.BackColor = System.Drawing.Color.White
        Me.TxtU2Pack.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU2Pack.Location = New System.Drawing.Point(633, 69)
        Me.TxtU2Pack.MaxLength = 15
        Me.TxtU2Pack.Name = "TxtU2Pack"
        Me.TxtU2Pack.Size = New System.Drawing.Size(104, 22)
        Me.TxtU2Pack.TabIndex = 32
        '
        'CmbU2Name
        '
        Me.CmbU2Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbU2Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbU2Name.BackColor = System.Drawing.Color.White
        Me.CmbU2Name.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbU2Name.FormattingEnabled = True
        Me.CmbU2Name.Location = New System.Drawing.Point(743, 68)
        Me.CmbU2Name.Name = "CmbU2Name"
        Me.CmbU2Name.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbU2Name.Size = New System.Drawing.Size(197, 24)
        Me.CmbU2Name.TabIndex = 31
        '
        'TxtU1LPrice
        '
        Me.TxtU1LPrice.BackColor = System.Drawing.Color.White
        Me.TxtU1LPrice.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU1LPrice.Location = New System.Drawing.Point(382, 43)
        Me.TxtU1LPrice.MaxLength = 15
        Me.TxtU1LPrice.Name = "TxtU1LPrice"
        Me.TxtU1LPrice.Size = New System.Drawing.Size(120, 22)
        Me.TxtU1LPrice.TabIndex = 29
        '
        'TxtU1Price
        '
        Me.TxtU1Price.BackColor = System.Drawing.Color.White
        Me.TxtU1Price.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtU1Price.Location = New System.Drawing.Point(507, 43)
        Me.TxtU1Price.MaxLength = 15
        Me.TxtU1Price.Name = "TxtU1Price"
        Me.TxtU1Price.Size = New System.Drawing.Size(120, 22)
        Me.TxtU1Price.TabIndex = 28
        '
        'CmbU1Name
        '
        Me.CmbU1Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbU1Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbU1Name.BackColor = System.Drawing.Color.White
        Me.CmbU1Name.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbU1Name.FormattingEnabled = True
        Me.CmbU1Name.Location = New System.Drawing.Point(743, 42)
        Me.CmbU1Name.Name = "CmbU1Name"
        Me.CmbU1Name.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbU1Name.Size = New System.Drawing.Size(197, 24)
        Me.CmbU1Name.TabIndex = 26
        '
        'LblUCodeTitle
        '
        Me.LblUCodeTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUCodeTitle.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblUCodeTitle.Location = New System.Drawing.Point(85, 6)
        Me.LblUCodeTitle.Name = "LblUCodeTitle"
        Me.LblUCodeTitle.Size = New System.Drawing.Size(291, 24)
        Me.LblUCodeTitle.TabIndex = 5
        Me.LblUCodeTitle.Text = "الكــــــود"
        Me.LblUCodeTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblULPriceTitle
        '
        Me.LblULPriceTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblULPriceTitle.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblULPriceTitle.Location = New System.Drawing.Point(382, 6)
        Me.LblULPriceTitle.Name = "LblULPriceTitle"
        Me.LblULPriceTitle.Size = New System.Drawing.Size(120, 24)
        Me.LblULPriceTitle.TabIndex = 4
        Me.LblULPriceTitle.Text = "ادني سعر للبيع "
        Me.LblULPriceTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblUPriceTitle
        '
        Me.LblUPriceTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUPriceTitle.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblUPriceTitle.Location = New System.Drawing.Point(507, 6)
        Me.LblUPriceTitle.Name = "LblUPriceTitle"
        Me.LblUPriceTitle.Size = New System.Drawing.Size(120, 24)
        Me.LblUPriceTitle.TabIndex = 3
        Me.LblUPriceTitle.Text = "سعر البيع"
        Me.LblUPriceTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblUPackTitle
        '
        Me.LblUPackTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUPackTitle.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblUPackTitle.Location = New System.Drawing.Point(633, 6)
        Me.LblUPackTitle.Name = "LblUPackTitle"
        Me.LblUPackTitle.Size = New System.Drawing.Size(104, 24)
        Me.LblUPackTitle.TabIndex = 2
        Me.LblUPackTitle.Text = "الشد/التعبئة"
        Me.LblUPackTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblUNameTitle
        '
        Me.LblUNameTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblUNameTitle.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblUNameTitle.Location = New System.Drawing.Point(743, 6)
        Me.LblUNameTitle.Name = "LblUNameTitle"
        Me.LblUNameTitle.Size = New System.Drawing.Size(197, 24)
        Me.LblUNameTitle.TabIndex = 1
        Me.LblUNameTitle.Text = "مسمي الوحدة"
        Me.LblUNameTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Rect1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(969, 181)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'Rect1
        '
        Me.Rect1.BackColor = System.Drawing.Color.Silver
        Me.Rect1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.Rect1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.Rect1.Location = New System.Drawing.Point(85, 27)
        Me.Rect1.Name = "Rect1"
        Me.Rect1.Size = New System.Drawing.Size(850, 3)
        '
        'TP2
        '
        Me.TP2.Controls.Add(Me.DGV1)
        Me.TP2.ImageKey = "Custom-Icon-Design-Flatastic-4-Inventory-maintenance.ico"
        Me.TP2.Location = New System.Drawing.Point(4, 23)
        Me.TP2.Name = "TP2"
        Me.TP2.Padding = New System.Windows.Forms.Padding(3)
        Me.TP2.Size = New System.Drawing.Size(975, 187)
        Me.TP2.TabIndex = 1
        Me.TP2.Text = "الرصيد الافتتاحي"
        Me.TP2.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(117, 9)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(847, 163)
        Me.DGV1.TabIndex = 54
        '
        'TP3
        '
        Me.TP3.Controls.Add(Me.Label26)
        Me.TP3.Controls.Add(Me.Label25)
        Me.TP3.Controls.Add(Me.Label24)
        Me.TP3.Controls.Add(Me.Label23)
        Me.TP3.Controls.Add(Me.TxtCat5LPrice)
        Me.TP3.Controls.Add(Me.TxtCat5Price)
        Me.TP3.Controls.Add(Me.TxtCat4LPrice)
        Me.TP3.Controls.Add(Me.TxtCat4Price)
        Me.TP3.Controls.Add(Me.TxtCat3LPrice)
        Me.TP3.Controls.Add(Me.TxtCat3Price)
        Me.TP3.Controls.Add(Me.TxtCat2LPrice)
        Me.TP3.Controls.Add(Me.TxtCat2Price)
        Me.TP3.Controls.Add(Me.LblCustLPrice)
        Me.TP3.Controls.Add(Me.LblCustPrice)
        Me.TP3.Controls.Add(Me.LblCustKind)
        Me.TP3.Controls.Add(Me.ShapeContainer2)
        Me.TP3.ImageKey = "Aha-Soft-Standard-Portfolio-Price.ico"
        Me.TP3.Location = New System.Drawing.Point(4, 23)
        Me.TP3.Name = "TP3"
        Me.TP3.Size = New System.Drawing.Size(975, 187)
        Me.TP3.TabIndex = 2
        Me.TP3.Text = "الاسعــار"
        Me.TP3.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(745, 127)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(204, 22)
        Me.Label26.TabIndex = 99
        Me.Label26.Text = "الفئــة  الخامسة "
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(745, 101)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(204, 22)
        Me.Label25.TabIndex = 98
        Me.Label25.Text = "الفئــة  الرابعة"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(745, 74)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(204, 22)
        Me.Label24.TabIndex = 97
        Me.Label24.Text = "الفئــة  الثالثة"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(745, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(204, 22)
        Me.Label23.TabIndex = 96
        Me.Label23.Text = "الفئــة  الثانية"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtCat5LPrice
        '
        Me.TxtCat5LPrice.BackColor = System.Drawing.Color.White
        Me.TxtCat5LPrice.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtCat5LPrice.Location = New System.Drawing.Point(494, 127)
        Me.TxtCat5LPrice.MaxLength = 15
        Me.TxtCat5LPrice.Name = "TxtCat5LPrice"
        Me.TxtCat5LPrice.Size = New System.Drawing.Size(120, 22)
        Me.TxtCat5LPrice.TabIndex = 62
        '
        'TxtCat5Price
        '
        Me.TxtCat5Price.BackColor = System.Drawing.Color.White
        Me.TxtCat5Price.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtCat5Price.Location = New System.Drawing.Point(619, 127)
        Me.TxtCat5Price.MaxLength = 15
        Me.TxtCat5Price.Name = "TxtCat5Price"
        Me.TxtCat5Price.Size = New System.Drawing.Size(120, 22)
        Me.TxtCat5Price.TabIndex = 61
        '
        'TxtCat4LPrice
        '
        Me.TxtCat4LPrice.BackColor = System.Drawing.Color.White
        Me.TxtCat4LPrice.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtCat4LPrice.Location = New System.Drawing.Point(494, 101)
        Me.TxtCat4LPrice.MaxLength = 15
        Me.TxtCat4LPrice.Name = "TxtCat4LPrice"
        Me.TxtCat4LPrice.Size = New System.Drawing.Size(120, 22)
        Me.TxtCat4LPrice.TabIndex = 60
        '
        'TxtCat4Price
        '
        Me.TxtCat4Price.BackColor = System.Drawing.Color.White
        Me.TxtCat4Price.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtCat4Price.Location = New System.Drawing.Point(619, 101)
        Me.TxtCat4Price.MaxLength = 15
        Me.TxtCat4Price.Name = "TxtCat4Price"
        Me.TxtCat4Price.Size = New System.Drawing.Size(120, 22)
        Me.TxtCat4Price.TabIndex = 59
        '
        'TxtCat3LPrice
        '
        Me.TxtCat3LPrice.BackColor = System.Drawing.Color.White
        Me.TxtCat3LPrice.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtCat3LPrice.Location = New System.Drawing.Point(494, 74)
        Me.TxtCat3LPrice.MaxLength = 15
        Me.TxtCat3LPrice.Name = "TxtCat3LPrice"
        Me.TxtCat3LPrice.Size = New System.Drawing.Size(120, 22)
        Me.TxtCat3LPrice.TabIndex = 58
        '
        'TxtCat3Price
        '
        Me.TxtCat3Price.BackColor = System.Drawing.Color.White
        Me.TxtCat3Price.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtCat3Price.Location = New System.Drawing.Point(619, 74)
        Me.TxtCat3Price.MaxLength = 15
        Me.TxtCat3Price.Name = "TxtCat3Price"
        Me.TxtCat3Price.Size = New System.Drawing.Size(120, 22)
        Me.TxtCat3Price.TabIndex = 57
        '
        'TxtCat2LPrice
        '
        Me.TxtCat2LPrice.BackColor = System.Drawing.Color.White
        Me.TxtCat2LPrice.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtCat2LPrice.Location = New System.Drawing.Point(494, 48)
        Me.TxtCat2LPrice.MaxLength = 15
        Me.TxtCat2LPrice.Name = "TxtCat2LPrice"
        Me.TxtCat2LPrice.Size = New System.Drawing.Size(120, 22)
        Me.TxtCat2LPrice.TabIndex = 56
        '
        'TxtCat2Price
        '
        Me.TxtCat2Price.BackColor = System.Drawing.Color.White
        Me.TxtCat2Price.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtCat2Price.Location = New System.Drawing.Point(619, 48)
        Me.TxtCat2Price.MaxLength = 15
        Me.TxtCat2Price.Name = "TxtCat2Price"
        Me.TxtCat2Price.Size = New System.Drawing.Size(120, 22)
        Me.TxtCat2Price.TabIndex = 55
        '
        'LblCustLPrice
        '
        Me.LblCustLPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCustLPrice.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblCustLPrice.Location = New System.Drawing.Point(494, 11)
        Me.LblCustLPrice.Name = "LblCustLPrice"
        Me.LblCustLPrice.Size = New System.Drawing.Size(120, 24)
        Me.LblCustLPrice.TabIndex = 83
        Me.LblCustLPrice.Text = "ادني سعر للبيع "
        Me.LblCustLPrice.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblCustPrice
        '
        Me.LblCustPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCustPrice.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblCustPrice.Location = New System.Drawing.Point(619, 11)
        Me.LblCustPrice.Name = "LblCustPrice"
        Me.LblCustPrice.Size = New System.Drawing.Size(120, 24)
        Me.LblCustPrice.TabIndex = 82
        Me.LblCustPrice.Text = "سعر البيع"
        Me.LblCustPrice.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblCustKind
        '
        Me.LblCustKind.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCustKind.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblCustKind.Location = New System.Drawing.Point(745, 11)
        Me.LblCustKind.Name = "LblCustKind"
        Me.LblCustKind.Size = New System.Drawing.Size(204, 24)
        Me.LblCustKind.TabIndex = 81
        Me.LblCustKind.Text = "فئة العميل"
        Me.LblCustKind.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Rect2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(975, 187)
        Me.ShapeContainer2.TabIndex = 100
        Me.ShapeContainer2.TabStop = False
        '
        'Rect2
        '
        Me.Rect2.BackColor = System.Drawing.Color.Silver
        Me.Rect2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.Rect2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.Rect2.Location = New System.Drawing.Point(496, 35)
        Me.Rect2.Name = "Rect2"
        Me.Rect2.Size = New System.Drawing.Size(453, 3)
        '
        'TP4
        '
        Me.TP4.Controls.Add(Me.Btndelphoto)
        Me.TP4.Controls.Add(Me.Chk4)
        Me.TP4.Controls.Add(Me.Chk3)
        Me.TP4.Controls.Add(Me.Chk2)
        Me.TP4.Controls.Add(Me.Chk1)
        Me.TP4.Controls.Add(Me.BtnPhoto)
        Me.TP4.Controls.Add(Me.PIC1)
        Me.TP4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TP4.ImageKey = "Harwen-Pleasant-Folder-Options.ico"
        Me.TP4.Location = New System.Drawing.Point(4, 23)
        Me.TP4.Name = "TP4"
        Me.TP4.Size = New System.Drawing.Size(975, 187)
        Me.TP4.TabIndex = 3
        Me.TP4.Text = "خيارات اخري"
        Me.TP4.UseVisualStyleBackColor = True
        '
        'Btndelphoto
        '
        Me.Btndelphoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btndelphoto.BackgroundImage = CType(resources.GetObject("Btndelphoto.BackgroundImage"), System.Drawing.Image)
        Me.Btndelphoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btndelphoto.Location = New System.Drawing.Point(5, 154)
        Me.Btndelphoto.Name = "Btndelphoto"
        Me.Btndelphoto.Size = New System.Drawing.Size(33, 24)
        Me.Btndelphoto.TabIndex = 196
        Me.Btndelphoto.UseVisualStyleBackColor = False
        '
        'Chk4
        '
        Me.Chk4.Location = New System.Drawing.Point(743, 104)
        Me.Chk4.Name = "Chk4"
        Me.Chk4.Size = New System.Drawing.Size(214, 23)
        Me.Chk4.TabIndex = 66
        Me.Chk4.Text = "اظهار تفاصيل صنف العروض بفاتورة البيع"
        Me.Chk4.UseVisualStyleBackColor = True
        Me.Chk4.Visible = False
        '
        'Chk3
        '
        Me.Chk3.Location = New System.Drawing.Point(743, 75)
        Me.Chk3.Name = "Chk3"
        Me.Chk3.Size = New System.Drawing.Size(214, 23)
        Me.Chk3.TabIndex = 65
        Me.Chk3.Text = "تفعيل تاريخ الصلاحية"
        Me.Chk3.UseVisualStyleBackColor = True
        Me.Chk3.Visible = False
        '
        'Chk2
        '
        Me.Chk2.Location = New System.Drawing.Point(743, 46)
        Me.Chk2.Name = "Chk2"
        Me.Chk2.Size = New System.Drawing.Size(214, 23)
        Me.Chk2.TabIndex = 64
        Me.Chk2.Text = "تفعيل رقم التشغيل"
        Me.Chk2.UseVisualStyleBackColor = True
        Me.Chk2.Visible = False
        '
        'Chk1
        '
        Me.Chk1.Location = New System.Drawing.Point(743, 17)
        Me.Chk1.Name = "Chk1"
        Me.Chk1.Size = New System.Drawing.Size(214, 23)
        Me.Chk1.TabIndex = 63
        Me.Chk1.Text = "تفعيل الرقم التسلسلي"
        Me.Chk1.UseVisualStyleBackColor = True
        Me.Chk1.Visible = False
        '
        'BtnPhoto
        '
        Me.BtnPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPhoto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPhoto.ImageKey = "Dryicons-Aesthetica-2-Image-add.ico"
        Me.BtnPhoto.Location = New System.Drawing.Point(38, 154)
        Me.BtnPhoto.Name = "BtnPhoto"
        Me.BtnPhoto.Size = New System.Drawing.Size(225, 24)
        Me.BtnPhoto.TabIndex = 195
        Me.BtnPhoto.TabStop = False
        Me.BtnPhoto.Text = "اضــافة صــورة"
        Me.BtnPhoto.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnPhoto.UseVisualStyleBackColor = False
        '
        'PIC1
        '
        Me.PIC1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.PIC1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PIC1.Location = New System.Drawing.Point(5, 6)
        Me.PIC1.Name = "PIC1"
        Me.PIC1.Size = New System.Drawing.Size(258, 146)
        Me.PIC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PIC1.TabIndex = 64
        Me.PIC1.TabStop = False
        '
        'TP5
        '
        Me.TP5.Controls.Add(Me.LblVatPNo)
        Me.TP5.Controls.Add(Me.LblVatRNo)
        Me.TP5.Controls.Add(Me.LblPVatEnName)
        Me.TP5.Controls.Add(Me.LblPVatArName)
        Me.TP5.Controls.Add(Me.Label11)
        Me.TP5.Controls.Add(Me.TxtPVatAccName)
        Me.TP5.Controls.Add(Me.Label12)
        Me.TP5.Controls.Add(Me.TxtPVatAccNo)
        Me.TP5.Controls.Add(Me.CmbPVatName)
        Me.TP5.Controls.Add(Me.Label13)
        Me.TP5.Controls.Add(Me.Label14)
        Me.TP5.Controls.Add(Me.TxtPVatPer)
        Me.TP5.Controls.Add(Me.ChkPVat)
        Me.TP5.Controls.Add(Me.LblRVatEnName)
        Me.TP5.Controls.Add(Me.LblRVatArName)
        Me.TP5.Controls.Add(Me.Label8)
        Me.TP5.Controls.Add(Me.TxtRVatAccName)
        Me.TP5.Controls.Add(Me.Label7)
        Me.TP5.Controls.Add(Me.TxtRVatAccNo)
        Me.TP5.Controls.Add(Me.CmbRVatName)
        Me.TP5.Controls.Add(Me.Label6)
        Me.TP5.Controls.Add(Me.Label5)
        Me.TP5.Controls.Add(Me.TxtRVatPer)
        Me.TP5.Controls.Add(Me.ChkRVat)
        Me.TP5.Location = New System.Drawing.Point(4, 23)
        Me.TP5.Name = "TP5"
        Me.TP5.Padding = New System.Windows.Forms.Padding(3)
        Me.TP5.Size = New System.Drawing.Size(975, 187)
        Me.TP5.TabIndex = 4
        Me.TP5.Text = "القيمة المضافة"
        Me.TP5.UseVisualStyleBackColor = True
        '
        'LblVatPNo
        '
        Me.LblVatPNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblVatPNo.Location = New System.Drawing.Point(284, 93)
        Me.LblVatPNo.Name = "LblVatPNo"
        Me.LblVatPNo.Size = New System.Drawing.Size(51, 22)
        Me.LblVatPNo.TabIndex = 224
        Me.LblVatPNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblVatRNo
        '
        Me.LblVatRNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblVatRNo.Location = New System.Drawing.Point(284, 14)
        Me.LblVatRNo.Name = "LblVatRNo"
        Me.LblVatRNo.Size = New System.Drawing.Size(51, 22)
        Me.LblVatRNo.TabIndex = 223
        Me.LblVatRNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPVatEnName
        '
        Me.LblPVatEnName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblPVatEnName.Location = New System.Drawing.Point(110, 118)
        Me.LblPVatEnName.Name = "LblPVatEnName"
        Me.LblPVatEnName.Size = New System.Drawing.Size(156, 22)
        Me.LblPVatEnName.TabIndex = 222
        Me.LblPVatEnName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPVatArName
        '
        Me.LblPVatArName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblPVatArName.Location = New System.Drawing.Point(110, 88)
        Me.LblPVatArName.Name = "LblPVatArName"
        Me.LblPVatArName.Size = New System.Drawing.Size(156, 22)
        Me.LblPVatArName.TabIndex = 221
        Me.LblPVatArName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(434, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 22)
        Me.Label11.TabIndex = 220
        Me.Label11.Text = "اسم الحساب "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtPVatAccName
        '
        Me.TxtPVatAccName.BackColor = System.Drawing.Color.White
        Me.TxtPVatAccName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtPVatAccName.Location = New System.Drawing.Point(284, 118)
        Me.TxtPVatAccName.MaxLength = 15
        Me.TxtPVatAccName.Name = "TxtPVatAccName"
        Me.TxtPVatAccName.Size = New System.Drawing.Size(144, 22)
        Me.TxtPVatAccName.TabIndex = 219
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(687, 121)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 22)
        Me.Label12.TabIndex = 218
        Me.Label12.Text = "رقم الحساب"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtPVatAccNo
        '
        Me.TxtPVatAccNo.BackColor = System.Drawing.Color.White
        Me.TxtPVatAccNo.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtPVatAccNo.Location = New System.Drawing.Point(537, 121)
        Me.TxtPVatAccNo.MaxLength = 15
        Me.TxtPVatAccNo.Name = "TxtPVatAccNo"
        Me.TxtPVatAccNo.Size = New System.Drawing.Size(144, 22)
        Me.TxtPVatAccNo.TabIndex = 217
        '
        'CmbPVatName
        '
        Me.CmbPVatName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbPVatName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbPVatName.BackColor = System.Drawing.Color.White
        Me.CmbPVatName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbPVatName.FormattingEnabled = True
        Me.CmbPVatName.Location = New System.Drawing.Point(537, 88)
        Me.CmbPVatName.Name = "CmbPVatName"
        Me.CmbPVatName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbPVatName.Size = New System.Drawing.Size(144, 24)
        Me.CmbPVatName.TabIndex = 216
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(434, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 22)
        Me.Label13.TabIndex = 215
        Me.Label13.Text = "نسبة الضريبة"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(687, 90)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 22)
        Me.Label14.TabIndex = 214
        Me.Label14.Text = "اختر الضريبة "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtPVatPer
        '
        Me.TxtPVatPer.BackColor = System.Drawing.Color.White
        Me.TxtPVatPer.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtPVatPer.Location = New System.Drawing.Point(369, 90)
        Me.TxtPVatPer.MaxLength = 15
        Me.TxtPVatPer.Name = "TxtPVatPer"
        Me.TxtPVatPer.Size = New System.Drawing.Size(59, 22)
        Me.TxtPVatPer.TabIndex = 213
        '
        'ChkPVat
        '
        Me.ChkPVat.Location = New System.Drawing.Point(790, 89)
        Me.ChkPVat.Name = "ChkPVat"
        Me.ChkPVat.Size = New System.Drawing.Size(168, 23)
        Me.ChkPVat.TabIndex = 212
        Me.ChkPVat.Text = "القيمة المضافة-مدفوع P"
        Me.ChkPVat.UseVisualStyleBackColor = True
        '
        'LblRVatEnName
        '
        Me.LblRVatEnName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblRVatEnName.Location = New System.Drawing.Point(110, 42)
        Me.LblRVatEnName.Name = "LblRVatEnName"
        Me.LblRVatEnName.Size = New System.Drawing.Size(156, 22)
        Me.LblRVatEnName.TabIndex = 211
        Me.LblRVatEnName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblRVatArName
        '
        Me.LblRVatArName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblRVatArName.Location = New System.Drawing.Point(110, 12)
        Me.LblRVatArName.Name = "LblRVatArName"
        Me.LblRVatArName.Size = New System.Drawing.Size(156, 22)
        Me.LblRVatArName.TabIndex = 210
        Me.LblRVatArName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(434, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 22)
        Me.Label8.TabIndex = 209
        Me.Label8.Text = "اسم الحساب "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRVatAccName
        '
        Me.TxtRVatAccName.BackColor = System.Drawing.Color.White
        Me.TxtRVatAccName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtRVatAccName.Location = New System.Drawing.Point(284, 42)
        Me.TxtRVatAccName.MaxLength = 15
        Me.TxtRVatAccName.Name = "TxtRVatAccName"
        Me.TxtRVatAccName.Size = New System.Drawing.Size(144, 22)
        Me.TxtRVatAccName.TabIndex = 208
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(687, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 22)
        Me.Label7.TabIndex = 207
        Me.Label7.Text = "رقم الحساب"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRVatAccNo
        '
        Me.TxtRVatAccNo.BackColor = System.Drawing.Color.White
        Me.TxtRVatAccNo.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtRVatAccNo.Location = New System.Drawing.Point(537, 45)
        Me.TxtRVatAccNo.MaxLength = 15
        Me.TxtRVatAccNo.Name = "TxtRVatAccNo"
        Me.TxtRVatAccNo.Size = New System.Drawing.Size(144, 22)
        Me.TxtRVatAccNo.TabIndex = 206
        '
        'CmbRVatName
        '
        Me.CmbRVatName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbRVatName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbRVatName.BackColor = System.Drawing.Color.White
        Me.CmbRVatName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbRVatName.FormattingEnabled = True
        Me.CmbRVatName.Location = New System.Drawing.Point(537, 12)
        Me.CmbRVatName.Name = "CmbRVatName"
        Me.CmbRVatName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbRVatName.Size = New System.Drawing.Size(144, 24)
        Me.CmbRVatName.TabIndex = 205
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(434, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 22)
        Me.Label6.TabIndex = 204
        Me.Label6.Text = "نسبة الضريبة"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(687, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 22)
        Me.Label5.TabIndex = 203
        Me.Label5.Text = "اختر الضريبة "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRVatPer
        '
        Me.TxtRVatPer.BackColor = System.Drawing.Color.White
        Me.TxtRVatPer.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtRVatPer.Location = New System.Drawing.Point(369, 14)
        Me.TxtRVatPer.MaxLength = 15
        Me.TxtRVatPer.Name = "TxtRVatPer"
        Me.TxtRVatPer.Size = New System.Drawing.Size(59, 22)
        Me.TxtRVatPer.TabIndex = 202
        '
        'ChkRVat
        '
        Me.ChkRVat.Location = New System.Drawing.Point(790, 13)
        Me.ChkRVat.Name = "ChkRVat"
        Me.ChkRVat.Size = New System.Drawing.Size(168, 23)
        Me.ChkRVat.TabIndex = 201
        Me.ChkRVat.Text = "القيمة المضافة-تحصيل R"
        Me.ChkRVat.UseVisualStyleBackColor = True
        '
        'GRB5
        '
        Me.GRB5.Controls.Add(Me.CmbSU1Name)
        Me.GRB5.Controls.Add(Me.TxtSU1LPrice)
        Me.GRB5.Controls.Add(Me.TxtSU1Price)
        Me.GRB5.Controls.Add(Me.TxtSU1Pack)
        Me.GRB5.Controls.Add(Me.Label1)
        Me.GRB5.Controls.Add(Me.Label2)
        Me.GRB5.Controls.Add(Me.Label3)
        Me.GRB5.Controls.Add(Me.Label4)
        Me.GRB5.Location = New System.Drawing.Point(5, 263)
        Me.GRB5.Name = "GRB5"
        Me.GRB5.Size = New System.Drawing.Size(483, 142)
        Me.GRB5.TabIndex = 210
        Me.GRB5.TabStop = False
        '
        'CmbSU1Name
        '
        Me.CmbSU1Name.BackColor = System.Drawing.Color.White
        Me.CmbSU1Name.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbSU1Name.Location = New System.Drawing.Point(324, 57)
        Me.CmbSU1Name.MaxLength = 15
        Me.CmbSU1Name.Name = "CmbSU1Name"
        Me.CmbSU1Name.Size = New System.Drawing.Size(143, 22)
        Me.CmbSU1Name.TabIndex = 21
        '
        'TxtSU1LPrice
        '
        Me.TxtSU1LPrice.BackColor = System.Drawing.Color.White
        Me.TxtSU1LPrice.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtSU1LPrice.Location = New System.Drawing.Point(25, 57)
        Me.TxtSU1LPrice.MaxLength = 15
        Me.TxtSU1LPrice.Name = "TxtSU1LPrice"
        Me.TxtSU1LPrice.Size = New System.Drawing.Size(100, 22)
        Me.TxtSU1LPrice.TabIndex = 24
        '
        'TxtSU1Price
        '
        Me.TxtSU1Price.BackColor = System.Drawing.Color.White
        Me.TxtSU1Price.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtSU1Price.Location = New System.Drawing.Point(130, 57)
        Me.TxtSU1Price.MaxLength = 15
        Me.TxtSU1Price.Name = "TxtSU1Price"
        Me.TxtSU1Price.Size = New System.Drawing.Size(100, 22)
        Me.TxtSU1Price.TabIndex = 23
        '
        'TxtSU1Pack
        '
        Me.TxtSU1Pack.BackColor = System.Drawing.Color.White
        Me.TxtSU1Pack.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtSU1Pack.Location = New System.Drawing.Point(233, 57)
        Me.TxtSU1Pack.MaxLength = 15
        Me.TxtSU1Pack.Name = "TxtSU1Pack"
        Me.TxtSU1Pack.Size = New System.Drawing.Size(84, 22)
        Me.TxtSU1Pack.TabIndex = 22
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(25, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 24)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "ادني سعر للبيع "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(130, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 24)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "سعر البيع"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(233, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 24)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "الشد/التعبئة"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label4.Location = New System.Drawing.Point(323, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 24)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "مسمي الوحدة"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Custom-Icon-Design-Pretty-Office-5-Unit-completed.ico")
        Me.ImageList2.Images.SetKeyName(1, "Aha-Soft-Standard-Portfolio-Price.ico")
        Me.ImageList2.Images.SetKeyName(2, "Custom-Icon-Design-Flatastic-4-Inventory-maintenance.ico")
        Me.ImageList2.Images.SetKeyName(3, "Custom-Icon-Design-Pretty-Office-5-Options.ico")
        Me.ImageList2.Images.SetKeyName(4, "Babasse-Imod-Options.ico")
        Me.ImageList2.Images.SetKeyName(5, "Harwen-Pleasant-Folder-Options.ico")
        Me.ImageList2.Images.SetKeyName(6, "Dryicons-Aesthetica-2-Image-add.ico")
        Me.ImageList2.Images.SetKeyName(7, "1482544574_vector_66_12.ico")
        Me.ImageList2.Images.SetKeyName(8, "1482544701_Log Out.ico")
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReDesWindow93TSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PopUpMenu.Size = New System.Drawing.Size(134, 26)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'ReDesWindow93TSM
        '
        Me.ReDesWindow93TSM.Name = "ReDesWindow93TSM"
        Me.ReDesWindow93TSM.Size = New System.Drawing.Size(133, 22)
        Me.ReDesWindow93TSM.Text = "تصميم النافذة"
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
        'OpenD1
        '
        Me.OpenD1.FileName = "OpenFileDialog1"
        '
        'PD2
        '
        Me.PD2.UseEXDialog = True
        '
        'ImageList4
        '
        Me.ImageList4.ImageStream = CType(resources.GetObject("ImageList4.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList4.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList4.Images.SetKeyName(0, "1498964720_arrow-down.ico")
        Me.ImageList4.Images.SetKeyName(1, "Awicons-Vista-Artistic-Delete.ico")
        Me.ImageList4.Images.SetKeyName(2, "1482544701_Log Out.ico")
        Me.ImageList4.Images.SetKeyName(3, "Designbolts-Seo-Search-Engine-Optimization.ico")
        Me.ImageList4.Images.SetKeyName(4, ChrW(&H202B) & "Aha-Soft-Large-Business-Card-file - نسخة.ico")
        Me.ImageList4.Images.SetKeyName(5, "images18.jpg")
        Me.ImageList4.Images.SetKeyName(6, "printPreview.ico")
        Me.ImageList4.Images.SetKeyName(7, "print7.jpg")
        Me.ImageList4.Images.SetKeyName(8, "Search03.ico")
        '
        'Form93
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(983, 651)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.GRB4)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.GRB5)
        Me.Name = "Form93"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form93"
        Me.FLP1.ResumeLayout(False)
        Me.GRB4.ResumeLayout(False)
        Me.GRB4.PerformLayout()
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB3.ResumeLayout(False)
        Me.GRB3.PerformLayout()
        Me.GRB2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TP1.ResumeLayout(False)
        Me.TP1.PerformLayout()
        Me.TP2.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP3.ResumeLayout(False)
        Me.TP3.PerformLayout()
        Me.TP4.ResumeLayout(False)
        CType(Me.PIC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP5.ResumeLayout(False)
        Me.TP5.PerformLayout()
        Me.GRB5.ResumeLayout(False)
        Me.GRB5.PerformLayout()
        Me.PopUpMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
