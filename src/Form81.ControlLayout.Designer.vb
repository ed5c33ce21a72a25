Partial Class Form81
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form81))
        Me.MskTo = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblTo = New System.Windows.Forms.Label()
        Me.MskFrom = New System.Windows.Forms.MaskedTextBox()
        Me.ChkCashSales = New System.Windows.Forms.CheckBox()
        Me.RdInd = New System.Windows.Forms.RadioButton()
        Me.ChkCreditSales = New System.Windows.Forms.CheckBox()
        Me.ChkSAll = New System.Windows.Forms.CheckBox()
        Me.GRB2 = New System.Windows.Forms.Panel()
        Me.ChkDelvryDoc = New System.Windows.Forms.CheckBox()
        Me.ChkReceiptDoc = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.Chk = New System.Windows.Forms.CheckBox()
        Me.ChkReCreditPur = New System.Windows.Forms.CheckBox()
        Me.ChkReCashPur = New System.Windows.Forms.CheckBox()
        Me.ChkCreditPur = New System.Windows.Forms.CheckBox()
        Me.ChkCashPur = New System.Windows.Forms.CheckBox()
        Me.ChkReCreditSales = New System.Windows.Forms.CheckBox()
        Me.ChkReCashSales = New System.Windows.Forms.CheckBox()
        Me.RdAll = New System.Windows.Forms.RadioButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Chk02 = New System.Windows.Forms.CheckBox()
        Me.BtnItmSearch = New System.Windows.Forms.Button()
        Me.CmbItmName = New System.Windows.Forms.ComboBox()
        Me.TxtItmNo = New System.Windows.Forms.TextBox()
        Me.Chk01 = New System.Windows.Forms.CheckBox()
        Me.BtnAccSearch = New System.Windows.Forms.Button()
        Me.CmbCustName = New System.Windows.Forms.ComboBox()
        Me.TxtCustNo = New System.Windows.Forms.TextBox()
        Me.B4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ChkAllLocs = New System.Windows.Forms.CheckBox()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.BtnIARep = New System.Windows.Forms.Button()
        Me.TxtSqlCond = New System.Windows.Forms.TextBox()
        Me.BtnCond = New System.Windows.Forms.Button()
        Me.ChkCond = New System.Windows.Forms.CheckBox()
        Me.GRB2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MskTo
        '
        Me.MskTo.Location = New System.Drawing.Point(16, 50)
        Me.MskTo.Mask = "00 /00 /0000"
        Me.MskTo.Name = "MskTo"
        Me.MskTo.Size = New System.Drawing.Size(86, 23)
        Me.MskTo.TabIndex = 4
        Me.MskTo.ValidatingType = GetType(Date)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(554, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(249, 22)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "اختــر السنــدات المطــلوبة"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTo
        '
        Me.LblTo.AutoSize = True
        Me.LblTo.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.LblTo.Location = New System.Drawing.Point(108, 51)
        Me.LblTo.Name = "LblTo"
        Me.LblTo.Size = New System.Drawing.Size(31, 18)
        Me.LblTo.TabIndex = 3
        Me.LblTo.Text = "الي"
        '
        'MskFrom
        '
        Me.MskFrom.Location = New System.Drawing.Point(145, 50)
        Me.MskFrom.Mask = "00 /00 /0000"
        Me.MskFrom.Name = "MskFrom"
        Me.MskFrom.Size = New System.Drawing.Size(88, 23)
        Me.MskFrom.TabIndex = 2
        Me.MskFrom.ValidatingType = GetType(Date)
        '
        'ChkCashSales
        '
        Me.ChkCashSales.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkCashSales.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCashSales.Location = New System.Drawing.Point(81, 7)
        Me.ChkCashSales.Name = "ChkCashSales"
        Me.ChkCashSales.Size = New System.Drawing.Size(157, 22)
        Me.ChkCashSales.TabIndex = 25
        Me.ChkCashSales.Text = "مبيعات نقدية "
        Me.ChkCashSales.UseVisualStyleBackColor = False
        '
        'RdInd
        '
        Me.RdInd.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdInd.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.RdInd.Location = New System.Drawing.Point(241, 51)
        Me.RdInd.Name = "RdInd"
        Me.RdInd.Size = New System.Drawing.Size(114, 22)
        Me.RdInd.TabIndex = 1
        Me.RdInd.TabStop = True
        Me.RdInd.Text = "فترة جزئية من "
        Me.RdInd.UseVisualStyleBackColor = False
        '
        'ChkCreditSales
        '
        Me.ChkCreditSales.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkCreditSales.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCreditSales.Location = New System.Drawing.Point(81, 31)
        Me.ChkCreditSales.Name = "ChkCreditSales"
        Me.ChkCreditSales.Size = New System.Drawing.Size(157, 22)
        Me.ChkCreditSales.TabIndex = 26
        Me.ChkCreditSales.Text = "مبيعات اجله"
        Me.ChkCreditSales.UseVisualStyleBackColor = False
        '
        'ChkSAll
        '
        Me.ChkSAll.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ChkSAll.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ChkSAll.Location = New System.Drawing.Point(554, 365)
        Me.ChkSAll.Name = "ChkSAll"
        Me.ChkSAll.Size = New System.Drawing.Size(246, 21)
        Me.ChkSAll.TabIndex = 30
        Me.ChkSAll.Text = "اختيــــار الجميـــع"
        Me.ChkSAll.UseVisualStyleBackColor = False
        '
        'GRB2
        '
        Me.GRB2.AutoScroll = True
        Me.GRB2.Controls.Add(Me.ChkDelvryDoc)
        Me.GRB2.Controls.Add(Me.ChkReceiptDoc)
        Me.GRB2.Controls.Add(Me.CheckBox8)
        Me.GRB2.Controls.Add(Me.Chk)
        Me.GRB2.Controls.Add(Me.ChkReCreditPur)
        Me.GRB2.Controls.Add(Me.ChkReCashPur)
        Me.GRB2.Controls.Add(Me.ChkCreditPur)
        Me.GRB2.Controls.Add(Me.ChkCashPur)
        Me.GRB2.Controls.Add(Me.ChkReCreditSales)
        Me.GRB2.Controls.Add(Me.ChkReCashSales)
        Me.GRB2.Controls.Add(Me.ChkCreditSales)
        Me.GRB2.Controls.Add(Me.ChkCashSales)
        Me.GRB2.Location = New System.Drawing.Point(554, 29)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(246, 330)
        Me.GRB2.TabIndex = 29
        '
        'ChkDelvryDoc
        '
        Me.ChkDelvryDoc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkDelvryDoc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDelvryDoc.Location = New System.Drawing.Point(81, 271)
        Me.ChkDelvryDoc.Name = "ChkDelvryDoc"
        Me.ChkDelvryDoc.Size = New System.Drawing.Size(157, 22)
        Me.ChkDelvryDoc.TabIndex = 37
        Me.ChkDelvryDoc.Text = "سند تسليم"
        Me.ChkDelvryDoc.UseVisualStyleBackColor = False
        '
        'ChkReceiptDoc
        '
        Me.ChkReceiptDoc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkReceiptDoc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkReceiptDoc.Location = New System.Drawing.Point(81, 247)
        Me.ChkReceiptDoc.Name = "ChkReceiptDoc"
        Me.ChkReceiptDoc.Size = New System.Drawing.Size(157, 22)
        Me.ChkReceiptDoc.TabIndex = 36
        Me.ChkReceiptDoc.Text = "سند استلام"
        Me.ChkReceiptDoc.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.Location = New System.Drawing.Point(81, 223)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(157, 22)
        Me.CheckBox8.TabIndex = 35
        Me.CheckBox8.Text = "فاتورة الاستلام"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'Chk
        '
        Me.Chk.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chk.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk.Location = New System.Drawing.Point(81, 199)
        Me.Chk.Name = "Chk"
        Me.Chk.Size = New System.Drawing.Size(157, 22)
        Me.Chk.TabIndex = 34
        Me.Chk.Text = "فاتورة الصرف"
        Me.Chk.UseVisualStyleBackColor = False
        '
        'ChkReCreditPur
        '
        Me.ChkReCreditPur.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkReCreditPur.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkReCreditPur.Location = New System.Drawing.Point(81, 175)
        Me.ChkReCreditPur.Name = "ChkReCreditPur"
        Me.ChkReCreditPur.Size = New System.Drawing.Size(157, 22)
        Me.ChkReCreditPur.TabIndex = 32
        Me.ChkReCreditPur.Text = "مرتجع مشتريات  اجل"
        Me.ChkReCreditPur.UseVisualStyleBackColor = False
        '
        'ChkReCashPur
        '
        Me.ChkReCashPur.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkReCashPur.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkReCashPur.Location = New System.Drawing.Point(81, 151)
        Me.ChkReCashPur.Name = "ChkReCashPur"
        Me.ChkReCashPur.Size = New System.Drawing.Size(157, 22)
        Me.ChkReCashPur.TabIndex = 31
        Me.ChkReCashPur.Text = "مرتجع مشتريات نقدي"
        Me.ChkReCashPur.UseVisualStyleBackColor = False
        '
        'ChkCreditPur
        '
        Me.ChkCreditPur.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkCreditPur.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCreditPur.Location = New System.Drawing.Point(81, 127)
        Me.ChkCreditPur.Name = "ChkCreditPur"
        Me.ChkCreditPur.Size = New System.Drawing.Size(157, 22)
        Me.ChkCreditPur.TabIndex = 30
        Me.ChkCreditPur.Text = "مشتريات اجله"
        Me.ChkCreditPur.UseVisualStyleBackColor = False
        '
        'ChkCashPur
        '
        Me.ChkCashPur.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkCashPur.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCashPur.Location = New System.Drawing.Point(81, 103)
        Me.ChkCashPur.Name = "ChkCashPur"
        Me.ChkCashPur.Size = New System.Drawing.Size(157, 22)
        Me.ChkCashPur.TabIndex = 29
        Me.ChkCashPur.Text = "مشتريات نقدية"
        Me.ChkCashPur.UseVisualStyleBackColor = False
        '
        'ChkReCreditSales
        '
        Me.ChkReCreditSales.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkReCreditSales.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkReCreditSales.Location = New System.Drawing.Point(81, 79)
        Me.ChkReCreditSales.Name = "ChkReCreditSales"
        Me.ChkReCreditSales.Size = New System.Drawing.Size(157, 22)
        Me.ChkReCreditSales.TabIndex = 28
        Me.ChkReCreditSales.Text = "مرتجع مبيعات اجل "
        Me.ChkReCreditSales.UseVisualStyleBackColor = False
        '
        'ChkReCashSales
        '
        Me.ChkReCashSales.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkReCashSales.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkReCashSales.Location = New System.Drawing.Point(81, 55)
        Me.ChkReCashSales.Name = "ChkReCashSales"
        Me.ChkReCashSales.Size = New System.Drawing.Size(157, 22)
        Me.ChkReCashSales.TabIndex = 27
        Me.ChkReCashSales.Text = "مرتجع  مبيعات نقدي"
        Me.ChkReCashSales.UseVisualStyleBackColor = False
        '
        'RdAll
        '
        Me.RdAll.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdAll.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.RdAll.Location = New System.Drawing.Point(241, 24)
        Me.RdAll.Name = "RdAll"
        Me.RdAll.Size = New System.Drawing.Size(114, 22)
        Me.RdAll.TabIndex = 0
        Me.RdAll.TabStop = True
        Me.RdAll.Text = "كامل الفترة "
        Me.RdAll.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtSqlCond)
        Me.GroupBox1.Controls.Add(Me.BtnCond)
        Me.GroupBox1.Controls.Add(Me.ChkCond)
        Me.GroupBox1.Controls.Add(Me.MskTo)
        Me.GroupBox1.Controls.Add(Me.LblTo)
        Me.GroupBox1.Controls.Add(Me.MskFrom)
        Me.GroupBox1.Controls.Add(Me.RdInd)
        Me.GroupBox1.Controls.Add(Me.RdAll)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(188, 105)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 80)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "2 - اختر الفترة الزمنية "
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(188, 198)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(305, 24)
        Me.Prg1.TabIndex = 33
        '
        'LinkLabel1
        '
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Underline)
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.Location = New System.Drawing.Point(499, 201)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LinkLabel1.Size = New System.Drawing.Size(44, 19)
        Me.LinkLabel1.TabIndex = 32
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Chk02)
        Me.GroupBox2.Controls.Add(Me.BtnItmSearch)
        Me.GroupBox2.Controls.Add(Me.CmbItmName)
        Me.GroupBox2.Controls.Add(Me.TxtItmNo)
        Me.GroupBox2.Controls.Add(Me.Chk01)
        Me.GroupBox2.Controls.Add(Me.BtnAccSearch)
        Me.GroupBox2.Controls.Add(Me.CmbCustName)
        Me.GroupBox2.Controls.Add(Me.TxtCustNo)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 20)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(536, 80)
        Me.GroupBox2.TabIndex = 34
        Me.GroupBox2.TabStop = False
        '
        'Chk02
        '
        Me.Chk02.BackColor = System.Drawing.Color.SkyBlue
        Me.Chk02.Location = New System.Drawing.Point(417, 49)
        Me.Chk02.Name = "Chk02"
        Me.Chk02.Size = New System.Drawing.Size(114, 25)
        Me.Chk02.TabIndex = 121
        Me.Chk02.Text = "اختر الصنف"
        Me.Chk02.UseVisualStyleBackColor = False
        '
        'BtnItmSearch
        '
        Me.BtnItmSearch.BackgroundImage = CType(resources.GetObject("BtnItmSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnItmSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnItmSearch.ImageIndex = 5
        Me.BtnItmSearch.Location = New System.Drawing.Point(2, 43)
        Me.BtnItmSearch.Name = "BtnItmSearch"
        Me.BtnItmSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnItmSearch.TabIndex = 120
        Me.BtnItmSearch.TabStop = False
        Me.BtnItmSearch.UseVisualStyleBackColor = True
        '
        'CmbItmName
        '
        Me.CmbItmName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbItmName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbItmName.Enabled = False
        Me.CmbItmName.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.CmbItmName.FormattingEnabled = True
        Me.CmbItmName.Location = New System.Drawing.Point(176, 49)
        Me.CmbItmName.Name = "CmbItmName"
        Me.CmbItmName.Size = New System.Drawing.Size(240, 24)
        Me.CmbItmName.TabIndex = 118
        '
        'TxtItmNo
        '
        Me.TxtItmNo.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.TxtItmNo.Location = New System.Drawing.Point(53, 49)
        Me.TxtItmNo.Name = "TxtItmNo"
        Me.TxtItmNo.ReadOnly = True
        Me.TxtItmNo.Size = New System.Drawing.Size(121, 24)
        Me.TxtItmNo.TabIndex = 119
        '
        'Chk01
        '
        Me.Chk01.BackColor = System.Drawing.Color.SkyBlue
        Me.Chk01.Location = New System.Drawing.Point(417, 15)
        Me.Chk01.Name = "Chk01"
        Me.Chk01.Size = New System.Drawing.Size(114, 25)
        Me.Chk01.TabIndex = 117
        Me.Chk01.Text = "اختر الحساب"
        Me.Chk01.UseVisualStyleBackColor = False
        '
        'BtnAccSearch
        '
        Me.BtnAccSearch.BackgroundImage = CType(resources.GetObject("BtnAccSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnAccSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAccSearch.ImageIndex = 5
        Me.BtnAccSearch.Location = New System.Drawing.Point(2, 10)
        Me.BtnAccSearch.Name = "BtnAccSearch"
        Me.BtnAccSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnAccSearch.TabIndex = 116
        Me.BtnAccSearch.TabStop = False
        Me.BtnAccSearch.UseVisualStyleBackColor = True
        '
        'CmbCustName
        '
        Me.CmbCustName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCustName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCustName.Enabled = False
        Me.CmbCustName.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.CmbCustName.FormattingEnabled = True
        Me.CmbCustName.Location = New System.Drawing.Point(176, 15)
        Me.CmbCustName.Name = "CmbCustName"
        Me.CmbCustName.Size = New System.Drawing.Size(240, 24)
        Me.CmbCustName.TabIndex = 113
        '
        'TxtCustNo
        '
        Me.TxtCustNo.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCustNo.Location = New System.Drawing.Point(53, 15)
        Me.TxtCustNo.Name = "TxtCustNo"
        Me.TxtCustNo.ReadOnly = True
        Me.TxtCustNo.Size = New System.Drawing.Size(121, 24)
        Me.TxtCustNo.TabIndex = 114
        '
        'B4
        '
        Me.B4.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.B4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.B4.Image = CType(resources.GetObject("B4.Image"), System.Drawing.Image)
        Me.B4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B4.Location = New System.Drawing.Point(122, 353)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(148, 33)
        Me.B4.TabIndex = 35
        Me.B4.Text = "مـوافق"
        Me.B4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B4.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(10, 353)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 33)
        Me.Button1.TabIndex = 36
        Me.Button1.Text = "الغاء الامر"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ChkAllLocs
        '
        Me.ChkAllLocs.Location = New System.Drawing.Point(9, 289)
        Me.ChkAllLocs.Name = "ChkAllLocs"
        Me.ChkAllLocs.Size = New System.Drawing.Size(173, 22)
        Me.ChkAllLocs.TabIndex = 37
        Me.ChkAllLocs.Text = "جميع المواقـع"
        Me.ChkAllLocs.UseVisualStyleBackColor = True
        '
        'GRB3
        '
        Me.GRB3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GRB3.Location = New System.Drawing.Point(11, 105)
        Me.GRB3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB3.Size = New System.Drawing.Size(171, 183)
        Me.GRB3.TabIndex = 38
        Me.GRB3.TabStop = False
        Me.GRB3.Text = "      المواقـــع      "
        '
        'BtnIARep
        '
        Me.BtnIARep.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnIARep.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnIARep.Image = CType(resources.GetObject("BtnIARep.Image"), System.Drawing.Image)
        Me.BtnIARep.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnIARep.Location = New System.Drawing.Point(276, 353)
        Me.BtnIARep.Name = "BtnIARep"
        Me.BtnIARep.Size = New System.Drawing.Size(148, 33)
        Me.BtnIARep.TabIndex = 39
        Me.BtnIARep.Text = "مـوافق"
        Me.BtnIARep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnIARep.UseVisualStyleBackColor = False
        '
        'TxtSqlCond
        '
        Me.TxtSqlCond.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtSqlCond.Location = New System.Drawing.Point(136, 15)
        Me.TxtSqlCond.Name = "TxtSqlCond"
        Me.TxtSqlCond.Size = New System.Drawing.Size(32, 24)
        Me.TxtSqlCond.TabIndex = 304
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
        Me.BtnCond.Location = New System.Drawing.Point(1, 9)
        Me.BtnCond.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnCond.Name = "BtnCond"
        Me.BtnCond.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnCond.Size = New System.Drawing.Size(32, 33)
        Me.BtnCond.TabIndex = 303
        Me.BtnCond.Tag = ""
        Me.BtnCond.UseVisualStyleBackColor = False
        '
        'ChkCond
        '
        Me.ChkCond.AutoSize = True
        Me.ChkCond.Location = New System.Drawing.Point(32, 17)
        Me.ChkCond.Name = "ChkCond"
        Me.ChkCond.Size = New System.Drawing.Size(101, 20)
        Me.ChkCond.TabIndex = 302
        Me.ChkCond.Text = "شروط اضافية "
        Me.ChkCond.UseVisualStyleBackColor = True
        '
        'Form81
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(806, 391)
        Me.Controls.Add(Me.BtnIARep)
        Me.Controls.Add(Me.ChkAllLocs)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.B4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Prg1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChkSAll)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form81"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form81"
        Me.GRB2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
