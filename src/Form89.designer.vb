Partial Class Form89
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form89))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TGV = New System.Windows.Forms.TextBox()
        Me.TxtOwnerNo = New System.Windows.Forms.TextBox()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.TxtCustMobileNo = New System.Windows.Forms.TextBox()
        Me.CmbOwnerType = New System.Windows.Forms.ComboBox()
        Me.BtnOwnerSearch = New System.Windows.Forms.Button()
        Me.TxtOwnerName = New System.Windows.Forms.ComboBox()
        Me.Lbldb2 = New System.Windows.Forms.Label()
        Me.Lbldb1 = New System.Windows.Forms.Label()
        Me.MskUTimeA = New System.Windows.Forms.MaskedTextBox()
        Me.TC1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CmbRegType = New System.Windows.Forms.ComboBox()
        Me.LblRegType = New System.Windows.Forms.Label()
        Me.MskPurDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCarCurrAmount = New System.Windows.Forms.TextBox()
        Me.TxtcarDep = New System.Windows.Forms.TextBox()
        Me.TxtMntnceName = New System.Windows.Forms.TextBox()
        Me.TxtPurAmount = New System.Windows.Forms.TextBox()
        Me.Txtnots = New System.Windows.Forms.TextBox()
        Me.Lblnots = New System.Windows.Forms.Label()
        Me.Txtref = New System.Windows.Forms.TextBox()
        Me.Lblref = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LblPriodIns = New System.Windows.Forms.Label()
        Me.TxtcardNotes01 = New System.Windows.Forms.TextBox()
        Me.MskCard01To = New System.Windows.Forms.MaskedTextBox()
        Me.MskCard01From = New System.Windows.Forms.MaskedTextBox()
        Me.CmbCardCity01 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TxtCustNo = New System.Windows.Forms.TextBox()
        Me.TxtCustName = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.MskOwnerDate = New System.Windows.Forms.MaskedTextBox()
        Me.CmbvehicleCase = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblOwnerDate = New System.Windows.Forms.Label()
        Me.LblVehicleCase = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtDocNo = New System.Windows.Forms.TextBox()
        Me.L1 = New System.Windows.Forms.Label()
        Me.CmbcarColor = New System.Windows.Forms.ComboBox()
        Me.CmbCarFactory = New System.Windows.Forms.ComboBox()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.CmbcarColor01 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbCarModel = New System.Windows.Forms.ComboBox()
        Me.TxtCarNotes01 = New System.Windows.Forms.TextBox()
        Me.TxtCarYear = New System.Windows.Forms.TextBox()
        Me.TxtLwhano = New System.Windows.Forms.TextBox()
        Me.Lblcr3 = New System.Windows.Forms.Label()
        Me.CmbCarType = New System.Windows.Forms.ComboBox()
        Me.Lblcr2 = New System.Windows.Forms.Label()
        Me.TxtShasiNo = New System.Windows.Forms.TextBox()
        Me.Lblcr1 = New System.Windows.Forms.Label()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.BtnImpData = New System.Windows.Forms.Button()
        Me.BDN = New System.Windows.Forms.Button()
        Me.BUP = New System.Windows.Forms.Button()
        Me.CmbDocNo = New System.Windows.Forms.ComboBox()
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.MskLicenseTo = New System.Windows.Forms.MaskedTextBox()
        Me.TxtLicenseNo = New System.Windows.Forms.TextBox()
        Me.TxtGregNo = New System.Windows.Forms.TextBox()
        Me.MskLicenseFrom = New System.Windows.Forms.MaskedTextBox()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnReview = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.Btnprint = New System.Windows.Forms.RadioButton()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.TxtLicenseNotes01 = New System.Windows.Forms.TextBox()
        Me.LblLand = New System.Windows.Forms.Label()
        Me.Lbl52 = New System.Windows.Forms.Label()
        Me.Lbl53 = New System.Windows.Forms.Label()
        Me.TxtEstUserNo = New System.Windows.Forms.TextBox()
        Me.CmbLicenseCity = New System.Windows.Forms.ComboBox()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.TxtEstUserName = New System.Windows.Forms.TextBox()
        Me.GRB5 = New System.Windows.Forms.GroupBox()
        Me.Lbl51 = New System.Windows.Forms.Label()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        Me.TxtInsuMan = New System.Windows.Forms.TextBox()
        Me.CombNoCopy01 = New System.Windows.Forms.ComboBox()
        Me.MskUDateA = New System.Windows.Forms.MaskedTextBox()
        Me.MskInsuFrom = New System.Windows.Forms.MaskedTextBox()
        Me.MskInsuTo = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl43 = New System.Windows.Forms.Label()
        Me.Lbldb3 = New System.Windows.Forms.Label()
        Me.GRB4 = New System.Windows.Forms.GroupBox()
        Me.CmbInsufactory = New System.Windows.Forms.ComboBox()
        Me.Lbl42 = New System.Windows.Forms.Label()
        Me.TxtPolicy = New System.Windows.Forms.TextBox()
        Me.Lbl41 = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReDesWindowTSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnAuthDrivePer = New System.Windows.Forms.Button()
        Me.GRB3.SuspendLayout()
        Me.TC1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.GRB1.SuspendLayout()
        Me.FLP1.SuspendLayout()
        Me.GRB5.SuspendLayout()
        Me.GRB4.SuspendLayout()
        Me.PopUpMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "up1.jpg")
        Me.ImageList1.Images.SetKeyName(1, "down.ico")
        Me.ImageList1.Images.SetKeyName(2, "ImpExp.ico")
        Me.ImageList1.Images.SetKeyName(3, "Search.ico")
        Me.ImageList1.Images.SetKeyName(4, "old_edit_find_replace.ico")
        Me.ImageList1.Images.SetKeyName(5, "SEARCH.ico")
        '
        'TGV
        '
        Me.TGV.BackColor = System.Drawing.Color.Yellow
        Me.TGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGV.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TGV.Location = New System.Drawing.Point(122, 43)
        Me.TGV.Name = "TGV"
        Me.TGV.Size = New System.Drawing.Size(110, 17)
        Me.TGV.TabIndex = 183
        Me.TGV.Visible = False
        '
        'TxtOwnerNo
        '
        Me.TxtOwnerNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtOwnerNo.Location = New System.Drawing.Point(339, 20)
        Me.TxtOwnerNo.Name = "TxtOwnerNo"
        Me.TxtOwnerNo.Size = New System.Drawing.Size(78, 24)
        Me.TxtOwnerNo.TabIndex = 72
        '
        'GRB3
        '
        Me.GRB3.Controls.Add(Me.TxtCustMobileNo)
        Me.GRB3.Controls.Add(Me.TxtOwnerNo)
        Me.GRB3.Controls.Add(Me.CmbOwnerType)
        Me.GRB3.Controls.Add(Me.BtnOwnerSearch)
        Me.GRB3.Controls.Add(Me.TxtOwnerName)
        Me.GRB3.Controls.Add(Me.Lbldb2)
        Me.GRB3.Controls.Add(Me.Lbldb1)
        Me.GRB3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GRB3.ForeColor = System.Drawing.Color.CadetBlue
        Me.GRB3.Location = New System.Drawing.Point(10, 235)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.Size = New System.Drawing.Size(789, 55)
        Me.GRB3.TabIndex = 186
        Me.GRB3.TabStop = False
        Me.GRB3.Text = "ملكية السيارة"
        '
        'TxtCustMobileNo
        '
        Me.TxtCustMobileNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustMobileNo.Location = New System.Drawing.Point(4, 20)
        Me.TxtCustMobileNo.Name = "TxtCustMobileNo"
        Me.TxtCustMobileNo.Size = New System.Drawing.Size(78, 24)
        Me.TxtCustMobileNo.TabIndex = 73
        '
        'CmbOwnerType
        '
        Me.CmbOwnerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOwnerType.FormattingEnabled = True
        Me.CmbOwnerType.Location = New System.Drawing.Point(548, 22)
        Me.CmbOwnerType.Name = "CmbOwnerType"
        Me.CmbOwnerType.Size = New System.Drawing.Size(132, 22)
        Me.CmbOwnerType.TabIndex = 71
        '
        'BtnOwnerSearch
        '
        Me.BtnOwnerSearch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnOwnerSearch.BackgroundImage = CType(resources.GetObject("BtnOwnerSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnOwnerSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnOwnerSearch.ImageKey = "sEARCH2.ico"
        Me.BtnOwnerSearch.Location = New System.Drawing.Point(83, 14)
        Me.BtnOwnerSearch.Name = "BtnOwnerSearch"
        Me.BtnOwnerSearch.Size = New System.Drawing.Size(29, 34)
        Me.BtnOwnerSearch.TabIndex = 70
        Me.BtnOwnerSearch.TabStop = False
        Me.BtnOwnerSearch.UseVisualStyleBackColor = False
        '
        'TxtOwnerName
        '
        Me.TxtOwnerName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TxtOwnerName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.TxtOwnerName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtOwnerName.FormattingEnabled = True
        Me.TxtOwnerName.Location = New System.Drawing.Point(112, 20)
        Me.TxtOwnerName.Name = "TxtOwnerName"
        Me.TxtOwnerName.Size = New System.Drawing.Size(225, 24)
        Me.TxtOwnerName.TabIndex = 65
        '
        'Lbldb2
        '
        Me.Lbldb2.BackColor = System.Drawing.Color.Snow
        Me.Lbldb2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lbldb2.ForeColor = System.Drawing.Color.Black
        Me.Lbldb2.Location = New System.Drawing.Point(685, 22)
        Me.Lbldb2.Name = "Lbldb2"
        Me.Lbldb2.Size = New System.Drawing.Size(92, 20)
        Me.Lbldb2.TabIndex = 2
        Me.Lbldb2.Text = "نوع الملكية *"
        '
        'Lbldb1
        '
        Me.Lbldb1.BackColor = System.Drawing.Color.Snow
        Me.Lbldb1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Lbldb1.ForeColor = System.Drawing.Color.Black
        Me.Lbldb1.Location = New System.Drawing.Point(423, 21)
        Me.Lbldb1.Name = "Lbldb1"
        Me.Lbldb1.Size = New System.Drawing.Size(92, 20)
        Me.Lbldb1.TabIndex = 0
        Me.Lbldb1.Text = "رقم/اسم المالك"
        '
        'MskUTimeA
        '
        Me.MskUTimeA.Location = New System.Drawing.Point(192, 577)
        Me.MskUTimeA.Mask = "00:00:00"
        Me.MskUTimeA.Name = "MskUTimeA"
        Me.MskUTimeA.Size = New System.Drawing.Size(56, 20)
        Me.MskUTimeA.TabIndex = 193
        Me.MskUTimeA.ValidatingType = GetType(Date)
        Me.MskUTimeA.Visible = False
        '
        'TC1
        '
        Me.TC1.Controls.Add(Me.TabPage1)
        Me.TC1.Controls.Add(Me.TabPage2)
        Me.TC1.Controls.Add(Me.TabPage3)
        Me.TC1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TC1.Location = New System.Drawing.Point(10, 428)
        Me.TC1.Name = "TC1"
        Me.TC1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TC1.RightToLeftLayout = True
        Me.TC1.SelectedIndex = 0
        Me.TC1.Size = New System.Drawing.Size(789, 150)
        Me.TC1.TabIndex = 196
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CmbRegType)
        Me.TabPage1.Controls.Add(Me.LblRegType)
        Me.TabPage1.Controls.Add(Me.MskPurDate)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TxtCarCurrAmount)
        Me.TabPage1.Controls.Add(Me.TxtcarDep)
        Me.TabPage1.Controls.Add(Me.TxtMntnceName)
        Me.TabPage1.Controls.Add(Me.TxtPurAmount)
        Me.TabPage1.Controls.Add(Me.Txtnots)
        Me.TabPage1.Controls.Add(Me.Lblnots)
        Me.TabPage1.Controls.Add(Me.Txtref)
        Me.TabPage1.Controls.Add(Me.Lblref)
        Me.TabPage1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(781, 121)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "معلــومــات اخـــري"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CmbRegType
        '
        Me.CmbRegType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRegType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbRegType.FormattingEnabled = True
        Me.CmbRegType.Location = New System.Drawing.Point(9, 6)
        Me.CmbRegType.Name = "CmbRegType"
        Me.CmbRegType.Size = New System.Drawing.Size(237, 24)
        Me.CmbRegType.TabIndex = 111
        '
        'LblRegType
        '
        Me.LblRegType.BackColor = System.Drawing.Color.Snow
        Me.LblRegType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblRegType.ForeColor = System.Drawing.Color.Black
        Me.LblRegType.Location = New System.Drawing.Point(260, 9)
        Me.LblRegType.Name = "LblRegType"
        Me.LblRegType.Size = New System.Drawing.Size(92, 20)
        Me.LblRegType.TabIndex = 110
        Me.LblRegType.Text = "نوع التسجيل"
        '
        'MskPurDate
        '
        Me.MskPurDate.Location = New System.Drawing.Point(365, 37)
        Me.MskPurDate.Mask = "00 /00 /0000"
        Me.MskPurDate.Name = "MskPurDate"
        Me.MskPurDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskPurDate.Size = New System.Drawing.Size(95, 24)
        Me.MskPurDate.TabIndex = 109
        Me.MskPurDate.ValidatingType = GetType(Date)
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Snow
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label10.Location = New System.Drawing.Point(462, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 20)
        Me.Label10.TabIndex = 108
        Me.Label10.Text = "تاريخ الشراء"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Snow
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label9.Location = New System.Drawing.Point(100, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 20)
        Me.Label9.TabIndex = 107
        Me.Label9.Text = "قيمة دفترية"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Snow
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label8.Location = New System.Drawing.Point(247, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 20)
        Me.Label8.TabIndex = 106
        Me.Label8.Text = " اهلاك سنوي %"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Snow
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label7.Location = New System.Drawing.Point(664, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 20)
        Me.Label7.TabIndex = 105
        Me.Label7.Text = "مبلغ الشراء"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Snow
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label6.Location = New System.Drawing.Point(664, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 20)
        Me.Label6.TabIndex = 104
        Me.Label6.Text = "ورشة الصيانة"
        '
        'TxtCarCurrAmount
        '
        Me.TxtCarCurrAmount.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCarCurrAmount.Location = New System.Drawing.Point(9, 36)
        Me.TxtCarCurrAmount.Name = "TxtCarCurrAmount"
        Me.TxtCarCurrAmount.Size = New System.Drawing.Size(89, 24)
        Me.TxtCarCurrAmount.TabIndex = 103
        '
        'TxtcarDep
        '
        Me.TxtcarDep.AcceptsTab = True
        Me.TxtcarDep.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtcarDep.Location = New System.Drawing.Point(197, 36)
        Me.TxtcarDep.Name = "TxtcarDep"
        Me.TxtcarDep.Size = New System.Drawing.Size(49, 24)
        Me.TxtcarDep.TabIndex = 102
        '
        'TxtMntnceName
        '
        Me.TxtMntnceName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtMntnceName.Location = New System.Drawing.Point(365, 7)
        Me.TxtMntnceName.Name = "TxtMntnceName"
        Me.TxtMntnceName.Size = New System.Drawing.Size(296, 24)
        Me.TxtMntnceName.TabIndex = 101
        '
        'TxtPurAmount
        '
        Me.TxtPurAmount.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtPurAmount.Location = New System.Drawing.Point(556, 35)
        Me.TxtPurAmount.Name = "TxtPurAmount"
        Me.TxtPurAmount.Size = New System.Drawing.Size(105, 24)
        Me.TxtPurAmount.TabIndex = 100
        '
        'Txtnots
        '
        Me.Txtnots.AcceptsTab = True
        Me.Txtnots.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtnots.Location = New System.Drawing.Point(105, 92)
        Me.Txtnots.Name = "Txtnots"
        Me.Txtnots.Size = New System.Drawing.Size(556, 24)
        Me.Txtnots.TabIndex = 99
        '
        'Lblnots
        '
        Me.Lblnots.BackColor = System.Drawing.Color.Snow
        Me.Lblnots.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lblnots.Location = New System.Drawing.Point(664, 92)
        Me.Lblnots.Name = "Lblnots"
        Me.Lblnots.Size = New System.Drawing.Size(106, 20)
        Me.Lblnots.TabIndex = 97
        Me.Lblnots.Text = "ملاحظــــات"
        '
        'Txtref
        '
        Me.Txtref.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtref.Location = New System.Drawing.Point(105, 65)
        Me.Txtref.Name = "Txtref"
        Me.Txtref.Size = New System.Drawing.Size(556, 24)
        Me.Txtref.TabIndex = 98
        '
        'Lblref
        '
        Me.Lblref.BackColor = System.Drawing.Color.Snow
        Me.Lblref.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lblref.Location = New System.Drawing.Point(664, 67)
        Me.Lblref.Name = "Lblref"
        Me.Lblref.Size = New System.Drawing.Size(106, 20)
        Me.Lblref.TabIndex = 96
        Me.Lblref.Text = "مرجع"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LblPriodIns)
        Me.TabPage2.Controls.Add(Me.TxtcardNotes01)
        Me.TabPage2.Controls.Add(Me.MskCard01To)
        Me.TabPage2.Controls.Add(Me.MskCard01From)
        Me.TabPage2.Controls.Add(Me.CmbCardCity01)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(781, 121)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "بطــــاقات السيــــاره"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LblPriodIns
        '
        Me.LblPriodIns.BackColor = System.Drawing.Color.Snow
        Me.LblPriodIns.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblPriodIns.ForeColor = System.Drawing.Color.Black
        Me.LblPriodIns.Location = New System.Drawing.Point(630, 32)
        Me.LblPriodIns.Name = "LblPriodIns"
        Me.LblPriodIns.Size = New System.Drawing.Size(144, 24)
        Me.LblPriodIns.TabIndex = 79
        Me.LblPriodIns.Text = "الفحص الدوري "
        '
        'TxtcardNotes01
        '
        Me.TxtcardNotes01.AcceptsTab = True
        Me.TxtcardNotes01.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtcardNotes01.Location = New System.Drawing.Point(6, 32)
        Me.TxtcardNotes01.Name = "TxtcardNotes01"
        Me.TxtcardNotes01.Size = New System.Drawing.Size(169, 24)
        Me.TxtcardNotes01.TabIndex = 78
        '
        'MskCard01To
        '
        Me.MskCard01To.Location = New System.Drawing.Point(181, 32)
        Me.MskCard01To.Mask = "00 /00 /0000"
        Me.MskCard01To.Name = "MskCard01To"
        Me.MskCard01To.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskCard01To.Size = New System.Drawing.Size(117, 23)
        Me.MskCard01To.TabIndex = 77
        Me.MskCard01To.ValidatingType = GetType(Date)
        '
        'MskCard01From
        '
        Me.MskCard01From.Location = New System.Drawing.Point(328, 32)
        Me.MskCard01From.Mask = "00 /00 /0000"
        Me.MskCard01From.Name = "MskCard01From"
        Me.MskCard01From.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskCard01From.Size = New System.Drawing.Size(117, 23)
        Me.MskCard01From.TabIndex = 76
        Me.MskCard01From.ValidatingType = GetType(Date)
        '
        'CmbCardCity01
        '
        Me.CmbCardCity01.FormattingEnabled = True
        Me.CmbCardCity01.Location = New System.Drawing.Point(476, 32)
        Me.CmbCardCity01.Name = "CmbCardCity01"
        Me.CmbCardCity01.Size = New System.Drawing.Size(148, 24)
        Me.CmbCardCity01.TabIndex = 74
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label11.Location = New System.Drawing.Point(5, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(772, 23)
        Me.Label11.TabIndex = 68
        Me.Label11.Text = "         البطـــــاقة                       مكان الاصـــــدار                تاريخ الاصد" & _
    "ار                    تاريخ الانتـــهاء                   ملاحظات             "
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.BtnAuthDrivePer)
        Me.TabPage3.Controls.Add(Me.TxtCustNo)
        Me.TabPage3.Controls.Add(Me.TxtCustName)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.MskOwnerDate)
        Me.TabPage3.Controls.Add(Me.CmbvehicleCase)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.LblOwnerDate)
        Me.TabPage3.Controls.Add(Me.LblVehicleCase)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(781, 121)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "معلومات # 2"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TxtCustNo
        '
        Me.TxtCustNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustNo.Location = New System.Drawing.Point(300, 8)
        Me.TxtCustNo.Name = "TxtCustNo"
        Me.TxtCustNo.Size = New System.Drawing.Size(78, 24)
        Me.TxtCustNo.TabIndex = 215
        '
        'TxtCustName
        '
        Me.TxtCustName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TxtCustName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.TxtCustName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustName.FormattingEnabled = True
        Me.TxtCustName.Location = New System.Drawing.Point(54, 8)
        Me.TxtCustName.Name = "TxtCustName"
        Me.TxtCustName.Size = New System.Drawing.Size(244, 24)
        Me.TxtCustName.TabIndex = 214
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Snow
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(384, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(109, 20)
        Me.Label13.TabIndex = 213
        Me.Label13.Text = "رقم/اسم المفوض"
        '
        'MskOwnerDate
        '
        Me.MskOwnerDate.Location = New System.Drawing.Point(529, 35)
        Me.MskOwnerDate.Mask = "00 /00 /0000"
        Me.MskOwnerDate.Name = "MskOwnerDate"
        Me.MskOwnerDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskOwnerDate.Size = New System.Drawing.Size(131, 23)
        Me.MskOwnerDate.TabIndex = 85
        Me.MskOwnerDate.ValidatingType = GetType(Date)
        '
        'CmbvehicleCase
        '
        Me.CmbvehicleCase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbvehicleCase.FormattingEnabled = True
        Me.CmbvehicleCase.Location = New System.Drawing.Point(529, 7)
        Me.CmbvehicleCase.Name = "CmbvehicleCase"
        Me.CmbvehicleCase.Size = New System.Drawing.Size(132, 24)
        Me.CmbvehicleCase.TabIndex = 84
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Snow
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(666, 63)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(106, 22)
        Me.Label17.TabIndex = 83
        Me.Label17.Text = "..."
        '
        'LblOwnerDate
        '
        Me.LblOwnerDate.BackColor = System.Drawing.Color.Snow
        Me.LblOwnerDate.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblOwnerDate.ForeColor = System.Drawing.Color.Black
        Me.LblOwnerDate.Location = New System.Drawing.Point(666, 35)
        Me.LblOwnerDate.Name = "LblOwnerDate"
        Me.LblOwnerDate.Size = New System.Drawing.Size(106, 22)
        Me.LblOwnerDate.TabIndex = 82
        Me.LblOwnerDate.Text = "تاريخ الملكية "
        '
        'LblVehicleCase
        '
        Me.LblVehicleCase.BackColor = System.Drawing.Color.Snow
        Me.LblVehicleCase.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblVehicleCase.ForeColor = System.Drawing.Color.Black
        Me.LblVehicleCase.Location = New System.Drawing.Point(666, 8)
        Me.LblVehicleCase.Name = "LblVehicleCase"
        Me.LblVehicleCase.Size = New System.Drawing.Size(106, 22)
        Me.LblVehicleCase.TabIndex = 81
        Me.LblVehicleCase.Text = "وضع المركبة"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Snow
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(666, 91)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(106, 22)
        Me.Label21.TabIndex = 79
        Me.Label21.Text = "..."
        '
        'TxtDocNo
        '
        Me.TxtDocNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDocNo.Location = New System.Drawing.Point(358, 13)
        Me.TxtDocNo.Name = "TxtDocNo"
        Me.TxtDocNo.Size = New System.Drawing.Size(107, 24)
        Me.TxtDocNo.TabIndex = 57
        '
        'L1
        '
        Me.L1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.L1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.L1.Location = New System.Drawing.Point(472, 13)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(119, 24)
        Me.L1.TabIndex = 0
        Me.L1.Text = "رقم السند"
        Me.L1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbcarColor
        '
        Me.CmbcarColor.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbcarColor.FormattingEnabled = True
        Me.CmbcarColor.Location = New System.Drawing.Point(15, 48)
        Me.CmbcarColor.Name = "CmbcarColor"
        Me.CmbcarColor.Size = New System.Drawing.Size(112, 24)
        Me.CmbcarColor.TabIndex = 73
        '
        'CmbCarFactory
        '
        Me.CmbCarFactory.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbCarFactory.FormattingEnabled = True
        Me.CmbCarFactory.Location = New System.Drawing.Point(417, 77)
        Me.CmbCarFactory.Name = "CmbCarFactory"
        Me.CmbCarFactory.Size = New System.Drawing.Size(262, 24)
        Me.CmbCarFactory.TabIndex = 72
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.CmbcarColor01)
        Me.GRB2.Controls.Add(Me.Label12)
        Me.GRB2.Controls.Add(Me.CmbcarColor)
        Me.GRB2.Controls.Add(Me.CmbCarFactory)
        Me.GRB2.Controls.Add(Me.Label5)
        Me.GRB2.Controls.Add(Me.Label4)
        Me.GRB2.Controls.Add(Me.Label3)
        Me.GRB2.Controls.Add(Me.Label2)
        Me.GRB2.Controls.Add(Me.Label1)
        Me.GRB2.Controls.Add(Me.CmbCarModel)
        Me.GRB2.Controls.Add(Me.TxtCarNotes01)
        Me.GRB2.Controls.Add(Me.TxtCarYear)
        Me.GRB2.Controls.Add(Me.TxtLwhano)
        Me.GRB2.Controls.Add(Me.Lblcr3)
        Me.GRB2.Controls.Add(Me.CmbCarType)
        Me.GRB2.Controls.Add(Me.Lblcr2)
        Me.GRB2.Controls.Add(Me.TxtShasiNo)
        Me.GRB2.Controls.Add(Me.Lblcr1)
        Me.GRB2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GRB2.ForeColor = System.Drawing.Color.CadetBlue
        Me.GRB2.Location = New System.Drawing.Point(11, 95)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(788, 138)
        Me.GRB2.TabIndex = 185
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "معلومــــات السيـــارة"
        '
        'CmbcarColor01
        '
        Me.CmbcarColor01.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbcarColor01.FormattingEnabled = True
        Me.CmbcarColor01.Location = New System.Drawing.Point(15, 78)
        Me.CmbcarColor01.Name = "CmbcarColor01"
        Me.CmbcarColor01.Size = New System.Drawing.Size(112, 24)
        Me.CmbcarColor01.TabIndex = 75
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Snow
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(133, 80)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 20)
        Me.Label12.TabIndex = 74
        Me.Label12.Text = "اللون/2"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Snow
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(687, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 20)
        Me.Label5.TabIndex = 71
        Me.Label5.Text = "مكان الصنع"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Snow
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(305, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 20)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "سنة الصنع"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Snow
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(133, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 20)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "اللون"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Snow
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(305, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "رقم اللوحة  *"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Snow
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(305, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 20)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "رقم الهيكل *"
        '
        'CmbCarModel
        '
        Me.CmbCarModel.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbCarModel.FormattingEnabled = True
        Me.CmbCarModel.Location = New System.Drawing.Point(416, 47)
        Me.CmbCarModel.Name = "CmbCarModel"
        Me.CmbCarModel.Size = New System.Drawing.Size(262, 24)
        Me.CmbCarModel.TabIndex = 66
        '
        'TxtCarNotes01
        '
        Me.TxtCarNotes01.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCarNotes01.Location = New System.Drawing.Point(15, 107)
        Me.TxtCarNotes01.Name = "TxtCarNotes01"
        Me.TxtCarNotes01.Size = New System.Drawing.Size(663, 24)
        Me.TxtCarNotes01.TabIndex = 64
        '
        'TxtCarYear
        '
        Me.TxtCarYear.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCarYear.Location = New System.Drawing.Point(184, 78)
        Me.TxtCarYear.Name = "TxtCarYear"
        Me.TxtCarYear.Size = New System.Drawing.Size(115, 24)
        Me.TxtCarYear.TabIndex = 63
        '
        'TxtLwhano
        '
        Me.TxtLwhano.AcceptsTab = True
        Me.TxtLwhano.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtLwhano.Location = New System.Drawing.Point(184, 48)
        Me.TxtLwhano.Name = "TxtLwhano"
        Me.TxtLwhano.Size = New System.Drawing.Size(115, 24)
        Me.TxtLwhano.TabIndex = 62
        '
        'Lblcr3
        '
        Me.Lblcr3.BackColor = System.Drawing.Color.Snow
        Me.Lblcr3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lblcr3.ForeColor = System.Drawing.Color.Black
        Me.Lblcr3.Location = New System.Drawing.Point(686, 108)
        Me.Lblcr3.Name = "Lblcr3"
        Me.Lblcr3.Size = New System.Drawing.Size(92, 20)
        Me.Lblcr3.TabIndex = 5
        Me.Lblcr3.Text = "ملاحظـــــات"
        '
        'CmbCarType
        '
        Me.CmbCarType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCarType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCarType.FormattingEnabled = True
        Me.CmbCarType.Location = New System.Drawing.Point(416, 19)
        Me.CmbCarType.Name = "CmbCarType"
        Me.CmbCarType.Size = New System.Drawing.Size(263, 22)
        Me.CmbCarType.TabIndex = 60
        '
        'Lblcr2
        '
        Me.Lblcr2.BackColor = System.Drawing.Color.Snow
        Me.Lblcr2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lblcr2.ForeColor = System.Drawing.Color.Black
        Me.Lblcr2.Location = New System.Drawing.Point(686, 48)
        Me.Lblcr2.Name = "Lblcr2"
        Me.Lblcr2.Size = New System.Drawing.Size(92, 20)
        Me.Lblcr2.TabIndex = 2
        Me.Lblcr2.Text = "طراز المركبة *"
        '
        'TxtShasiNo
        '
        Me.TxtShasiNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtShasiNo.Location = New System.Drawing.Point(15, 18)
        Me.TxtShasiNo.Name = "TxtShasiNo"
        Me.TxtShasiNo.Size = New System.Drawing.Size(284, 24)
        Me.TxtShasiNo.TabIndex = 61
        '
        'Lblcr1
        '
        Me.Lblcr1.BackColor = System.Drawing.Color.Snow
        Me.Lblcr1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lblcr1.ForeColor = System.Drawing.Color.Black
        Me.Lblcr1.Location = New System.Drawing.Point(685, 20)
        Me.Lblcr1.Name = "Lblcr1"
        Me.Lblcr1.Size = New System.Drawing.Size(92, 20)
        Me.Lblcr1.TabIndex = 0
        Me.Lblcr1.Text = "صانع السيارة "
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.BtnImpData)
        Me.GRB1.Controls.Add(Me.BDN)
        Me.GRB1.Controls.Add(Me.BUP)
        Me.GRB1.Controls.Add(Me.CmbDocNo)
        Me.GRB1.Controls.Add(Me.MskFDATE)
        Me.GRB1.Controls.Add(Me.Lbl2)
        Me.GRB1.Controls.Add(Me.TxtDocNo)
        Me.GRB1.Controls.Add(Me.L1)
        Me.GRB1.Controls.Add(Me.BtnSearch)
        Me.GRB1.Location = New System.Drawing.Point(205, 45)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(594, 44)
        Me.GRB1.TabIndex = 184
        Me.GRB1.TabStop = False
        '
        'BtnImpData
        '
        Me.BtnImpData.ImageIndex = 2
        Me.BtnImpData.ImageList = Me.ImageList1
        Me.BtnImpData.Location = New System.Drawing.Point(233, 7)
        Me.BtnImpData.Name = "BtnImpData"
        Me.BtnImpData.Size = New System.Drawing.Size(48, 34)
        Me.BtnImpData.TabIndex = 194
        Me.BtnImpData.TabStop = False
        Me.BtnImpData.UseVisualStyleBackColor = True
        '
        'BDN
        '
        Me.BDN.ImageIndex = 1
        Me.BDN.ImageList = Me.ImageList1
        Me.BDN.Location = New System.Drawing.Point(295, 7)
        Me.BDN.Name = "BDN"
        Me.BDN.Size = New System.Drawing.Size(29, 34)
        Me.BDN.TabIndex = 61
        Me.BDN.UseVisualStyleBackColor = True
        '
        'BUP
        '
        Me.BUP.ImageIndex = 0
        Me.BUP.ImageList = Me.ImageList1
        Me.BUP.Location = New System.Drawing.Point(323, 7)
        Me.BUP.Name = "BUP"
        Me.BUP.Size = New System.Drawing.Size(29, 34)
        Me.BUP.TabIndex = 60
        Me.BUP.UseVisualStyleBackColor = True
        '
        'CmbDocNo
        '
        Me.CmbDocNo.FormattingEnabled = True
        Me.CmbDocNo.Location = New System.Drawing.Point(358, 14)
        Me.CmbDocNo.Name = "CmbDocNo"
        Me.CmbDocNo.Size = New System.Drawing.Size(105, 21)
        Me.CmbDocNo.TabIndex = 58
        '
        'MskFDATE
        '
        Me.MskFDATE.Location = New System.Drawing.Point(27, 13)
        Me.MskFDATE.Mask = "00 /00 /0000"
        Me.MskFDATE.Name = "MskFDATE"
        Me.MskFDATE.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskFDATE.Size = New System.Drawing.Size(104, 20)
        Me.MskFDATE.TabIndex = 59
        Me.MskFDATE.ValidatingType = GetType(Date)
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lbl2.Location = New System.Drawing.Point(137, 12)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(103, 24)
        Me.Lbl2.TabIndex = 2
        Me.Lbl2.Tag = ""
        Me.Lbl2.Text = "تاريخ السند"
        Me.Lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSearch
        '
        Me.BtnSearch.ImageIndex = 4
        Me.BtnSearch.ImageList = Me.ImageList1
        Me.BtnSearch.Location = New System.Drawing.Point(245, 5)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnSearch.TabIndex = 193
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'MskLicenseTo
        '
        Me.MskLicenseTo.Location = New System.Drawing.Point(37, 74)
        Me.MskLicenseTo.Mask = "00 /00 /0000"
        Me.MskLicenseTo.Name = "MskLicenseTo"
        Me.MskLicenseTo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskLicenseTo.Size = New System.Drawing.Size(116, 22)
        Me.MskLicenseTo.TabIndex = 83
        Me.MskLicenseTo.ValidatingType = GetType(Date)
        '
        'TxtLicenseNo
        '
        Me.TxtLicenseNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtLicenseNo.Location = New System.Drawing.Point(37, 22)
        Me.TxtLicenseNo.Name = "TxtLicenseNo"
        Me.TxtLicenseNo.Size = New System.Drawing.Size(237, 24)
        Me.TxtLicenseNo.TabIndex = 73
        '
        'TxtGregNo
        '
        Me.TxtGregNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGregNo.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TxtGregNo.Location = New System.Drawing.Point(11, 62)
        Me.TxtGregNo.Name = "TxtGregNo"
        Me.TxtGregNo.ReadOnly = True
        Me.TxtGregNo.Size = New System.Drawing.Size(103, 27)
        Me.TxtGregNo.TabIndex = 190
        Me.TxtGregNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MskLicenseFrom
        '
        Me.MskLicenseFrom.Location = New System.Drawing.Point(157, 74)
        Me.MskLicenseFrom.Mask = "00 /00 /0000"
        Me.MskLicenseFrom.Name = "MskLicenseFrom"
        Me.MskLicenseFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskLicenseFrom.Size = New System.Drawing.Size(117, 22)
        Me.MskLicenseFrom.TabIndex = 82
        Me.MskLicenseFrom.ValidatingType = GetType(Date)
        '
        'FLP1
        '
        Me.FLP1.BackColor = System.Drawing.Color.LightBlue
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
        Me.FLP1.Size = New System.Drawing.Size(803, 49)
        Me.FLP1.TabIndex = 189
        '
        'BtnNew
        '
        Me.BtnNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnNew.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNew.Location = New System.Drawing.Point(686, 3)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(114, 40)
        Me.BtnNew.TabIndex = 90
        Me.BtnNew.Text = "جديد"
        Me.BtnNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnEdit
        '
        Me.BtnEdit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnEdit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEdit.Location = New System.Drawing.Point(572, 3)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(114, 40)
        Me.BtnEdit.TabIndex = 84
        Me.BtnEdit.Text = "  تعديل"
        Me.BtnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        Me.BtnDelete.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnDelete.AutoCheck = False
        Me.BtnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnDelete.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.Image = CType(resources.GetObject("BtnDelete.Image"), System.Drawing.Image)
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelete.Location = New System.Drawing.Point(458, 3)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(114, 40)
        Me.BtnDelete.TabIndex = 85
        Me.BtnDelete.Text = "  حــذف"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnReview
        '
        Me.BtnReview.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnReview.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnReview.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReview.Image = CType(resources.GetObject("BtnReview.Image"), System.Drawing.Image)
        Me.BtnReview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReview.Location = New System.Drawing.Point(344, 3)
        Me.BtnReview.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnReview.Name = "BtnReview"
        Me.BtnReview.Size = New System.Drawing.Size(114, 40)
        Me.BtnReview.TabIndex = 86
        Me.BtnReview.Text = "     مـراجعـة"
        Me.BtnReview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnReview.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(230, 3)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(114, 40)
        Me.BtnSave.TabIndex = 87
        Me.BtnSave.Text = "    حـــفظ"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'Btnprint
        '
        Me.Btnprint.Appearance = System.Windows.Forms.Appearance.Button
        Me.Btnprint.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btnprint.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnprint.Image = CType(resources.GetObject("Btnprint.Image"), System.Drawing.Image)
        Me.Btnprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnprint.Location = New System.Drawing.Point(116, 3)
        Me.Btnprint.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Btnprint.Name = "Btnprint"
        Me.Btnprint.Size = New System.Drawing.Size(114, 40)
        Me.Btnprint.TabIndex = 88
        Me.Btnprint.Text = "      طبـــاعة"
        Me.Btnprint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Btnprint.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnExit.AutoCheck = False
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(2, 3)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(114, 40)
        Me.BtnExit.TabIndex = 89
        Me.BtnExit.Text = "      خـــروج"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'TxtLicenseNotes01
        '
        Me.TxtLicenseNotes01.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtLicenseNotes01.Location = New System.Drawing.Point(37, 99)
        Me.TxtLicenseNotes01.Name = "TxtLicenseNotes01"
        Me.TxtLicenseNotes01.Size = New System.Drawing.Size(237, 24)
        Me.TxtLicenseNotes01.TabIndex = 80
        '
        'LblLand
        '
        Me.LblLand.BackColor = System.Drawing.Color.Snow
        Me.LblLand.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblLand.ForeColor = System.Drawing.Color.Black
        Me.LblLand.Location = New System.Drawing.Point(283, 101)
        Me.LblLand.Name = "LblLand"
        Me.LblLand.Size = New System.Drawing.Size(92, 20)
        Me.LblLand.TabIndex = 79
        Me.LblLand.Text = "ملاحظات"
        '
        'Lbl52
        '
        Me.Lbl52.BackColor = System.Drawing.Color.Snow
        Me.Lbl52.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lbl52.ForeColor = System.Drawing.Color.Black
        Me.Lbl52.Location = New System.Drawing.Point(283, 48)
        Me.Lbl52.Name = "Lbl52"
        Me.Lbl52.Size = New System.Drawing.Size(92, 20)
        Me.Lbl52.TabIndex = 2
        Me.Lbl52.Text = "مكان الاصدار"
        '
        'Lbl53
        '
        Me.Lbl53.BackColor = System.Drawing.Color.Snow
        Me.Lbl53.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lbl53.ForeColor = System.Drawing.Color.Black
        Me.Lbl53.Location = New System.Drawing.Point(283, 74)
        Me.Lbl53.Name = "Lbl53"
        Me.Lbl53.Size = New System.Drawing.Size(92, 20)
        Me.Lbl53.TabIndex = 5
        Me.Lbl53.Text = "صلاحية الرخصة"
        '
        'TxtEstUserNo
        '
        Me.TxtEstUserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserNo.Location = New System.Drawing.Point(144, 577)
        Me.TxtEstUserNo.Name = "TxtEstUserNo"
        Me.TxtEstUserNo.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserNo.TabIndex = 194
        Me.TxtEstUserNo.Visible = False
        '
        'CmbLicenseCity
        '
        Me.CmbLicenseCity.FormattingEnabled = True
        Me.CmbLicenseCity.Location = New System.Drawing.Point(37, 49)
        Me.CmbLicenseCity.Name = "CmbLicenseCity"
        Me.CmbLicenseCity.Size = New System.Drawing.Size(237, 22)
        Me.CmbLicenseCity.TabIndex = 76
        '
        'TxtEstUserName
        '
        Me.TxtEstUserName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserName.Location = New System.Drawing.Point(3, 577)
        Me.TxtEstUserName.Name = "TxtEstUserName"
        Me.TxtEstUserName.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserName.TabIndex = 195
        Me.TxtEstUserName.Visible = False
        '
        'GRB5
        '
        Me.GRB5.Controls.Add(Me.MskLicenseTo)
        Me.GRB5.Controls.Add(Me.MskLicenseFrom)
        Me.GRB5.Controls.Add(Me.TxtLicenseNo)
        Me.GRB5.Controls.Add(Me.TxtLicenseNotes01)
        Me.GRB5.Controls.Add(Me.LblLand)
        Me.GRB5.Controls.Add(Me.Lbl53)
        Me.GRB5.Controls.Add(Me.CmbLicenseCity)
        Me.GRB5.Controls.Add(Me.Lbl52)
        Me.GRB5.Controls.Add(Me.Lbl51)
        Me.GRB5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GRB5.ForeColor = System.Drawing.Color.CadetBlue
        Me.GRB5.Location = New System.Drawing.Point(11, 294)
        Me.GRB5.Name = "GRB5"
        Me.GRB5.Size = New System.Drawing.Size(390, 128)
        Me.GRB5.TabIndex = 188
        Me.GRB5.TabStop = False
        Me.GRB5.Text = "معلومات الاستمارة "
        '
        'Lbl51
        '
        Me.Lbl51.BackColor = System.Drawing.Color.Snow
        Me.Lbl51.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lbl51.ForeColor = System.Drawing.Color.Black
        Me.Lbl51.Location = New System.Drawing.Point(283, 23)
        Me.Lbl51.Name = "Lbl51"
        Me.Lbl51.Size = New System.Drawing.Size(92, 20)
        Me.Lbl51.TabIndex = 0
        Me.Lbl51.Text = "رقم تسلسلي"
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
        'TxtInsuMan
        '
        Me.TxtInsuMan.AcceptsTab = True
        Me.TxtInsuMan.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtInsuMan.Location = New System.Drawing.Point(37, 96)
        Me.TxtInsuMan.Name = "TxtInsuMan"
        Me.TxtInsuMan.Size = New System.Drawing.Size(237, 24)
        Me.TxtInsuMan.TabIndex = 71
        '
        'CombNoCopy01
        '
        Me.CombNoCopy01.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.CombNoCopy01.FormattingEnabled = True
        Me.CombNoCopy01.Location = New System.Drawing.Point(120, 65)
        Me.CombNoCopy01.Name = "CombNoCopy01"
        Me.CombNoCopy01.Size = New System.Drawing.Size(85, 21)
        Me.CombNoCopy01.TabIndex = 191
        '
        'MskUDateA
        '
        Me.MskUDateA.Location = New System.Drawing.Point(63, 577)
        Me.MskUDateA.Mask = "00 /00 /0000"
        Me.MskUDateA.Name = "MskUDateA"
        Me.MskUDateA.Size = New System.Drawing.Size(75, 20)
        Me.MskUDateA.TabIndex = 192
        Me.MskUDateA.Visible = False
        '
        'MskInsuFrom
        '
        Me.MskInsuFrom.Location = New System.Drawing.Point(157, 44)
        Me.MskInsuFrom.Mask = "00 /00 /0000"
        Me.MskInsuFrom.Name = "MskInsuFrom"
        Me.MskInsuFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskInsuFrom.Size = New System.Drawing.Size(117, 22)
        Me.MskInsuFrom.TabIndex = 74
        Me.MskInsuFrom.ValidatingType = GetType(Date)
        '
        'MskInsuTo
        '
        Me.MskInsuTo.Location = New System.Drawing.Point(37, 44)
        Me.MskInsuTo.Mask = "00 /00 /0000"
        Me.MskInsuTo.Name = "MskInsuTo"
        Me.MskInsuTo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskInsuTo.Size = New System.Drawing.Size(117, 22)
        Me.MskInsuTo.TabIndex = 75
        Me.MskInsuTo.ValidatingType = GetType(Date)
        '
        'Lbl43
        '
        Me.Lbl43.BackColor = System.Drawing.Color.Snow
        Me.Lbl43.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl43.ForeColor = System.Drawing.Color.Black
        Me.Lbl43.Location = New System.Drawing.Point(275, 70)
        Me.Lbl43.Name = "Lbl43"
        Me.Lbl43.Size = New System.Drawing.Size(104, 20)
        Me.Lbl43.TabIndex = 5
        Me.Lbl43.Text = "البوليصة"
        '
        'Lbldb3
        '
        Me.Lbldb3.BackColor = System.Drawing.Color.Snow
        Me.Lbldb3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbldb3.ForeColor = System.Drawing.Color.Black
        Me.Lbldb3.Location = New System.Drawing.Point(275, 96)
        Me.Lbldb3.Name = "Lbldb3"
        Me.Lbldb3.Size = New System.Drawing.Size(104, 20)
        Me.Lbldb3.TabIndex = 5
        Me.Lbldb3.Text = "المؤمن له "
        '
        'GRB4
        '
        Me.GRB4.Controls.Add(Me.MskInsuTo)
        Me.GRB4.Controls.Add(Me.MskInsuFrom)
        Me.GRB4.Controls.Add(Me.Lbldb3)
        Me.GRB4.Controls.Add(Me.TxtInsuMan)
        Me.GRB4.Controls.Add(Me.Lbl43)
        Me.GRB4.Controls.Add(Me.CmbInsufactory)
        Me.GRB4.Controls.Add(Me.Lbl42)
        Me.GRB4.Controls.Add(Me.TxtPolicy)
        Me.GRB4.Controls.Add(Me.Lbl41)
        Me.GRB4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRB4.ForeColor = System.Drawing.Color.CadetBlue
        Me.GRB4.Location = New System.Drawing.Point(409, 294)
        Me.GRB4.Name = "GRB4"
        Me.GRB4.Size = New System.Drawing.Size(390, 128)
        Me.GRB4.TabIndex = 187
        Me.GRB4.TabStop = False
        Me.GRB4.Text = "شركة التامين"
        '
        'CmbInsufactory
        '
        Me.CmbInsufactory.FormattingEnabled = True
        Me.CmbInsufactory.Location = New System.Drawing.Point(37, 19)
        Me.CmbInsufactory.Name = "CmbInsufactory"
        Me.CmbInsufactory.Size = New System.Drawing.Size(237, 22)
        Me.CmbInsufactory.TabIndex = 72
        '
        'Lbl42
        '
        Me.Lbl42.BackColor = System.Drawing.Color.Snow
        Me.Lbl42.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl42.ForeColor = System.Drawing.Color.Black
        Me.Lbl42.Location = New System.Drawing.Point(275, 45)
        Me.Lbl42.Name = "Lbl42"
        Me.Lbl42.Size = New System.Drawing.Size(104, 20)
        Me.Lbl42.TabIndex = 2
        Me.Lbl42.Text = "صلاحية التامين  "
        '
        'TxtPolicy
        '
        Me.TxtPolicy.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtPolicy.Location = New System.Drawing.Point(37, 70)
        Me.TxtPolicy.Name = "TxtPolicy"
        Me.TxtPolicy.Size = New System.Drawing.Size(237, 24)
        Me.TxtPolicy.TabIndex = 70
        '
        'Lbl41
        '
        Me.Lbl41.BackColor = System.Drawing.Color.Snow
        Me.Lbl41.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl41.ForeColor = System.Drawing.Color.Black
        Me.Lbl41.Location = New System.Drawing.Point(277, 22)
        Me.Lbl41.Name = "Lbl41"
        Me.Lbl41.Size = New System.Drawing.Size(102, 20)
        Me.Lbl41.TabIndex = 0
        Me.Lbl41.Text = "اسم الشركة"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "if_Magnifying-Glass_1120618.ico")
        Me.ImageList2.Images.SetKeyName(1, "sEARCH2.ico")
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReDesWindowTSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PopUpMenu.Size = New System.Drawing.Size(172, 26)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'ReDesWindowTSM
        '
        Me.ReDesWindowTSM.Name = "ReDesWindowTSM"
        Me.ReDesWindowTSM.Size = New System.Drawing.Size(171, 22)
        Me.ReDesWindowTSM.Text = "اعادة تصميم النافذة"
        '
        'BtnAuthDrivePer
        '
        Me.BtnAuthDrivePer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnAuthDrivePer.BackgroundImage = CType(resources.GetObject("BtnAuthDrivePer.BackgroundImage"), System.Drawing.Image)
        Me.BtnAuthDrivePer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAuthDrivePer.ImageKey = "sEARCH2.ico"
        Me.BtnAuthDrivePer.Location = New System.Drawing.Point(23, 3)
        Me.BtnAuthDrivePer.Name = "BtnAuthDrivePer"
        Me.BtnAuthDrivePer.Size = New System.Drawing.Size(29, 34)
        Me.BtnAuthDrivePer.TabIndex = 216
        Me.BtnAuthDrivePer.TabStop = False
        Me.BtnAuthDrivePer.UseVisualStyleBackColor = False
        '
        'Form89
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 600)
        Me.Controls.Add(Me.TGV)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.MskUTimeA)
        Me.Controls.Add(Me.TC1)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.TxtGregNo)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.TxtEstUserNo)
        Me.Controls.Add(Me.TxtEstUserName)
        Me.Controls.Add(Me.GRB5)
        Me.Controls.Add(Me.CombNoCopy01)
        Me.Controls.Add(Me.MskUDateA)
        Me.Controls.Add(Me.GRB4)
        Me.Name = "Form89"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form89"
        Me.GRB3.ResumeLayout(False)
        Me.GRB3.PerformLayout()
        Me.TC1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        Me.GRB5.ResumeLayout(False)
        Me.GRB5.PerformLayout()
        Me.GRB4.ResumeLayout(False)
        Me.GRB4.PerformLayout()
        Me.PopUpMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
