Partial Class Form88
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form88))
        Me.MskTO = New System.Windows.Forms.MaskedTextBox()
        Me.MskFROM = New System.Windows.Forms.MaskedTextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RdInd = New System.Windows.Forms.RadioButton()
        Me.RdAll = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChkCreditSale = New System.Windows.Forms.CheckBox()
        Me.ChkCashSale = New System.Windows.Forms.CheckBox()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.ChkVou = New System.Windows.Forms.CheckBox()
        Me.ChkCreditRePur = New System.Windows.Forms.CheckBox()
        Me.ChkCashRePur = New System.Windows.Forms.CheckBox()
        Me.ChkCreditPur = New System.Windows.Forms.CheckBox()
        Me.ChkCashPur = New System.Windows.Forms.CheckBox()
        Me.ChkCreditReSale = New System.Windows.Forms.CheckBox()
        Me.ChkCashReSale = New System.Windows.Forms.CheckBox()
        Me.BtnExe = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.ChkPVat0205 = New System.Windows.Forms.CheckBox()
        Me.ChkRVat0105 = New System.Windows.Forms.CheckBox()
        Me.ChkPVat0204 = New System.Windows.Forms.CheckBox()
        Me.ChkPVat0203 = New System.Windows.Forms.CheckBox()
        Me.ChkPVat0202 = New System.Windows.Forms.CheckBox()
        Me.ChkPVat0201 = New System.Windows.Forms.CheckBox()
        Me.ChkRVat0104 = New System.Windows.Forms.CheckBox()
        Me.ChkRVat0103 = New System.Windows.Forms.CheckBox()
        Me.ChkRVat0102 = New System.Windows.Forms.CheckBox()
        Me.ChkRVat0101 = New System.Windows.Forms.CheckBox()
        Me.BtnVatTemp = New System.Windows.Forms.Button()
        Me.ChkS01 = New System.Windows.Forms.CheckBox()
        Me.ChkS02 = New System.Windows.Forms.CheckBox()
        Me.ChkS04 = New System.Windows.Forms.CheckBox()
        Me.ChkS03 = New System.Windows.Forms.CheckBox()
        Me.GRB5 = New System.Windows.Forms.GroupBox()
        Me.RdDetails = New System.Windows.Forms.RadioButton()
        Me.RdTotals = New System.Windows.Forms.RadioButton()
        Me.TxtSqlCond = New System.Windows.Forms.TextBox()
        Me.BtnCond = New System.Windows.Forms.Button()
        Me.ChkCond = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GRB1.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.GRB5.SuspendLayout()
        Me.SuspendLayout()
        '
        'MskTO
        '
        Me.MskTO.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MskTO.Location = New System.Drawing.Point(120, 58)
        Me.MskTO.Mask = "00 /00 /0000"
        Me.MskTO.Name = "MskTO"
        Me.MskTO.Size = New System.Drawing.Size(123, 24)
        Me.MskTO.TabIndex = 7
        Me.MskTO.ValidatingType = GetType(Date)
        '
        'MskFROM
        '
        Me.MskFROM.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MskFROM.Location = New System.Drawing.Point(331, 57)
        Me.MskFROM.Mask = "00 /00 /0000"
        Me.MskFROM.Name = "MskFROM"
        Me.MskFROM.Size = New System.Drawing.Size(123, 24)
        Me.MskFROM.TabIndex = 6
        Me.MskFROM.ValidatingType = GetType(Date)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1482544701_Log Out.ico")
        Me.ImageList1.Images.SetKeyName(1, "Gakuseisean-Ivista-2-Misc-Database-3.ico")
        Me.ImageList1.Images.SetKeyName(2, "Danrabbit-Elementary-Window-session-properties.ico")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(267, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 14)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "الـــي"
        '
        'RdInd
        '
        Me.RdInd.BackColor = System.Drawing.Color.Transparent
        Me.RdInd.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.RdInd.Location = New System.Drawing.Point(411, 57)
        Me.RdInd.Name = "RdInd"
        Me.RdInd.Size = New System.Drawing.Size(164, 22)
        Me.RdInd.TabIndex = 1
        Me.RdInd.TabStop = True
        Me.RdInd.Text = "اختر الفترة من"
        Me.RdInd.UseVisualStyleBackColor = False
        '
        'RdAll
        '
        Me.RdAll.BackColor = System.Drawing.Color.Transparent
        Me.RdAll.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.RdAll.Location = New System.Drawing.Point(411, 26)
        Me.RdAll.Name = "RdAll"
        Me.RdAll.Size = New System.Drawing.Size(164, 22)
        Me.RdAll.TabIndex = 0
        Me.RdAll.TabStop = True
        Me.RdAll.Text = "كامل الفترة"
        Me.RdAll.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtSqlCond)
        Me.GroupBox1.Controls.Add(Me.BtnCond)
        Me.GroupBox1.Controls.Add(Me.ChkCond)
        Me.GroupBox1.Controls.Add(Me.MskTO)
        Me.GroupBox1.Controls.Add(Me.MskFROM)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.RdInd)
        Me.GroupBox1.Controls.Add(Me.RdAll)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 308)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(599, 98)
        Me.GroupBox1.TabIndex = 209
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "اختـــر الفتـــرة"
        '
        'ChkCreditSale
        '
        Me.ChkCreditSale.BackColor = System.Drawing.Color.Transparent
        Me.ChkCreditSale.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkCreditSale.Location = New System.Drawing.Point(443, 41)
        Me.ChkCreditSale.Name = "ChkCreditSale"
        Me.ChkCreditSale.Size = New System.Drawing.Size(132, 22)
        Me.ChkCreditSale.TabIndex = 1
        Me.ChkCreditSale.Text = "مبيعات اجله"
        Me.ChkCreditSale.UseVisualStyleBackColor = False
        '
        'ChkCashSale
        '
        Me.ChkCashSale.BackColor = System.Drawing.Color.Transparent
        Me.ChkCashSale.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkCashSale.Location = New System.Drawing.Point(443, 19)
        Me.ChkCashSale.Name = "ChkCashSale"
        Me.ChkCashSale.Size = New System.Drawing.Size(132, 22)
        Me.ChkCashSale.TabIndex = 0
        Me.ChkCashSale.Text = "مبيعات نقدية"
        Me.ChkCashSale.UseVisualStyleBackColor = False
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.ChkVou)
        Me.GRB1.Controls.Add(Me.ChkCreditRePur)
        Me.GRB1.Controls.Add(Me.ChkCashRePur)
        Me.GRB1.Controls.Add(Me.ChkCreditPur)
        Me.GRB1.Controls.Add(Me.ChkCashPur)
        Me.GRB1.Controls.Add(Me.ChkCreditReSale)
        Me.GRB1.Controls.Add(Me.ChkCashReSale)
        Me.GRB1.Controls.Add(Me.ChkCreditSale)
        Me.GRB1.Controls.Add(Me.ChkCashSale)
        Me.GRB1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GRB1.Location = New System.Drawing.Point(5, 166)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(599, 110)
        Me.GRB1.TabIndex = 207
        Me.GRB1.TabStop = False
        Me.GRB1.Text = "اختر السندات"
        '
        'ChkVou
        '
        Me.ChkVou.BackColor = System.Drawing.Color.Transparent
        Me.ChkVou.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkVou.Location = New System.Drawing.Point(7, 19)
        Me.ChkVou.Name = "ChkVou"
        Me.ChkVou.Size = New System.Drawing.Size(132, 22)
        Me.ChkVou.TabIndex = 8
        Me.ChkVou.Text = "قيد اليومية"
        Me.ChkVou.UseVisualStyleBackColor = False
        '
        'ChkCreditRePur
        '
        Me.ChkCreditRePur.BackColor = System.Drawing.Color.Transparent
        Me.ChkCreditRePur.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkCreditRePur.Location = New System.Drawing.Point(120, 85)
        Me.ChkCreditRePur.Name = "ChkCreditRePur"
        Me.ChkCreditRePur.Size = New System.Drawing.Size(183, 22)
        Me.ChkCreditRePur.TabIndex = 7
        Me.ChkCreditRePur.Text = "مرتجع مشتريات اجله"
        Me.ChkCreditRePur.UseVisualStyleBackColor = False
        '
        'ChkCashRePur
        '
        Me.ChkCashRePur.BackColor = System.Drawing.Color.Transparent
        Me.ChkCashRePur.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkCashRePur.Location = New System.Drawing.Point(120, 63)
        Me.ChkCashRePur.Name = "ChkCashRePur"
        Me.ChkCashRePur.Size = New System.Drawing.Size(183, 22)
        Me.ChkCashRePur.TabIndex = 6
        Me.ChkCashRePur.Text = "مرتجع مشتريات نقدية"
        Me.ChkCashRePur.UseVisualStyleBackColor = False
        '
        'ChkCreditPur
        '
        Me.ChkCreditPur.BackColor = System.Drawing.Color.Transparent
        Me.ChkCreditPur.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkCreditPur.Location = New System.Drawing.Point(171, 41)
        Me.ChkCreditPur.Name = "ChkCreditPur"
        Me.ChkCreditPur.Size = New System.Drawing.Size(132, 22)
        Me.ChkCreditPur.TabIndex = 5
        Me.ChkCreditPur.Text = "مشتريات اجله"
        Me.ChkCreditPur.UseVisualStyleBackColor = False
        '
        'ChkCashPur
        '
        Me.ChkCashPur.BackColor = System.Drawing.Color.Transparent
        Me.ChkCashPur.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkCashPur.Location = New System.Drawing.Point(171, 19)
        Me.ChkCashPur.Name = "ChkCashPur"
        Me.ChkCashPur.Size = New System.Drawing.Size(132, 22)
        Me.ChkCashPur.TabIndex = 4
        Me.ChkCashPur.Text = "مشتريات نقدية"
        Me.ChkCashPur.UseVisualStyleBackColor = False
        '
        'ChkCreditReSale
        '
        Me.ChkCreditReSale.BackColor = System.Drawing.Color.Transparent
        Me.ChkCreditReSale.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkCreditReSale.Location = New System.Drawing.Point(392, 85)
        Me.ChkCreditReSale.Name = "ChkCreditReSale"
        Me.ChkCreditReSale.Size = New System.Drawing.Size(183, 22)
        Me.ChkCreditReSale.TabIndex = 3
        Me.ChkCreditReSale.Text = "مرتجع مبيعات اجله"
        Me.ChkCreditReSale.UseVisualStyleBackColor = False
        '
        'ChkCashReSale
        '
        Me.ChkCashReSale.BackColor = System.Drawing.Color.Transparent
        Me.ChkCashReSale.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkCashReSale.Location = New System.Drawing.Point(392, 63)
        Me.ChkCashReSale.Name = "ChkCashReSale"
        Me.ChkCashReSale.Size = New System.Drawing.Size(183, 22)
        Me.ChkCashReSale.TabIndex = 2
        Me.ChkCashReSale.Text = "مرتجع مبيعات نقدية"
        Me.ChkCashReSale.UseVisualStyleBackColor = False
        '
        'BtnExe
        '
        Me.BtnExe.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnExe.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.BtnExe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExe.ImageIndex = 1
        Me.BtnExe.ImageList = Me.ImageList1
        Me.BtnExe.Location = New System.Drawing.Point(119, 437)
        Me.BtnExe.Name = "BtnExe"
        Me.BtnExe.Size = New System.Drawing.Size(179, 33)
        Me.BtnExe.TabIndex = 210
        Me.BtnExe.TabStop = False
        Me.BtnExe.Text = "تنفيذ"
        Me.BtnExe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExe.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.ImageIndex = 0
        Me.BtnExit.ImageList = Me.ImageList1
        Me.BtnExit.Location = New System.Drawing.Point(5, 437)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(108, 33)
        Me.BtnExit.TabIndex = 211
        Me.BtnExit.TabStop = False
        Me.BtnExit.Text = "خــروج"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox2.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.CheckBox2.Location = New System.Drawing.Point(392, 86)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(183, 22)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "مرتجع مبيعات نقدية"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'BtnDel
        '
        Me.BtnDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnDel.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDel.ImageIndex = 1
        Me.BtnDel.ImageList = Me.ImageList1
        Me.BtnDel.Location = New System.Drawing.Point(133, 267)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(165, 33)
        Me.BtnDel.TabIndex = 210
        Me.BtnDel.TabStop = False
        Me.BtnDel.Text = "تنفيذ"
        Me.BtnDel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDel.UseVisualStyleBackColor = False
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(5, 409)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(599, 15)
        Me.Prg1.TabIndex = 212
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.ChkPVat0205)
        Me.GRB2.Controls.Add(Me.ChkRVat0105)
        Me.GRB2.Controls.Add(Me.ChkPVat0204)
        Me.GRB2.Controls.Add(Me.ChkPVat0203)
        Me.GRB2.Controls.Add(Me.ChkPVat0202)
        Me.GRB2.Controls.Add(Me.ChkPVat0201)
        Me.GRB2.Controls.Add(Me.ChkRVat0104)
        Me.GRB2.Controls.Add(Me.ChkRVat0103)
        Me.GRB2.Controls.Add(Me.ChkRVat0102)
        Me.GRB2.Controls.Add(Me.ChkRVat0101)
        Me.GRB2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRB2.Location = New System.Drawing.Point(5, 6)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(599, 133)
        Me.GRB2.TabIndex = 213
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "نوع الضريبة"
        '
        'ChkPVat0205
        '
        Me.ChkPVat0205.BackColor = System.Drawing.Color.Transparent
        Me.ChkPVat0205.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkPVat0205.Location = New System.Drawing.Point(98, 108)
        Me.ChkPVat0205.Name = "ChkPVat0205"
        Me.ChkPVat0205.Size = New System.Drawing.Size(205, 22)
        Me.ChkPVat0205.TabIndex = 9
        Me.ChkPVat0205.Text = "ضريبة المشتريات المعفاه"
        Me.ChkPVat0205.UseVisualStyleBackColor = False
        '
        'ChkRVat0105
        '
        Me.ChkRVat0105.BackColor = System.Drawing.Color.Transparent
        Me.ChkRVat0105.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkRVat0105.Location = New System.Drawing.Point(370, 108)
        Me.ChkRVat0105.Name = "ChkRVat0105"
        Me.ChkRVat0105.Size = New System.Drawing.Size(205, 22)
        Me.ChkRVat0105.TabIndex = 4
        Me.ChkRVat0105.Text = "ضريبة المبيعات المعفاه"
        Me.ChkRVat0105.UseVisualStyleBackColor = False
        '
        'ChkPVat0204
        '
        Me.ChkPVat0204.BackColor = System.Drawing.Color.Transparent
        Me.ChkPVat0204.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkPVat0204.Location = New System.Drawing.Point(98, 86)
        Me.ChkPVat0204.Name = "ChkPVat0204"
        Me.ChkPVat0204.Size = New System.Drawing.Size(205, 22)
        Me.ChkPVat0204.TabIndex = 8
        Me.ChkPVat0204.Text = "ضريبة المشتريات الصفرية"
        Me.ChkPVat0204.UseVisualStyleBackColor = False
        '
        'ChkPVat0203
        '
        Me.ChkPVat0203.BackColor = System.Drawing.Color.Transparent
        Me.ChkPVat0203.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkPVat0203.Location = New System.Drawing.Point(98, 64)
        Me.ChkPVat0203.Name = "ChkPVat0203"
        Me.ChkPVat0203.Size = New System.Drawing.Size(205, 22)
        Me.ChkPVat0203.TabIndex = 7
        Me.ChkPVat0203.Text = "ضريبة الاحتساب العكسي"
        Me.ChkPVat0203.UseVisualStyleBackColor = False
        '
        'ChkPVat0202
        '
        Me.ChkPVat0202.BackColor = System.Drawing.Color.Transparent
        Me.ChkPVat0202.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkPVat0202.Location = New System.Drawing.Point(98, 42)
        Me.ChkPVat0202.Name = "ChkPVat0202"
        Me.ChkPVat0202.Size = New System.Drawing.Size(205, 22)
        Me.ChkPVat0202.TabIndex = 6
        Me.ChkPVat0202.Text = "ضريبة جمارك"
        Me.ChkPVat0202.UseVisualStyleBackColor = False
        '
        'ChkPVat0201
        '
        Me.ChkPVat0201.BackColor = System.Drawing.Color.Transparent
        Me.ChkPVat0201.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkPVat0201.Location = New System.Drawing.Point(98, 20)
        Me.ChkPVat0201.Name = "ChkPVat0201"
        Me.ChkPVat0201.Size = New System.Drawing.Size(205, 22)
        Me.ChkPVat0201.TabIndex = 5
        Me.ChkPVat0201.Text = "ضريبة مشتريات 5 %"
        Me.ChkPVat0201.UseVisualStyleBackColor = False
        '
        'ChkRVat0104
        '
        Me.ChkRVat0104.BackColor = System.Drawing.Color.Transparent
        Me.ChkRVat0104.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkRVat0104.Location = New System.Drawing.Point(370, 86)
        Me.ChkRVat0104.Name = "ChkRVat0104"
        Me.ChkRVat0104.Size = New System.Drawing.Size(205, 22)
        Me.ChkRVat0104.TabIndex = 3
        Me.ChkRVat0104.Text = "ضريبة مبيعات الصادرات"
        Me.ChkRVat0104.UseVisualStyleBackColor = False
        '
        'ChkRVat0103
        '
        Me.ChkRVat0103.BackColor = System.Drawing.Color.Transparent
        Me.ChkRVat0103.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkRVat0103.Location = New System.Drawing.Point(370, 64)
        Me.ChkRVat0103.Name = "ChkRVat0103"
        Me.ChkRVat0103.Size = New System.Drawing.Size(205, 22)
        Me.ChkRVat0103.TabIndex = 2
        Me.ChkRVat0103.Text = "ضريبة المبيعات الصفرية"
        Me.ChkRVat0103.UseVisualStyleBackColor = False
        '
        'ChkRVat0102
        '
        Me.ChkRVat0102.BackColor = System.Drawing.Color.Transparent
        Me.ChkRVat0102.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkRVat0102.Location = New System.Drawing.Point(370, 42)
        Me.ChkRVat0102.Name = "ChkRVat0102"
        Me.ChkRVat0102.Size = New System.Drawing.Size(205, 22)
        Me.ChkRVat0102.TabIndex = 1
        Me.ChkRVat0102.Text = "مبيعات المواطنين"
        Me.ChkRVat0102.UseVisualStyleBackColor = False
        '
        'ChkRVat0101
        '
        Me.ChkRVat0101.BackColor = System.Drawing.Color.Transparent
        Me.ChkRVat0101.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkRVat0101.Location = New System.Drawing.Point(370, 20)
        Me.ChkRVat0101.Name = "ChkRVat0101"
        Me.ChkRVat0101.Size = New System.Drawing.Size(205, 22)
        Me.ChkRVat0101.TabIndex = 0
        Me.ChkRVat0101.Text = "ضريبة مبيعات 5%"
        Me.ChkRVat0101.UseVisualStyleBackColor = False
        '
        'BtnVatTemp
        '
        Me.BtnVatTemp.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnVatTemp.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BtnVatTemp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnVatTemp.ImageIndex = 2
        Me.BtnVatTemp.ImageList = Me.ImageList1
        Me.BtnVatTemp.Location = New System.Drawing.Point(304, 500)
        Me.BtnVatTemp.Name = "BtnVatTemp"
        Me.BtnVatTemp.Size = New System.Drawing.Size(300, 33)
        Me.BtnVatTemp.TabIndex = 214
        Me.BtnVatTemp.TabStop = False
        Me.BtnVatTemp.Text = "نمــوذج الاقـــرار الضـــريبي"
        Me.BtnVatTemp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVatTemp.UseVisualStyleBackColor = False
        '
        'ChkS01
        '
        Me.ChkS01.BackColor = System.Drawing.Color.Transparent
        Me.ChkS01.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkS01.ForeColor = System.Drawing.Color.Chocolate
        Me.ChkS01.Location = New System.Drawing.Point(375, 141)
        Me.ChkS01.Name = "ChkS01"
        Me.ChkS01.Size = New System.Drawing.Size(205, 22)
        Me.ChkS01.TabIndex = 216
        Me.ChkS01.Text = "اختيار الكل"
        Me.ChkS01.UseVisualStyleBackColor = False
        '
        'ChkS02
        '
        Me.ChkS02.BackColor = System.Drawing.Color.Transparent
        Me.ChkS02.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkS02.ForeColor = System.Drawing.Color.Chocolate
        Me.ChkS02.Location = New System.Drawing.Point(103, 141)
        Me.ChkS02.Name = "ChkS02"
        Me.ChkS02.Size = New System.Drawing.Size(205, 22)
        Me.ChkS02.TabIndex = 217
        Me.ChkS02.Text = "اختيار الكل"
        Me.ChkS02.UseVisualStyleBackColor = False
        '
        'ChkS04
        '
        Me.ChkS04.BackColor = System.Drawing.Color.Transparent
        Me.ChkS04.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkS04.ForeColor = System.Drawing.Color.Chocolate
        Me.ChkS04.Location = New System.Drawing.Point(103, 280)
        Me.ChkS04.Name = "ChkS04"
        Me.ChkS04.Size = New System.Drawing.Size(205, 22)
        Me.ChkS04.TabIndex = 219
        Me.ChkS04.Text = "اختيار الكل"
        Me.ChkS04.UseVisualStyleBackColor = False
        '
        'ChkS03
        '
        Me.ChkS03.BackColor = System.Drawing.Color.Transparent
        Me.ChkS03.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.ChkS03.ForeColor = System.Drawing.Color.Chocolate
        Me.ChkS03.Location = New System.Drawing.Point(375, 280)
        Me.ChkS03.Name = "ChkS03"
        Me.ChkS03.Size = New System.Drawing.Size(205, 22)
        Me.ChkS03.TabIndex = 218
        Me.ChkS03.Text = "اختيار الكل"
        Me.ChkS03.UseVisualStyleBackColor = False
        '
        'GRB5
        '
        Me.GRB5.Controls.Add(Me.RdDetails)
        Me.GRB5.Controls.Add(Me.RdTotals)
        Me.GRB5.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GRB5.ForeColor = System.Drawing.Color.PapayaWhip
        Me.GRB5.Location = New System.Drawing.Point(304, 428)
        Me.GRB5.Name = "GRB5"
        Me.GRB5.Size = New System.Drawing.Size(300, 45)
        Me.GRB5.TabIndex = 220
        Me.GRB5.TabStop = False
        Me.GRB5.Text = "اختـــر طبيعة التقرير"
        '
        'RdDetails
        '
        Me.RdDetails.BackColor = System.Drawing.Color.Transparent
        Me.RdDetails.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RdDetails.ForeColor = System.Drawing.Color.SteelBlue
        Me.RdDetails.Location = New System.Drawing.Point(6, 18)
        Me.RdDetails.Name = "RdDetails"
        Me.RdDetails.Size = New System.Drawing.Size(127, 22)
        Me.RdDetails.TabIndex = 1
        Me.RdDetails.TabStop = True
        Me.RdDetails.Text = "تفصيلي"
        Me.RdDetails.UseVisualStyleBackColor = False
        '
        'RdTotals
        '
        Me.RdTotals.BackColor = System.Drawing.Color.Transparent
        Me.RdTotals.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdTotals.ForeColor = System.Drawing.Color.SteelBlue
        Me.RdTotals.Location = New System.Drawing.Point(149, 18)
        Me.RdTotals.Name = "RdTotals"
        Me.RdTotals.Size = New System.Drawing.Size(127, 22)
        Me.RdTotals.TabIndex = 0
        Me.RdTotals.TabStop = True
        Me.RdTotals.Text = "مجــــاميع"
        Me.RdTotals.UseVisualStyleBackColor = False
        '
        'TxtSqlCond
        '
        Me.TxtSqlCond.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtSqlCond.Location = New System.Drawing.Point(162, 15)
        Me.TxtSqlCond.Name = "TxtSqlCond"
        Me.TxtSqlCond.Size = New System.Drawing.Size(32, 24)
        Me.TxtSqlCond.TabIndex = 297
        Me.TxtSqlCond.Visible = False
        '
        'BtnCond
        '
        Me.BtnCond.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnCond.BackgroundImage = CType(resources.GetObject("BtnCond.BackgroundImage"), System.Drawing.Image)
        Me.BtnCond.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCond.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnCond.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCond.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCond.ImageKey = "Iconshock-Real-Vista-Text-Search-b.ico"
        Me.BtnCond.Location = New System.Drawing.Point(3, 10)
        Me.BtnCond.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnCond.Name = "BtnCond"
        Me.BtnCond.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnCond.Size = New System.Drawing.Size(32, 33)
        Me.BtnCond.TabIndex = 296
        Me.BtnCond.Tag = ""
        Me.BtnCond.UseVisualStyleBackColor = False
        '
        'ChkCond
        '
        Me.ChkCond.AutoSize = True
        Me.ChkCond.Location = New System.Drawing.Point(37, 18)
        Me.ChkCond.Name = "ChkCond"
        Me.ChkCond.Size = New System.Drawing.Size(109, 18)
        Me.ChkCond.TabIndex = 295
        Me.ChkCond.Text = "شروط اضافية "
        Me.ChkCond.UseVisualStyleBackColor = True
        '
        'Form88
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(608, 534)
        Me.Controls.Add(Me.GRB5)
        Me.Controls.Add(Me.ChkS04)
        Me.Controls.Add(Me.ChkS03)
        Me.Controls.Add(Me.ChkS02)
        Me.Controls.Add(Me.ChkS01)
        Me.Controls.Add(Me.BtnVatTemp)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.BtnExe)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.Prg1)
        Me.Name = "Form88"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form88"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GRB1.ResumeLayout(False)
        Me.GRB2.ResumeLayout(False)
        Me.GRB5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
