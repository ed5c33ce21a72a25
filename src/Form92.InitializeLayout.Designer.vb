Partial Class Form92
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form92))
        Me.TC1 = New System.Windows.Forms.TabControl()
        Me.TP1 = New System.Windows.Forms.TabPage()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.ChkRegType = New System.Windows.Forms.CheckBox()
        Me.CmbRegType = New System.Windows.Forms.ComboBox()
        Me.ChkOwnerType = New System.Windows.Forms.CheckBox()
        Me.ChkcarColor = New System.Windows.Forms.CheckBox()
        Me.ChkCarYear = New System.Windows.Forms.CheckBox()
        Me.ChkCarFactory = New System.Windows.Forms.CheckBox()
        Me.ChkCarModel = New System.Windows.Forms.CheckBox()
        Me.ChkCarType = New System.Windows.Forms.CheckBox()
        Me.CmbOwnerType = New System.Windows.Forms.ComboBox()
        Me.CmbcarColor = New System.Windows.Forms.ComboBox()
        Me.TxtCarYear = New System.Windows.Forms.TextBox()
        Me.CmbCarFactory = New System.Windows.Forms.ComboBox()
        Me.CmbCarModel = New System.Windows.Forms.ComboBox()
        Me.CmbCarType = New System.Windows.Forms.ComboBox()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.Lnk1 = New System.Windows.Forms.LinkLabel()
        Me.ChkAllLocs = New System.Windows.Forms.CheckBox()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.Btn01exit = New System.Windows.Forms.Button()
        Me.Btn01Exe = New System.Windows.Forms.Button()
        Me.GRB11 = New System.Windows.Forms.GroupBox()
        Me.MskTo = New System.Windows.Forms.MaskedTextBox()
        Me.LblTo = New System.Windows.Forms.Label()
        Me.MskFrom = New System.Windows.Forms.MaskedTextBox()
        Me.RdInd = New System.Windows.Forms.RadioButton()
        Me.RdAll = New System.Windows.Forms.RadioButton()
        Me.TxtSqlCond1 = New System.Windows.Forms.TextBox()
        Me.BtnCond1 = New System.Windows.Forms.Button()
        Me.ChkCond1 = New System.Windows.Forms.CheckBox()
        Me.TP2 = New System.Windows.Forms.TabPage()
        Me.PRG2 = New System.Windows.Forms.ProgressBar()
        Me.Lnk2 = New System.Windows.Forms.LinkLabel()
        Me.Btn02exit = New System.Windows.Forms.Button()
        Me.Btn02Exe = New System.Windows.Forms.Button()
        Me.لأٌلآ = New System.Windows.Forms.GroupBox()
        Me.Msk02To = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Msk02From = New System.Windows.Forms.MaskedTextBox()
        Me.Rd02Ind = New System.Windows.Forms.RadioButton()
        Me.GRB21 = New System.Windows.Forms.RadioButton()
        Me.TxtSqlCond2 = New System.Windows.Forms.TextBox()
        Me.BtnCond2 = New System.Windows.Forms.Button()
        Me.ChkCond2 = New System.Windows.Forms.CheckBox()
        Me.TP3 = New System.Windows.Forms.TabPage()
        Me.PRG3 = New System.Windows.Forms.ProgressBar()
        Me.Lnk3 = New System.Windows.Forms.LinkLabel()
        Me.Btn03exit = New System.Windows.Forms.Button()
        Me.Btn03Exe = New System.Windows.Forms.Button()
        Me.GRB31 = New System.Windows.Forms.GroupBox()
        Me.Msk03To = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Msk03From = New System.Windows.Forms.MaskedTextBox()
        Me.Rd03Ind = New System.Windows.Forms.RadioButton()
        Me.Rd03All = New System.Windows.Forms.RadioButton()
        Me.TxtSqlCond3 = New System.Windows.Forms.TextBox()
        Me.BtnCond3 = New System.Windows.Forms.Button()
        Me.ChkCond3 = New System.Windows.Forms.CheckBox()
        Me.TP4 = New System.Windows.Forms.TabPage()
        Me.PRG4 = New System.Windows.Forms.ProgressBar()
        Me.Lnk4 = New System.Windows.Forms.LinkLabel()
        Me.Btn04exit = New System.Windows.Forms.Button()
        Me.Btn04Exe = New System.Windows.Forms.Button()
        Me.GRB41 = New System.Windows.Forms.GroupBox()
        Me.Msk04To = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Msk04From = New System.Windows.Forms.MaskedTextBox()
        Me.Rd04Ind = New System.Windows.Forms.RadioButton()
        Me.Rd04All = New System.Windows.Forms.RadioButton()
        Me.TxtSqlCond4 = New System.Windows.Forms.TextBox()
        Me.BtnCond4 = New System.Windows.Forms.Button()
        Me.ChkCond4 = New System.Windows.Forms.CheckBox()
        Me.TP5 = New System.Windows.Forms.TabPage()
        Me.TxtSearchCard = New System.Windows.Forms.Button()
        Me.Txt03CustName = New System.Windows.Forms.TextBox()
        Me.TxtCardNo = New System.Windows.Forms.TextBox()
        Me.ChkMaintcard = New System.Windows.Forms.CheckBox()
        Me.Chk05EngName = New System.Windows.Forms.CheckBox()
        Me.Chk05TechName = New System.Windows.Forms.CheckBox()
        Me.Chk05EvtName = New System.Windows.Forms.CheckBox()
        Me.Cmb05EngName = New System.Windows.Forms.ComboBox()
        Me.Cmb05TechName = New System.Windows.Forms.ComboBox()
        Me.Cmb05Event = New System.Windows.Forms.ComboBox()
        Me.PRG5 = New System.Windows.Forms.ProgressBar()
        Me.Lnk5 = New System.Windows.Forms.LinkLabel()
        Me.Btn05exit = New System.Windows.Forms.Button()
        Me.Btn05Exe = New System.Windows.Forms.Button()
        Me.GRB51 = New System.Windows.Forms.GroupBox()
        Me.Msk05To = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Msk05From = New System.Windows.Forms.MaskedTextBox()
        Me.Rd05Ind = New System.Windows.Forms.RadioButton()
        Me.Rd05All = New System.Windows.Forms.RadioButton()
        Me.TxtSqlCond5 = New System.Windows.Forms.TextBox()
        Me.BtnCond5 = New System.Windows.Forms.Button()
        Me.ChkCond5 = New System.Windows.Forms.CheckBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TC1.SuspendLayout()
        Me.TP1.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.GRB11.SuspendLayout()
        Me.TP2.SuspendLayout()
        Me.لأٌلآ.SuspendLayout()
        Me.TP3.SuspendLayout()
        Me.GRB31.SuspendLayout()
        Me.TP4.SuspendLayout()
        Me.GRB41.SuspendLayout()
        Me.TP5.SuspendLayout()
        Me.GRB51.SuspendLayout()
        Me.SuspendLayout()
        '
        'TC1
        '
        Me.TC1.Controls.Add(Me.TP1)
        Me.TC1.Controls.Add(Me.TP2)
        Me.TC1.Controls.Add(Me.TP3)
        Me.TC1.Controls.Add(Me.TP4)
        Me.TC1.Controls.Add(Me.TP5)
        Me.TC1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC1.Location = New System.Drawing.Point(0, 0)
        Me.TC1.Name = "TC1"
        Me.TC1.RightToLeftLayout = True
        Me.TC1.SelectedIndex = 0
        Me.TC1.Size = New System.Drawing.Size(787, 402)
        Me.TC1.TabIndex = 0
        '
        'TP1
        '
        Me.TP1.Controls.Add(Me.GRB2)
        Me.TP1.Controls.Add(Me.Prg1)
        Me.TP1.Controls.Add(Me.Lnk1)
        Me.TP1.Controls.Add(Me.ChkAllLocs)
        Me.TP1.Controls.Add(Me.GRB3)
        Me.TP1.Controls.Add(Me.Btn01exit)
        Me.TP1.Controls.Add(Me.Btn01Exe)
        Me.TP1.Controls.Add(Me.GRB11)
        Me.TP1.Controls.Add(Me.TxtSqlCond1)
        Me.TP1.Controls.Add(Me.BtnCond1)
        Me.TP1.Controls.Add(Me.ChkCond1)
        Me.TP1.Location = New System.Drawing.Point(4, 22)
        Me.TP1.Name = "TP1"
        Me.TP1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP1.Size = New System.Drawing.Size(779, 376)
        Me.TP1.TabIndex = 0
        Me.TP1.Text = "تقرير بيانات السيارات "
        Me.TP1.UseVisualStyleBackColor = True
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.ChkRegType)
        Me.GRB2.Controls.Add(Me.CmbRegType)
        Me.GRB2.Controls.Add(Me.ChkOwnerType)
        Me.GRB2.Controls.Add(Me.ChkcarColor)
        Me.GRB2.Controls.Add(Me.ChkCarYear)
        Me.GRB2.Controls.Add(Me.ChkCarFactory)
        Me.GRB2.Controls.Add(Me.ChkCarModel)
        Me.GRB2.Controls.Add(Me.ChkCarType)
        Me.GRB2.Controls.Add(Me.CmbOwnerType)
        Me.GRB2.Controls.Add(Me.CmbcarColor)
        Me.GRB2.Controls.Add(Me.TxtCarYear)
        Me.GRB2.Controls.Add(Me.CmbCarFactory)
        Me.GRB2.Controls.Add(Me.CmbCarModel)
        Me.GRB2.Controls.Add(Me.CmbCarType)
        Me.GRB2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GRB2.Location = New System.Drawing.Point(306, 90)
        Me.GRB2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB2.Size = New System.Drawing.Size(466, 238)
        Me.GRB2.TabIndex = 329
        Me.GRB2.TabStop = False
        '
        'ChkRegType
        '
        Me.ChkRegType.AutoSize = True
        Me.ChkRegType.Location = New System.Drawing.Point(359, 207)
        Me.ChkRegType.Name = "ChkRegType"
        Me.ChkRegType.Size = New System.Drawing.Size(101, 21)
        Me.ChkRegType.TabIndex = 349
        Me.ChkRegType.Text = "نوع التسجيل"
        Me.ChkRegType.UseVisualStyleBackColor = True
        '
        'CmbRegType
        '
        Me.CmbRegType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbRegType.FormattingEnabled = True
        Me.CmbRegType.Location = New System.Drawing.Point(106, 206)
        Me.CmbRegType.Name = "CmbRegType"
        Me.CmbRegType.Size = New System.Drawing.Size(237, 24)
        Me.CmbRegType.TabIndex = 348
        '
        'ChkOwnerType
        '
        Me.ChkOwnerType.AutoSize = True
        Me.ChkOwnerType.Location = New System.Drawing.Point(366, 175)
        Me.ChkOwnerType.Name = "ChkOwnerType"
        Me.ChkOwnerType.Size = New System.Drawing.Size(94, 21)
        Me.ChkOwnerType.TabIndex = 346
        Me.ChkOwnerType.Text = "نوع الملكية "
        Me.ChkOwnerType.UseVisualStyleBackColor = True
        '
        'ChkcarColor
        '
        Me.ChkcarColor.AutoSize = True
        Me.ChkcarColor.Location = New System.Drawing.Point(406, 143)
        Me.ChkcarColor.Name = "ChkcarColor"
        Me.ChkcarColor.Size = New System.Drawing.Size(54, 21)
        Me.ChkcarColor.TabIndex = 345
        Me.ChkcarColor.Text = "اللون"
        Me.ChkcarColor.UseVisualStyleBackColor = True
        '
        'ChkCarYear
        '
        Me.ChkCarYear.AutoSize = True
        Me.ChkCarYear.Location = New System.Drawing.Point(371, 111)
        Me.ChkCarYear.Name = "ChkCarYear"
        Me.ChkCarYear.Size = New System.Drawing.Size(89, 21)
        Me.ChkCarYear.TabIndex = 344
        Me.ChkCarYear.Text = "سنة الصنع"
        Me.ChkCarYear.UseVisualStyleBackColor = True
        '
        'ChkCarFactory
        '
        Me.ChkCarFactory.AutoSize = True
        Me.ChkCarFactory.Location = New System.Drawing.Point(371, 79)
        Me.ChkCarFactory.Name = "ChkCarFactory"
        Me.ChkCarFactory.Size = New System.Drawing.Size(89, 21)
        Me.ChkCarFactory.TabIndex = 343
        Me.ChkCarFactory.Text = "مكان الصنع"
        Me.ChkCarFactory.UseVisualStyleBackColor = True
        '
        'ChkCarModel
        '
        Me.ChkCarModel.AutoSize = True
        Me.ChkCarModel.Location = New System.Drawing.Point(360, 47)
        Me.ChkCarModel.Name = "ChkCarModel"
        Me.ChkCarModel.Size = New System.Drawing.Size(100, 21)
        Me.ChkCarModel.TabIndex = 342
        Me.ChkCarModel.Text = "طراز المركبة "
        Me.ChkCarModel.UseVisualStyleBackColor = True
        '
        'ChkCarType
        '
        Me.ChkCarType.AutoSize = True
        Me.ChkCarType.Location = New System.Drawing.Point(355, 15)
        Me.ChkCarType.Name = "ChkCarType"
        Me.ChkCarType.Size = New System.Drawing.Size(105, 21)
        Me.ChkCarType.TabIndex = 341
        Me.ChkCarType.Text = "صانع السيارة "
        Me.ChkCarType.UseVisualStyleBackColor = True
        '
        'CmbOwnerType
        '
        Me.CmbOwnerType.FormattingEnabled = True
        Me.CmbOwnerType.Location = New System.Drawing.Point(211, 176)
        Me.CmbOwnerType.Name = "CmbOwnerType"
        Me.CmbOwnerType.Size = New System.Drawing.Size(132, 24)
        Me.CmbOwnerType.TabIndex = 340
        '
        'CmbcarColor
        '
        Me.CmbcarColor.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbcarColor.FormattingEnabled = True
        Me.CmbcarColor.Location = New System.Drawing.Point(231, 143)
        Me.CmbcarColor.Name = "CmbcarColor"
        Me.CmbcarColor.Size = New System.Drawing.Size(112, 24)
        Me.CmbcarColor.TabIndex = 338
        '
        'TxtCarYear
        '
        Me.TxtCarYear.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCarYear.Location = New System.Drawing.Point(228, 110)
        Me.TxtCarYear.Name = "TxtCarYear"
        Me.TxtCarYear.Size = New System.Drawing.Size(115, 24)
        Me.TxtCarYear.TabIndex = 335
        '
        'CmbCarFactory
        '
        Me.CmbCarFactory.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbCarFactory.FormattingEnabled = True
        Me.CmbCarFactory.Location = New System.Drawing.Point(81, 77)
        Me.CmbCarFactory.Name = "CmbCarFactory"
        Me.CmbCarFactory.Size = New System.Drawing.Size(262, 24)
        Me.CmbCarFactory.TabIndex = 334
        '
        'CmbCarModel
        '
        Me.CmbCarModel.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbCarModel.FormattingEnabled = True
        Me.CmbCarModel.Location = New System.Drawing.Point(81, 44)
        Me.CmbCarModel.Name = "CmbCarModel"
        Me.CmbCarModel.Size = New System.Drawing.Size(262, 24)
        Me.CmbCarModel.TabIndex = 332
        '
        'CmbCarType
        '
        Me.CmbCarType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCarType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCarType.FormattingEnabled = True
        Me.CmbCarType.Location = New System.Drawing.Point(80, 14)
        Me.CmbCarType.Name = "CmbCarType"
        Me.CmbCarType.Size = New System.Drawing.Size(263, 24)
        Me.CmbCarType.TabIndex = 331
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(281, 344)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(447, 24)
        Me.Prg1.TabIndex = 325
        '
        'Lnk1
        '
        Me.Lnk1.BackColor = System.Drawing.Color.Transparent
        Me.Lnk1.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Underline)
        Me.Lnk1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.Lnk1.Location = New System.Drawing.Point(729, 344)
        Me.Lnk1.Name = "Lnk1"
        Me.Lnk1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lnk1.Size = New System.Drawing.Size(44, 26)
        Me.Lnk1.TabIndex = 324
        Me.Lnk1.TabStop = True
        Me.Lnk1.Text = "0"
        Me.Lnk1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkAllLocs
        '
        Me.ChkAllLocs.Location = New System.Drawing.Point(5, 288)
        Me.ChkAllLocs.Name = "ChkAllLocs"
        Me.ChkAllLocs.Size = New System.Drawing.Size(147, 22)
        Me.ChkAllLocs.TabIndex = 323
        Me.ChkAllLocs.Text = "جميع المواقـع"
        Me.ChkAllLocs.UseVisualStyleBackColor = True
        '
        'GRB3
        '
        Me.GRB3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GRB3.Location = New System.Drawing.Point(5, 5)
        Me.GRB3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB3.Size = New System.Drawing.Size(147, 280)
        Me.GRB3.TabIndex = 322
        Me.GRB3.TabStop = False
        Me.GRB3.Text = "      المواقـــع      "
        '
        'Btn01exit
        '
        Me.Btn01exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn01exit.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn01exit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn01exit.ImageKey = "1482544701_Log Out.ico"
        Me.Btn01exit.Location = New System.Drawing.Point(5, 341)
        Me.Btn01exit.Name = "Btn01exit"
        Me.Btn01exit.Size = New System.Drawing.Size(104, 30)
        Me.Btn01exit.TabIndex = 321
        Me.Btn01exit.Text = "خـــــروج"
        Me.Btn01exit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn01exit.UseVisualStyleBackColor = False
        '
        'Btn01Exe
        '
        Me.Btn01Exe.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn01Exe.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn01Exe.Image = CType(resources.GetObject("Btn01Exe.Image"), System.Drawing.Image)
        Me.Btn01Exe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn01Exe.Location = New System.Drawing.Point(115, 341)
        Me.Btn01Exe.Name = "Btn01Exe"
        Me.Btn01Exe.Size = New System.Drawing.Size(160, 30)
        Me.Btn01Exe.TabIndex = 320
        Me.Btn01Exe.Text = "تنفيذ"
        Me.Btn01Exe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn01Exe.UseVisualStyleBackColor = False
        '
        'GRB11
        '
        Me.GRB11.Controls.Add(Me.MskTo)
        Me.GRB11.Controls.Add(Me.LblTo)
        Me.GRB11.Controls.Add(Me.MskFrom)
        Me.GRB11.Controls.Add(Me.RdInd)
        Me.GRB11.Controls.Add(Me.RdAll)
        Me.GRB11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRB11.Location = New System.Drawing.Point(306, 3)
        Me.GRB11.Name = "GRB11"
        Me.GRB11.Size = New System.Drawing.Size(466, 88)
        Me.GRB11.TabIndex = 301
        Me.GRB11.TabStop = False
        Me.GRB11.Text = "2 - اختر الفترة الزمنية  لتسجيل السياره"
        '
        'MskTo
        '
        Me.MskTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskTo.Location = New System.Drawing.Point(15, 56)
        Me.MskTo.Mask = "00 /00 /0000"
        Me.MskTo.Name = "MskTo"
        Me.MskTo.Size = New System.Drawing.Size(135, 23)
        Me.MskTo.TabIndex = 4
        Me.MskTo.ValidatingType = GetType(Date)
        '
        'LblTo
        '
        Me.LblTo.AutoSize = True
        Me.LblTo.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.LblTo.Location = New System.Drawing.Point(156, 57)
        Me.LblTo.Name = "LblTo"
        Me.LblTo.Size = New System.Drawing.Size(31, 18)
        Me.LblTo.TabIndex = 3
        Me.LblTo.Text = "الي"
        '
        'MskFrom
        '
        Me.MskFrom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskFrom.Location = New System.Drawing.Point(198, 56)
        Me.MskFrom.Mask = "00 /00 /0000"
        Me.MskFrom.Name = "MskFrom"
        Me.MskFrom.Size = New System.Drawing.Size(135, 23)
        Me.MskFrom.TabIndex = 2
        Me.MskFrom.ValidatingType = GetType(Date)
        '
        'RdInd
        '
        Me.RdInd.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdInd.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.RdInd.Location = New System.Drawing.Point(337, 57)
        Me.RdInd.Name = "RdInd"
        Me.RdInd.Size = New System.Drawing.Size(114, 22)
        Me.RdInd.TabIndex = 1
        Me.RdInd.TabStop = True
        Me.RdInd.Text = "فترة جزئية من "
        Me.RdInd.UseVisualStyleBackColor = False
        '
        'RdAll
        '
        Me.RdAll.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdAll.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.RdAll.Location = New System.Drawing.Point(245, 25)
        Me.RdAll.Name = "RdAll"
        Me.RdAll.Size = New System.Drawing.Size(206, 22)
        Me.RdAll.TabIndex = 0
        Me.RdAll.TabStop = True
        Me.RdAll.Text = "كامل الفترة "
        Me.RdAll.UseVisualStyleBackColor = False
        '
        'TxtSqlCond1
        '
        Me.TxtSqlCond1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtSqlCond1.Location = New System.Drawing.Point(157, 49)
        Me.TxtSqlCond1.Name = "TxtSqlCond1"
        Me.TxtSqlCond1.Size = New System.Drawing.Size(32, 24)
        Me.TxtSqlCond1.TabIndex = 300
        Me.TxtSqlCond1.Visible = False
        '
        'BtnCond1
        '
        Me.BtnCond1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnCond1.BackgroundImage = CType(resources.GetObject("BtnCond1.BackgroundImage"), System.Drawing.Image)
        Me.BtnCond1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCond1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnCond1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCond1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCond1.ImageKey = "Iconshock-Real-Vista-Text-Search-b.ico"
        Me.BtnCond1.Location = New System.Drawing.Point(157, 15)
        Me.BtnCond1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnCond1.Name = "BtnCond1"
        Me.BtnCond1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnCond1.Size = New System.Drawing.Size(32, 33)
        Me.BtnCond1.TabIndex = 299
        Me.BtnCond1.Tag = ""
        Me.BtnCond1.UseVisualStyleBackColor = False
        '
        'ChkCond1
        '
        Me.ChkCond1.AutoSize = True
        Me.ChkCond1.Location = New System.Drawing.Point(191, 23)
        Me.ChkCond1.Name = "ChkCond1"
        Me.ChkCond1.Size = New System.Drawing.Size(90, 17)
        Me.ChkCond1.TabIndex = 298
        Me.ChkCond1.Text = "شروط اضافية "
        Me.ChkCond1.UseVisualStyleBackColor = True
        '
        'TP2
        '
        Me.TP2.Controls.Add(Me.PRG2)
        Me.TP2.Controls.Add(Me.Lnk2)
        Me.TP2.Controls.Add(Me.Btn02exit)
        Me.TP2.Controls.Add(Me.Btn02Exe)
        Me.TP2.Controls.Add(Me.لأٌلآ)
        Me.TP2.Controls.Add(Me.TxtSqlCond2)
        Me.TP2.Controls.Add(Me.BtnCond2)
        Me.TP2.Controls.Add(Me.ChkCond2)
        Me.TP2.Location = New System.Drawing.Point(4, 22)
        Me.TP2.Name = "TP2"
        Me.TP2.Padding = New System.Windows.Forms.Padding(3)
        Me.TP2.Size = New System.Drawing.Size(779, 376)
        Me.TP2.TabIndex = 1
        Me.TP2.Text = "تقرير بيانات العملاء "
        Me.TP2.UseVisualStyleBackColor = True
        '
        'PRG2
        '
        Me.PRG2.Location = New System.Drawing.Point(281, 345)
        Me.PRG2.Name = "PRG2"
        Me.PRG2.Size = New System.Drawing.Size(447, 24)
        Me.PRG2.TabIndex = 333
        '
        'Lnk2
        '
        Me.Lnk2.BackColor = System.Drawing.Color.Transparent
        Me.Lnk2.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Underline)
        Me.Lnk2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.Lnk2.Location = New System.Drawing.Point(729, 345)
        Me.Lnk2.Name = "Lnk2"
        Me.Lnk2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lnk2.Size = New System.Drawing.Size(44, 26)
        Me.Lnk2.TabIndex = 332
        Me.Lnk2.TabStop = True
        Me.Lnk2.Text = "0"
        Me.Lnk2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn02exit
        '
        Me.Btn02exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn02exit.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn02exit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn02exit.ImageKey = "1482544701_Log Out.ico"
        Me.Btn02exit.Location = New System.Drawing.Point(5, 342)
        Me.Btn02exit.Name = "Btn02exit"
        Me.Btn02exit.Size = New System.Drawing.Size(104, 30)
        Me.Btn02exit.TabIndex = 331
        Me.Btn02exit.Text = "خـــــروج"
        Me.Btn02exit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn02exit.UseVisualStyleBackColor = False
        '
        'Btn02Exe
        '
        Me.Btn02Exe.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn02Exe.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn02Exe.Image = CType(resources.GetObject("Btn02Exe.Image"), System.Drawing.Image)
        Me.Btn02Exe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn02Exe.Location = New System.Drawing.Point(115, 342)
        Me.Btn02Exe.Name = "Btn02Exe"
        Me.Btn02Exe.Size = New System.Drawing.Size(160, 30)
        Me.Btn02Exe.TabIndex = 330
        Me.Btn02Exe.Text = "تنفيذ"
        Me.Btn02Exe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn02Exe.UseVisualStyleBackColor = False
        '
        'لأٌلآ
        '
        Me.لأٌلآ.Controls.Add(Me.Msk02To)
        Me.لأٌلآ.Controls.Add(Me.Label1)
        Me.لأٌلآ.Controls.Add(Me.Msk02From)
        Me.لأٌلآ.Controls.Add(Me.Rd02Ind)
        Me.لأٌلآ.Controls.Add(Me.GRB21)
        Me.لأٌلآ.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.لأٌلآ.Location = New System.Drawing.Point(306, 4)
        Me.لأٌلآ.Name = "لأٌلآ"
        Me.لأٌلآ.Size = New System.Drawing.Size(466, 88)
        Me.لأٌلآ.TabIndex = 329
        Me.لأٌلآ.TabStop = False
        Me.لأٌلآ.Text = "2 - اختر الفترة الزمنية  لتسجيل العميل"
        '
        'Msk02To
        '
        Me.Msk02To.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk02To.Location = New System.Drawing.Point(15, 56)
        Me.Msk02To.Mask = "00 /00 /0000"
        Me.Msk02To.Name = "Msk02To"
        Me.Msk02To.Size = New System.Drawing.Size(135, 23)
        Me.Msk02To.TabIndex = 4
        Me.Msk02To.ValidatingType = GetType(Date)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Label1.Location = New System.Drawing.Point(156, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "الي"
        '
        'Msk02From
        '
        Me.Msk02From.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk02From.Location = New System.Drawing.Point(198, 56)
        Me.Msk02From.Mask = "00 /00 /0000"
        Me.Msk02From.Name = "Msk02From"
        Me.Msk02From.Size = New System.Drawing.Size(135, 23)
        Me.Msk02From.TabIndex = 2
        Me.Msk02From.ValidatingType = GetType(Date)
        '
        'Rd02Ind
        '
        Me.Rd02Ind.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Rd02Ind.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Rd02Ind.Location = New System.Drawing.Point(337, 57)
        Me.Rd02Ind.Name = "Rd02Ind"
        Me.Rd02Ind.Size = New System.Drawing.Size(114, 22)
        Me.Rd02Ind.TabIndex = 1
        Me.Rd02Ind.TabStop = True
        Me.Rd02Ind.Text = "فترة جزئية من "
        Me.Rd02Ind.UseVisualStyleBackColor = False
        '
        'GRB21
        '
        Me.GRB21.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GRB21.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GRB21.Location = New System.Drawing.Point(245, 25)
        Me.GRB21.Name = "GRB21"
        Me.GRB21.Size = New System.Drawing.Size(206, 22)
        Me.GRB21.TabIndex = 0
        Me.GRB21.TabStop = True
        Me.GRB21.Text = "كامل بيانات العملاء"
        Me.GRB21.UseVisualStyleBackColor = False
        '
        'TxtSqlCond2
        '
        Me.TxtSqlCond2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtSqlCond2.Location = New System.Drawing.Point(5, 39)
        Me.TxtSqlCond2.Name = "TxtSqlCond2"
        Me.TxtSqlCond2.Size = New System.Drawing.Size(32, 24)
        Me.TxtSqlCond2.TabIndex = 328
        Me.TxtSqlCond2.Visible = False
        '
        'BtnCond2
        '
        Me.BtnCond2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnCond2.BackgroundImage = CType(resources.GetObject("BtnCond2.BackgroundImage"), System.Drawing.Image)
        Me.BtnCond2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCond2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnCond2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCond2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCond2.ImageKey = "Iconshock-Real-Vista-Text-Search-b.ico"
        Me.BtnCond2.Location = New System.Drawing.Point(5, 5)
        Me.BtnCond2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnCond2.Name = "BtnCond2"
        Me.BtnCond2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnCond2.Size = New System.Drawing.Size(32, 33)
        Me.BtnCond2.TabIndex = 327
        Me.BtnCond2.Tag = ""
        Me.BtnCond2.UseVisualStyleBackColor = False
        '
        'ChkCond2
        '
        Me.ChkCond2.AutoSize = True
        Me.ChkCond2.Location = New System.Drawing.Point(39, 13)
        Me.ChkCond2.Name = "ChkCond2"
        Me.ChkCond2.Size = New System.Drawing.Size(90, 17)
        Me.ChkCond2.TabIndex = 326
        Me.ChkCond2.Text = "شروط اضافية "
        Me.ChkCond2.UseVisualStyleBackColor = True
        '
        'TP3
        '
        Me.TP3.Controls.Add(Me.PRG3)
        Me.TP3.Controls.Add(Me.Lnk3)
        Me.TP3.Controls.Add(Me.Btn03exit)
        Me.TP3.Controls.Add(Me.Btn03Exe)
        Me.TP3.Controls.Add(Me.GRB31)
        Me.TP3.Controls.Add(Me.TxtSqlCond3)
        Me.TP3.Controls.Add(Me.BtnCond3)
        Me.TP3.Controls.Add(Me.ChkCond3)
        Me.TP3.Location = New System.Drawing.Point(4, 22)
        Me.TP3.Name = "TP3"
        Me.TP3.Padding = New System.Windows.Forms.Padding(3)
        Me.TP3.Size = New System.Drawing.Size(779, 376)
        Me.TP3.TabIndex = 2
        Me.TP3.Text = "تقرير الاستقبال "
        Me.TP3.UseVisualStyleBackColor = True
        '
        'PRG3
        '
        Me.PRG3.Location = New System.Drawing.Point(281, 345)
        Me.PRG3.Name = "PRG3"
        Me.PRG3.Size = New System.Drawing.Size(447, 24)
        Me.PRG3.TabIndex = 341
        '
        'Lnk3
        '
        Me.Lnk3.BackColor = System.Drawing.Color.Transparent
        Me.Lnk3.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Underline)
        Me.Lnk3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.Lnk3.Location = New System.Drawing.Point(729, 345)
        Me.Lnk3.Name = "Lnk3"
        Me.Lnk3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lnk3.Size = New System.Drawing.Size(44, 26)
        Me.Lnk3.TabIndex = 340
        Me.Lnk3.TabStop = True
        Me.Lnk3.Text = "0"
        Me.Lnk3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn03exit
        '
        Me.Btn03exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn03exit.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn03exit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn03exit.ImageKey = "1482544701_Log Out.ico"
        Me.Btn03exit.Location = New System.Drawing.Point(5, 342)
        Me.Btn03exit.Name = "Btn03exit"
        Me.Btn03exit.Size = New System.Drawing.Size(104, 30)
        Me.Btn03exit.TabIndex = 339
        Me.Btn03exit.Text = "خـــــروج"
        Me.Btn03exit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn03exit.UseVisualStyleBackColor = False
        '
        'Btn03Exe
        '
        Me.Btn03Exe.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn03Exe.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn03Exe.Image = CType(resources.GetObject("Btn03Exe.Image"), System.Drawing.Image)
        Me.Btn03Exe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn03Exe.Location = New System.Drawing.Point(115, 342)
        Me.Btn03Exe.Name = "Btn03Exe"
        Me.Btn03Exe.Size = New System.Drawing.Size(160, 30)
        Me.Btn03Exe.TabIndex = 338
        Me.Btn03Exe.Text = "تنفيذ"
        Me.Btn03Exe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn03Exe.UseVisualStyleBackColor = False
        '
        'GRB31
        '
        Me.GRB31.Controls.Add(Me.Msk03To)
        Me.GRB31.Controls.Add(Me.Label2)
        Me.GRB31.Controls.Add(Me.Msk03From)
        Me.GRB31.Controls.Add(Me.Rd03Ind)
        Me.GRB31.Controls.Add(Me.Rd03All)
        Me.GRB31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRB31.Location = New System.Drawing.Point(306, 4)
        Me.GRB31.Name = "GRB31"
        Me.GRB31.Size = New System.Drawing.Size(466, 88)
        Me.GRB31.TabIndex = 337
        Me.GRB31.TabStop = False
        Me.GRB31.Text = "2 - اختر الفترة الزمنية  لتسجيل العميل"
        '
        'Msk03To
        '
        Me.Msk03To.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk03To.Location = New System.Drawing.Point(15, 56)
        Me.Msk03To.Mask = "00 /00 /0000"
        Me.Msk03To.Name = "Msk03To"
        Me.Msk03To.Size = New System.Drawing.Size(135, 23)
        Me.Msk03To.TabIndex = 4
        Me.Msk03To.ValidatingType = GetType(Date)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Label2.Location = New System.Drawing.Point(156, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "الي"
        '
        'Msk03From
        '
        Me.Msk03From.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk03From.Location = New System.Drawing.Point(198, 56)
        Me.Msk03From.Mask = "00 /00 /0000"
        Me.Msk03From.Name = "Msk03From"
        Me.Msk03From.Size = New System.Drawing.Size(135, 23)
        Me.Msk03From.TabIndex = 2
        Me.Msk03From.ValidatingType = GetType(Date)
        '
        'Rd03Ind
        '
        Me.Rd03Ind.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Rd03Ind.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Rd03Ind.Location = New System.Drawing.Point(337, 57)
        Me.Rd03Ind.Name = "Rd03Ind"
        Me.Rd03Ind.Size = New System.Drawing.Size(114, 22)
        Me.Rd03Ind.TabIndex = 1
        Me.Rd03Ind.TabStop = True
        Me.Rd03Ind.Text = "فترة جزئية من "
        Me.Rd03Ind.UseVisualStyleBackColor = False
        '
        'Rd03All
        '
        Me.Rd03All.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Rd03All.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Rd03All.Location = New System.Drawing.Point(245, 25)
        Me.Rd03All.Name = "Rd03All"
        Me.Rd03All.Size = New System.Drawing.Size(206, 22)
        Me.Rd03All.TabIndex = 0
        Me.Rd03All.TabStop = True
        Me.Rd03All.Text = "كامل بيانات العملاء"
        Me.Rd03All.UseVisualStyleBackColor = False
        '
        'TxtSqlCond3
        '
        Me.TxtSqlCond3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtSqlCond3.Location = New System.Drawing.Point(5, 39)
        Me.TxtSqlCond3.Name = "TxtSqlCond3"
        Me.TxtSqlCond3.Size = New System.Drawing.Size(32, 24)
        Me.TxtSqlCond3.TabIndex = 336
        Me.TxtSqlCond3.Visible = False
        '
        'BtnCond3
        '
        Me.BtnCond3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnCond3.BackgroundImage = CType(resources.GetObject("BtnCond3.BackgroundImage"), System.Drawing.Image)
        Me.BtnCond3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCond3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnCond3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCond3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCond3.ImageKey = "Iconshock-Real-Vista-Text-Search-b.ico"
        Me.BtnCond3.Location = New System.Drawing.Point(5, 5)
        Me.BtnCond3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnCond3.Name = "BtnCond3"
        Me.BtnCond3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnCond3.Size = New System.Drawing.Size(32, 33)
        Me.BtnCond3.TabIndex = 335
        Me.BtnCond3.Tag = ""
        Me.BtnCond3.UseVisualStyleBackColor = False
        '
        'ChkCond3
        '
        Me.ChkCond3.AutoSize = True
        Me.ChkCond3.Location = New System.Drawing.Point(39, 13)
        Me.ChkCond3.Name = "ChkCond3"
        Me.ChkCond3.Size = New System.Drawing.Size(90, 17)
        Me.ChkCond3.TabIndex = 334
        Me.ChkCond3.Text = "شروط اضافية "
        Me.ChkCond3.UseVisualStyleBackColor = True
        '
        'TP4
        '
        Me.TP4.Controls.Add(Me.PRG4)
        Me.TP4.Controls.Add(Me.Lnk4)
        Me.TP4.Controls.Add(Me.Btn04exit)
        Me.TP4.Controls.Add(Me.Btn04Exe)
        Me.TP4.Controls.Add(Me.GRB41)
        Me.TP4.Controls.Add(Me.TxtSqlCond4)
        Me.TP4.Controls.Add(Me.BtnCond4)
        Me.TP4.Controls.Add(Me.ChkCond4)
        Me.TP4.Location = New System.Drawing.Point(4, 22)
        Me.TP4.Name = "TP4"
        Me.TP4.Padding = New System.Windows.Forms.Padding(3)
        Me.TP4.Size = New System.Drawing.Size(779, 376)
        Me.TP4.TabIndex = 3
        Me.TP4.Text = "تقرير طلب الصيانة "
        Me.TP4.UseVisualStyleBackColor = True
        '
        'PRG4
        '
        Me.PRG4.Location = New System.Drawing.Point(281, 345)
        Me.PRG4.Name = "PRG4"
        Me.PRG4.Size = New System.Drawing.Size(447, 24)
        Me.PRG4.TabIndex = 341
        '
        'Lnk4
        '
        Me.Lnk4.BackColor = System.Drawing.Color.Transparent
        Me.Lnk4.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Underline)
        Me.Lnk4.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.Lnk4.Location = New System.Drawing.Point(729, 345)
        Me.Lnk4.Name = "Lnk4"
        Me.Lnk4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lnk4.Size = New System.Drawing.Size(44, 26)
        Me.Lnk4.TabIndex = 340
        Me.Lnk4.TabStop = True
        Me.Lnk4.Text = "0"
        Me.Lnk4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn04exit
        '
        Me.Btn04exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn04exit.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn04exit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn04exit.ImageKey = "1482544701_Log Out.ico"
        Me.Btn04exit.Location = New System.Drawing.Point(5, 342)
        Me.Btn04exit.Name = "Btn04exit"
        Me.Btn04exit.Size = New System.Drawing.Size(104, 30)
        Me.Btn04exit.TabIndex = 339
        Me.Btn04exit.Text = "خـــــروج"
        Me.Btn04exit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn04exit.UseVisualStyleBackColor = False
        '
        'Btn04Exe
        '
        Me.Btn04Exe.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn04Exe.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn04Exe.Image = CType(resources.GetObject("Btn04Exe.Image"), System.Drawing.Image)
        Me.Btn04Exe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn04Exe.Location = New System.Drawing.Point(115, 342)
        Me.Btn04Exe.Name = "Btn04Exe"
        Me.Btn04Exe.Size = New System.Drawing.Size(160, 30)
        Me.Btn04Exe.TabIndex = 338
        Me.Btn04Exe.Text = "تنفيذ"
        Me.Btn04Exe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn04Exe.UseVisualStyleBackColor = False
        '
        'GRB41
        '
        Me.GRB41.Controls.Add(Me.Msk04To)
        Me.GRB41.Controls.Add(Me.Label3)
        Me.GRB41.Controls.Add(Me.Msk04From)
        Me.GRB41.Controls.Add(Me.Rd04Ind)
        Me.GRB41.Controls.Add(Me.Rd04All)
        Me.GRB41.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRB41.Location = New System.Drawing.Point(306, 4)
        Me.GRB41.Name = "GRB41"
        Me.GRB41.Size = New System.Drawing.Size(466, 88)
        Me.GRB41.TabIndex = 337
        Me.GRB41.TabStop = False
        Me.GRB41.Text = "2 - اختر الفترة الزمنية  لتسجيل العميل"
        '
        'Msk04To
        '
        Me.Msk04To.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk04To.Location = New System.Drawing.Point(15, 56)
        Me.Msk04To.Mask = "00 /00 /0000"
        Me.Msk04To.Name = "Msk04To"
        Me.Msk04To.Size = New System.Drawing.Size(135, 23)
        Me.Msk04To.TabIndex = 4
        Me.Msk04To.ValidatingType = GetType(Date)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Label3.Location = New System.Drawing.Point(156, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "الي"
        '
        'Msk04From
        '
        Me.Msk04From.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk04From.Location = New System.Drawing.Point(198, 56)
        Me.Msk04From.Mask = "00 /00 /0000"
        Me.Msk04From.Name = "Msk04From"
        Me.Msk04From.Size = New System.Drawing.Size(135, 23)
        Me.Msk04From.TabIndex = 2
        Me.Msk04From.ValidatingType = GetType(Date)
        '
        'Rd04Ind
        '
        Me.Rd04Ind.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Rd04Ind.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Rd04Ind.Location = New System.Drawing.Point(337, 57)
        Me.Rd04Ind.Name = "Rd04Ind"
        Me.Rd04Ind.Size = New System.Drawing.Size(114, 22)
        Me.Rd04Ind.TabIndex = 1
        Me.Rd04Ind.TabStop = True
        Me.Rd04Ind.Text = "فترة جزئية من "
        Me.Rd04Ind.UseVisualStyleBackColor = False
        '
        'Rd04All
        '
        Me.Rd04All.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Rd04All.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Rd04All.Location = New System.Drawing.Point(245, 25)
        Me.Rd04All.Name = "Rd04All"
        Me.Rd04All.Size = New System.Drawing.Size(206, 22)
        Me.Rd04All.TabIndex = 0
        Me.Rd04All.TabStop = True
        Me.Rd04All.Text = "كامل بيانات العملاء"
        Me.Rd04All.UseVisualStyleBackColor = False
        '
        'TxtSqlCond4
        '
        Me.TxtSqlCond4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtSqlCond4.Location = New System.Drawing.Point(5, 39)
        Me.TxtSqlCond4.Name = "TxtSqlCond4"
        Me.TxtSqlCond4.Size = New System.Drawing.Size(32, 24)
        Me.TxtSqlCond4.TabIndex = 336
        Me.TxtSqlCond4.Visible = False
        '
        'BtnCond4
        '
        Me.BtnCond4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnCond4.BackgroundImage = CType(resources.GetObject("BtnCond4.BackgroundImage"), System.Drawing.Image)
        Me.BtnCond4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCond4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnCond4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCond4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCond4.ImageKey = "Iconshock-Real-Vista-Text-Search-b.ico"
        Me.BtnCond4.Location = New System.Drawing.Point(5, 5)
        Me.BtnCond4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnCond4.Name = "BtnCond4"
        Me.BtnCond4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnCond4.Size = New System.Drawing.Size(32, 33)
        Me.BtnCond4.TabIndex = 335
        Me.BtnCond4.Tag = ""
        Me.BtnCond4.UseVisualStyleBackColor = False
        '
        'ChkCond4
        '
        Me.ChkCond4.AutoSize = True
        Me.ChkCond4.Location = New System.Drawing.Point(39, 13)
        Me.ChkCond4.Name = "ChkCond4"
        Me.ChkCond4.Size = New System.Drawing.Size(90, 17)
        Me.ChkCond4.TabIndex = 334
        Me.ChkCond4.Text = "شروط اضافية "
        Me.ChkCond4.UseVisualStyleBackColor = True
        '
        'TP5
        '
        Me.TP5.Controls.Add(Me.TxtSearchCard)
        Me.TP5.Controls.Add(Me.Txt03CustName)
        Me.TP5.Controls.Add(Me.TxtCardNo)
        Me.TP5.Controls.Add(Me.ChkMaintcard)
        Me.TP5.Controls.Add(Me.Chk05EngName)
        Me.TP5.Controls.Add(Me.Chk05TechName)
        Me.TP5.Controls.Add(Me.Chk05EvtName)
        Me.TP5.Controls.Add(Me.Cmb05EngName)
        Me.TP5.Controls.Add(Me.Cmb05TechName)
        Me.TP5.Controls.Add(Me.Cmb05Event)
        Me.TP5.Controls.Add(Me.PRG5)
        Me.TP5.Controls.Add(Me.Lnk5)
        Me.TP5.Controls.Add(Me.Btn05exit)
        Me.TP5.Controls.Add(Me.Btn05Exe)
        Me.TP5.Controls.Add(Me.GRB51)
        Me.TP5.Controls.Add(Me.TxtSqlCond5)
        Me.TP5.Controls.Add(Me.BtnCond5)
        Me.TP5.Controls.Add(Me.ChkCond5)
        Me.TP5.Location = New System.Drawing.Point(4, 22)
        Me.TP5.Name = "TP5"
        Me.TP5.Padding = New System.Windows.Forms.Padding(3)
        Me.TP5.Size = New System.Drawing.Size(779, 376)
        Me.TP5.TabIndex = 4
        Me.TP5.Text = "تقرير الاجراءات"
        Me.TP5.UseVisualStyleBackColor = True
        '
        'TxtSearchCard
        '
        Me.TxtSearchCard.ImageIndex = 7
        Me.TxtSearchCard.Location = New System.Drawing.Point(220, 95)
        Me.TxtSearchCard.Name = "TxtSearchCard"
        Me.TxtSearchCard.Size = New System.Drawing.Size(44, 32)
        Me.TxtSearchCard.TabIndex = 412
        Me.TxtSearchCard.TabStop = False
        Me.TxtSearchCard.UseVisualStyleBackColor = True
        '
        'Txt03CustName
        '
        Me.Txt03CustName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt03CustName.Location = New System.Drawing.Point(270, 99)
        Me.Txt03CustName.Name = "Txt03CustName"
        Me.Txt03CustName.Size = New System.Drawing.Size(291, 24)
        Me.Txt03CustName.TabIndex = 411
        '
        'TxtCardNo
        '
        Me.TxtCardNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCardNo.Location = New System.Drawing.Point(564, 99)
        Me.TxtCardNo.Name = "TxtCardNo"
        Me.TxtCardNo.Size = New System.Drawing.Size(107, 24)
        Me.TxtCardNo.TabIndex = 410
        '
        'ChkMaintcard
        '
        Me.ChkMaintcard.Location = New System.Drawing.Point(678, 100)
        Me.ChkMaintcard.Name = "ChkMaintcard"
        Me.ChkMaintcard.Size = New System.Drawing.Size(93, 24)
        Me.ChkMaintcard.TabIndex = 409
        Me.ChkMaintcard.Text = "كارت الصيانة "
        Me.ChkMaintcard.UseVisualStyleBackColor = True
        '
        'Chk05EngName
        '
        Me.Chk05EngName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chk05EngName.Location = New System.Drawing.Point(678, 187)
        Me.Chk05EngName.Name = "Chk05EngName"
        Me.Chk05EngName.Size = New System.Drawing.Size(93, 24)
        Me.Chk05EngName.TabIndex = 358
        Me.Chk05EngName.Text = "اختر المهندس"
        Me.Chk05EngName.UseVisualStyleBackColor = False
        '
        'Chk05TechName
        '
        Me.Chk05TechName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chk05TechName.Location = New System.Drawing.Point(678, 158)
        Me.Chk05TechName.Name = "Chk05TechName"
        Me.Chk05TechName.Size = New System.Drawing.Size(93, 24)
        Me.Chk05TechName.TabIndex = 357
        Me.Chk05TechName.Text = "اختر الفني "
        Me.Chk05TechName.UseVisualStyleBackColor = False
        '
        'Chk05EvtName
        '
        Me.Chk05EvtName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chk05EvtName.Location = New System.Drawing.Point(678, 129)
        Me.Chk05EvtName.Name = "Chk05EvtName"
        Me.Chk05EvtName.Size = New System.Drawing.Size(93, 24)
        Me.Chk05EvtName.TabIndex = 356
        Me.Chk05EvtName.Text = "الاجـراء"
        Me.Chk05EvtName.UseVisualStyleBackColor = False
        '
        'Cmb05EngName
        '
        Me.Cmb05EngName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb05EngName.FormattingEnabled = True
        Me.Cmb05EngName.Location = New System.Drawing.Point(539, 189)
        Me.Cmb05EngName.Name = "Cmb05EngName"
        Me.Cmb05EngName.Size = New System.Drawing.Size(132, 21)
        Me.Cmb05EngName.TabIndex = 355
        '
        'Cmb05TechName
        '
        Me.Cmb05TechName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb05TechName.FormattingEnabled = True
        Me.Cmb05TechName.Location = New System.Drawing.Point(539, 160)
        Me.Cmb05TechName.Name = "Cmb05TechName"
        Me.Cmb05TechName.Size = New System.Drawing.Size(132, 21)
        Me.Cmb05TechName.TabIndex = 354
        '
        'Cmb05Event
        '
        Me.Cmb05Event.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb05Event.FormattingEnabled = True
        Me.Cmb05Event.Location = New System.Drawing.Point(539, 131)
        Me.Cmb05Event.Name = "Cmb05Event"
        Me.Cmb05Event.Size = New System.Drawing.Size(132, 21)
        Me.Cmb05Event.TabIndex = 351
        '
        'PRG5
        '
        Me.PRG5.Location = New System.Drawing.Point(281, 345)
        Me.PRG5.Name = "PRG5"
        Me.PRG5.Size = New System.Drawing.Size(447, 24)
        Me.PRG5.TabIndex = 349
        '
        'Lnk5
        '
        Me.Lnk5.BackColor = System.Drawing.Color.Transparent
        Me.Lnk5.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Underline)
        Me.Lnk5.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.Lnk5.Location = New System.Drawing.Point(729, 345)
        Me.Lnk5.Name = "Lnk5"
        Me.Lnk5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lnk5.Size = New System.Drawing.Size(44, 26)
        Me.Lnk5.TabIndex = 348
        Me.Lnk5.TabStop = True
        Me.Lnk5.Text = "0"
        Me.Lnk5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn05exit
        '
        Me.Btn05exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn05exit.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn05exit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn05exit.ImageKey = "1482544701_Log Out.ico"
        Me.Btn05exit.Location = New System.Drawing.Point(5, 342)
        Me.Btn05exit.Name = "Btn05exit"
        Me.Btn05exit.Size = New System.Drawing.Size(104, 30)
        Me.Btn05exit.TabIndex = 347
        Me.Btn05exit.Text = "خـــــروج"
        Me.Btn05exit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn05exit.UseVisualStyleBackColor = False
        '
        'Btn05Exe
        '
        Me.Btn05Exe.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn05Exe.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn05Exe.Image = CType(resources.GetObject("Btn05Exe.Image"), System.Drawing.Image)
        Me.Btn05Exe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn05Exe.Location = New System.Drawing.Point(115, 342)
        Me.Btn05Exe.Name = "Btn05Exe"
        Me.Btn05Exe.Size = New System.Drawing.Size(160, 30)
        Me.Btn05Exe.TabIndex = 346
        Me.Btn05Exe.Text = "تنفيذ"
        Me.Btn05Exe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn05Exe.UseVisualStyleBackColor = False
        '
        'GRB51
        '
        Me.GRB51.Controls.Add(Me.Msk05To)
        Me.GRB51.Controls.Add(Me.Label4)
        Me.GRB51.Controls.Add(Me.Msk05From)
        Me.GRB51.Controls.Add(Me.Rd05Ind)
        Me.GRB51.Controls.Add(Me.Rd05All)
        Me.GRB51.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRB51.Location = New System.Drawing.Point(306, 4)
        Me.GRB51.Name = "GRB51"
        Me.GRB51.Size = New System.Drawing.Size(466, 88)
        Me.GRB51.TabIndex = 345
        Me.GRB51.TabStop = False
        Me.GRB51.Text = "2 - اختر الفترة الزمنية  لتسجيل الاجراء"
        '
        'Msk05To
        '
        Me.Msk05To.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk05To.Location = New System.Drawing.Point(15, 56)
        Me.Msk05To.Mask = "00 /00 /0000"
        Me.Msk05To.Name = "Msk05To"
        Me.Msk05To.Size = New System.Drawing.Size(135, 23)
        Me.Msk05To.TabIndex = 4
        Me.Msk05To.ValidatingType = GetType(Date)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Label4.Location = New System.Drawing.Point(156, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 18)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "الي"
        '
        'Msk05From
        '
        Me.Msk05From.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk05From.Location = New System.Drawing.Point(198, 56)
        Me.Msk05From.Mask = "00 /00 /0000"
        Me.Msk05From.Name = "Msk05From"
        Me.Msk05From.Size = New System.Drawing.Size(135, 23)
        Me.Msk05From.TabIndex = 2
        Me.Msk05From.ValidatingType = GetType(Date)
        '
        'Rd05Ind
        '
        Me.Rd05Ind.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Rd05Ind.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Rd05Ind.Location = New System.Drawing.Point(337, 57)
        Me.Rd05Ind.Name = "Rd05Ind"
        Me.Rd05Ind.Size = New System.Drawing.Size(114, 22)
        Me.Rd05Ind.TabIndex = 1
        Me.Rd05Ind.TabStop = True
        Me.Rd05Ind.Text = "فترة جزئية من "
        Me.Rd05Ind.UseVisualStyleBackColor = False
        '
        'Rd05All
        '
        Me.Rd05All.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Rd05All.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Rd05All.Location = New System.Drawing.Point(245, 25)
        Me.Rd05All.Name = "Rd05All"
        Me.Rd05All.Size = New System.Drawing.Size(206, 22)
        Me.Rd05All.TabIndex = 0
        Me.Rd05All.TabStop = True
        Me.Rd05All.Text = "كامل بيانات العملاء"
        Me.Rd05All.UseVisualStyleBackColor = False
        '
        'TxtSqlCond5
        '
        Me.TxtSqlCond5.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtSqlCond5.Location = New System.Drawing.Point(5, 39)
        Me.TxtSqlCond5.Name = "TxtSqlCond5"
        Me.TxtSqlCond5.Size = New System.Drawing.Size(32, 24)
        Me.TxtSqlCond5.TabIndex = 344
        Me.TxtSqlCond5.Visible = False
        '
        'BtnCond5
        '
        Me.BtnCond5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnCond5.BackgroundImage = CType(resources.GetObject("BtnCond5.BackgroundImage"), System.Drawing.Image)
        Me.BtnCond5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCond5.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnCond5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCond5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCond5.ImageKey = "Iconshock-Real-Vista-Text-Search-b.ico"
        Me.BtnCond5.Location = New System.Drawing.Point(5, 5)
        Me.BtnCond5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnCond5.Name = "BtnCond5"
        Me.BtnCond5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnCond5.Size = New System.Drawing.Size(32, 33)
        Me.BtnCond5.TabIndex = 343
        Me.BtnCond5.Tag = ""
        Me.BtnCond5.UseVisualStyleBackColor = False
        '
        'ChkCond5
        '
        Me.ChkCond5.AutoSize = True
        Me.ChkCond5.Location = New System.Drawing.Point(39, 13)
        Me.ChkCond5.Name = "ChkCond5"
        Me.ChkCond5.Size = New System.Drawing.Size(90, 17)
        Me.ChkCond5.TabIndex = 342
        Me.ChkCond5.Text = "شروط اضافية "
        Me.ChkCond5.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Kyo-Tux-Phuzion-Sign-Select.ico")
        Me.ImageList1.Images.SetKeyName(1, "ico_compstui0004.ico")
        Me.ImageList1.Images.SetKeyName(2, "Down01.bmp")
        Me.ImageList1.Images.SetKeyName(3, "ErrorPic01.jpg")
        Me.ImageList1.Images.SetKeyName(4, "Iconshock-Real-Vista-Text-Search-b.ico")
        Me.ImageList1.Images.SetKeyName(5, "sEARCH2.ico")
        Me.ImageList1.Images.SetKeyName(6, "Search_File01.ico")
        Me.ImageList1.Images.SetKeyName(7, "sEARCH2.ico")
        Me.ImageList1.Images.SetKeyName(8, "Execute.ico")
        Me.ImageList1.Images.SetKeyName(9, "Execute02.png")
        '
        'Form92
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(787, 402)
        Me.Controls.Add(Me.TC1)
        Me.Name = "Form92"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form92"
        Me.TC1.ResumeLayout(False)
        Me.TP1.ResumeLayout(False)
        Me.TP1.PerformLayout()
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.GRB11.ResumeLayout(False)
        Me.GRB11.PerformLayout()
        Me.TP2.ResumeLayout(False)
        Me.TP2.PerformLayout()
        Me.لأٌلآ.ResumeLayout(False)
        Me.لأٌلآ.PerformLayout()
        Me.TP3.ResumeLayout(False)
        Me.TP3.PerformLayout()
        Me.GRB31.ResumeLayout(False)
        Me.GRB31.PerformLayout()
        Me.TP4.ResumeLayout(False)
        Me.TP4.PerformLayout()
        Me.GRB41.ResumeLayout(False)
        Me.GRB41.PerformLayout()
        Me.TP5.ResumeLayout(False)
        Me.TP5.PerformLayout()
        Me.GRB51.ResumeLayout(False)
        Me.GRB51.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
