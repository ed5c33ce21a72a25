Partial Class Form13
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form13))
        Me.Mskpay = New System.Windows.Forms.MaskedTextBox()
        Me.txtpayno = New System.Windows.Forms.TextBox()
        Me.txt41 = New System.Windows.Forms.TextBox()
        Me.Lbl43 = New System.Windows.Forms.Label()
        Me.Combpaytpe = New System.Windows.Forms.ComboBox()
        Me.Lbl42 = New System.Windows.Forms.Label()
        Me.L1 = New System.Windows.Forms.Label()
        Me.txtamount = New System.Windows.Forms.TextBox()
        Me.Txtdbaccno = New System.Windows.Forms.TextBox()
        Me.Lbl41 = New System.Windows.Forms.Label()
        Me.Txtdbamount = New System.Windows.Forms.TextBox()
        Me.GRB6 = New System.Windows.Forms.GroupBox()
        Me.Txtnots = New System.Windows.Forms.TextBox()
        Me.Lblnots = New System.Windows.Forms.Label()
        Me.Txtref = New System.Windows.Forms.TextBox()
        Me.Lblref = New System.Windows.Forms.Label()
        Me.GRB5 = New System.Windows.Forms.GroupBox()
        Me.BtnLandSearch = New System.Windows.Forms.Button()
        Me.TxtLandNo = New System.Windows.Forms.TextBox()
        Me.TxtLandName = New System.Windows.Forms.TextBox()
        Me.LblLand = New System.Windows.Forms.Label()
        Me.Txtsaleno = New System.Windows.Forms.TextBox()
        Me.Combsalename = New System.Windows.Forms.ComboBox()
        Me.Combcostcntr = New System.Windows.Forms.ComboBox()
        Me.Lbl53 = New System.Windows.Forms.Label()
        Me.Combinvno = New System.Windows.Forms.ComboBox()
        Me.Lbl52 = New System.Windows.Forms.Label()
        Me.Lbl51 = New System.Windows.Forms.Label()
        Me.GRB4 = New System.Windows.Forms.GroupBox()
        Me.Txtdbomla2 = New System.Windows.Forms.TextBox()
        Me.Txtceomla2 = New System.Windows.Forms.TextBox()
        Me.CombNo = New System.Windows.Forms.ComboBox()
        Me.Txtcramount = New System.Windows.Forms.TextBox()
        Me.Txtcraccno = New System.Windows.Forms.TextBox()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.CmbCurrencyCR = New System.Windows.Forms.ComboBox()
        Me.BtnCrSearch = New System.Windows.Forms.Button()
        Me.Lbldb3 = New System.Windows.Forms.Label()
        Me.Combdbacc = New System.Windows.Forms.ComboBox()
        Me.Lbldb2 = New System.Windows.Forms.Label()
        Me.Txtdbsarf = New System.Windows.Forms.TextBox()
        Me.Lbldb1 = New System.Windows.Forms.Label()
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TXTNO = New System.Windows.Forms.TextBox()
        Me.Lblcr3 = New System.Windows.Forms.Label()
        Me.Combcracc = New System.Windows.Forms.ComboBox()
        Me.Lblcr1 = New System.Windows.Forms.Label()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.CmbCurrencyDB = New System.Windows.Forms.ComboBox()
        Me.BtnDbSearch = New System.Windows.Forms.Button()
        Me.Lblcr2 = New System.Windows.Forms.Label()
        Me.Txtcrsarf = New System.Windows.Forms.TextBox()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.BtnImpData = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.BDN = New System.Windows.Forms.Button()
        Me.BUP = New System.Windows.Forms.Button()
        Me.TGV = New System.Windows.Forms.TextBox()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnReview = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.Btnprint = New System.Windows.Forms.RadioButton()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.TxtGregNo = New System.Windows.Forms.TextBox()
        Me.CombNoCopy01 = New System.Windows.Forms.ComboBox()
        Me.MskUDateA = New System.Windows.Forms.MaskedTextBox()
        Me.TxtEstUserName = New System.Windows.Forms.TextBox()
        Me.TxtEstUserNo = New System.Windows.Forms.TextBox()
        Me.MskUTimeA = New System.Windows.Forms.MaskedTextBox()
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReDesWindow13TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.GRB6.SuspendLayout()
        Me.GRB5.SuspendLayout()
        Me.GRB4.SuspendLayout()
        Me.GRB3.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.GRB1.SuspendLayout()
        Me.FLP1.SuspendLayout()
        Me.PopUpMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Mskpay
        '
        Me.Mskpay.Location = New System.Drawing.Point(44, 66)
        Me.Mskpay.Mask = "00 /00 /0000"
        Me.Mskpay.Name = "Mskpay"
        Me.Mskpay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Mskpay.Size = New System.Drawing.Size(104, 20)
        Me.Mskpay.TabIndex = 74
        Me.Mskpay.ValidatingType = GetType(Date)
        '
        'txtpayno
        '
        Me.txtpayno.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtpayno.Location = New System.Drawing.Point(152, 65)
        Me.txtpayno.Name = "txtpayno"
        Me.txtpayno.Size = New System.Drawing.Size(131, 24)
        Me.txtpayno.TabIndex = 73
        '
        'txt41
        '
        Me.txt41.AcceptsTab = True
        Me.txt41.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txt41.Location = New System.Drawing.Point(19, 12)
        Me.txt41.Name = "txt41"
        Me.txt41.Size = New System.Drawing.Size(131, 24)
        Me.txt41.TabIndex = 71
        '
        'Lbl43
        '
        Me.Lbl43.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl43.Location = New System.Drawing.Point(289, 65)
        Me.Lbl43.Name = "Lbl43"
        Me.Lbl43.Size = New System.Drawing.Size(92, 20)
        Me.Lbl43.TabIndex = 5
        Me.Lbl43.Text = "Label3"
        '
        'Combpaytpe
        '
        Me.Combpaytpe.FormattingEnabled = True
        Me.Combpaytpe.Location = New System.Drawing.Point(20, 39)
        Me.Combpaytpe.Name = "Combpaytpe"
        Me.Combpaytpe.Size = New System.Drawing.Size(262, 21)
        Me.Combpaytpe.TabIndex = 72
        '
        'Lbl42
        '
        Me.Lbl42.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl42.Location = New System.Drawing.Point(289, 39)
        Me.Lbl42.Name = "Lbl42"
        Me.Lbl42.Size = New System.Drawing.Size(92, 20)
        Me.Lbl42.TabIndex = 2
        Me.Lbl42.Text = "Label1"
        '
        'L1
        '
        Me.L1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.L1.Location = New System.Drawing.Point(446, 13)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(119, 24)
        Me.L1.TabIndex = 0
        Me.L1.Text = "L1"
        '
        'txtamount
        '
        Me.txtamount.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtamount.Location = New System.Drawing.Point(151, 12)
        Me.txtamount.Name = "txtamount"
        Me.txtamount.Size = New System.Drawing.Size(131, 24)
        Me.txtamount.TabIndex = 70
        '
        'Txtdbaccno
        '
        Me.Txtdbaccno.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtdbaccno.Location = New System.Drawing.Point(6, 42)
        Me.Txtdbaccno.Name = "Txtdbaccno"
        Me.Txtdbaccno.Size = New System.Drawing.Size(131, 24)
        Me.Txtdbaccno.TabIndex = 67
        '
        'Lbl41
        '
        Me.Lbl41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl41.Location = New System.Drawing.Point(288, 14)
        Me.Lbl41.Name = "Lbl41"
        Me.Lbl41.Size = New System.Drawing.Size(92, 20)
        Me.Lbl41.TabIndex = 0
        Me.Lbl41.Text = "Label2"
        '
        'Txtdbamount
        '
        Me.Txtdbamount.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtdbamount.Location = New System.Drawing.Point(138, 68)
        Me.Txtdbamount.Name = "Txtdbamount"
        Me.Txtdbamount.Size = New System.Drawing.Size(141, 24)
        Me.Txtdbamount.TabIndex = 68
        '
        'GRB6
        '
        Me.GRB6.Controls.Add(Me.Txtnots)
        Me.GRB6.Controls.Add(Me.Lblnots)
        Me.GRB6.Controls.Add(Me.Txtref)
        Me.GRB6.Controls.Add(Me.Lblref)
        Me.GRB6.Location = New System.Drawing.Point(4, 327)
        Me.GRB6.Name = "GRB6"
        Me.GRB6.Size = New System.Drawing.Size(788, 68)
        Me.GRB6.TabIndex = 116
        Me.GRB6.TabStop = False
        '
        'Txtnots
        '
        Me.Txtnots.AcceptsTab = True
        Me.Txtnots.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtnots.Location = New System.Drawing.Point(20, 38)
        Me.Txtnots.Name = "Txtnots"
        Me.Txtnots.Size = New System.Drawing.Size(663, 24)
        Me.Txtnots.TabIndex = 75
        '
        'Lblnots
        '
        Me.Lblnots.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblnots.Location = New System.Drawing.Point(689, 38)
        Me.Lblnots.Name = "Lblnots"
        Me.Lblnots.Size = New System.Drawing.Size(92, 20)
        Me.Lblnots.TabIndex = 2
        Me.Lblnots.Text = "Label1"
        '
        'Txtref
        '
        Me.Txtref.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtref.Location = New System.Drawing.Point(20, 11)
        Me.Txtref.Name = "Txtref"
        Me.Txtref.Size = New System.Drawing.Size(662, 24)
        Me.Txtref.TabIndex = 74
        '
        'Lblref
        '
        Me.Lblref.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblref.Location = New System.Drawing.Point(688, 13)
        Me.Lblref.Name = "Lblref"
        Me.Lblref.Size = New System.Drawing.Size(92, 20)
        Me.Lblref.TabIndex = 0
        Me.Lblref.Text = "Label2"
        '
        'GRB5
        '
        Me.GRB5.Controls.Add(Me.BtnLandSearch)
        Me.GRB5.Controls.Add(Me.TxtLandNo)
        Me.GRB5.Controls.Add(Me.TxtLandName)
        Me.GRB5.Controls.Add(Me.LblLand)
        Me.GRB5.Controls.Add(Me.Txtsaleno)
        Me.GRB5.Controls.Add(Me.Combsalename)
        Me.GRB5.Controls.Add(Me.Combcostcntr)
        Me.GRB5.Controls.Add(Me.Lbl53)
        Me.GRB5.Controls.Add(Me.Combinvno)
        Me.GRB5.Controls.Add(Me.Lbl52)
        Me.GRB5.Controls.Add(Me.Lbl51)
        Me.GRB5.Location = New System.Drawing.Point(4, 200)
        Me.GRB5.Name = "GRB5"
        Me.GRB5.Size = New System.Drawing.Size(391, 124)
        Me.GRB5.TabIndex = 115
        Me.GRB5.TabStop = False
        '
        'BtnLandSearch
        '
        Me.BtnLandSearch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnLandSearch.BackgroundImage = CType(resources.GetObject("BtnLandSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnLandSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnLandSearch.Location = New System.Drawing.Point(1, 87)
        Me.BtnLandSearch.Name = "BtnLandSearch"
        Me.BtnLandSearch.Size = New System.Drawing.Size(29, 34)
        Me.BtnLandSearch.TabIndex = 86
        Me.BtnLandSearch.TabStop = False
        Me.BtnLandSearch.UseVisualStyleBackColor = False
        '
        'TxtLandNo
        '
        Me.TxtLandNo.AcceptsTab = True
        Me.TxtLandNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtLandNo.Location = New System.Drawing.Point(32, 90)
        Me.TxtLandNo.Name = "TxtLandNo"
        Me.TxtLandNo.Size = New System.Drawing.Size(117, 24)
        Me.TxtLandNo.TabIndex = 85
        '
        'TxtLandName
        '
        Me.TxtLandName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtLandName.Location = New System.Drawing.Point(151, 90)
        Me.TxtLandName.Name = "TxtLandName"
        Me.TxtLandName.Size = New System.Drawing.Size(131, 24)
        Me.TxtLandName.TabIndex = 84
        '
        'LblLand
        '
        Me.LblLand.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblLand.Location = New System.Drawing.Point(288, 92)
        Me.LblLand.Name = "LblLand"
        Me.LblLand.Size = New System.Drawing.Size(92, 20)
        Me.LblLand.TabIndex = 83
        Me.LblLand.Text = "Label2"
        '
        'Txtsaleno
        '
        Me.Txtsaleno.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtsaleno.Location = New System.Drawing.Point(20, 64)
        Me.Txtsaleno.Name = "Txtsaleno"
        Me.Txtsaleno.Size = New System.Drawing.Size(79, 24)
        Me.Txtsaleno.TabIndex = 78
        '
        'Combsalename
        '
        Me.Combsalename.FormattingEnabled = True
        Me.Combsalename.Location = New System.Drawing.Point(105, 66)
        Me.Combsalename.Name = "Combsalename"
        Me.Combsalename.Size = New System.Drawing.Size(177, 21)
        Me.Combsalename.TabIndex = 77
        '
        'Combcostcntr
        '
        Me.Combcostcntr.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Combcostcntr.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Combcostcntr.FormattingEnabled = True
        Me.Combcostcntr.Location = New System.Drawing.Point(20, 15)
        Me.Combcostcntr.Name = "Combcostcntr"
        Me.Combcostcntr.Size = New System.Drawing.Size(262, 21)
        Me.Combcostcntr.TabIndex = 75
        '
        'Lbl53
        '
        Me.Lbl53.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl53.Location = New System.Drawing.Point(289, 65)
        Me.Lbl53.Name = "Lbl53"
        Me.Lbl53.Size = New System.Drawing.Size(92, 20)
        Me.Lbl53.TabIndex = 5
        Me.Lbl53.Text = "Label3"
        '
        'Combinvno
        '
        Me.Combinvno.FormattingEnabled = True
        Me.Combinvno.Location = New System.Drawing.Point(20, 40)
        Me.Combinvno.Name = "Combinvno"
        Me.Combinvno.Size = New System.Drawing.Size(262, 21)
        Me.Combinvno.TabIndex = 76
        '
        'Lbl52
        '
        Me.Lbl52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl52.Location = New System.Drawing.Point(289, 39)
        Me.Lbl52.Name = "Lbl52"
        Me.Lbl52.Size = New System.Drawing.Size(92, 20)
        Me.Lbl52.TabIndex = 2
        Me.Lbl52.Text = "Label1"
        '
        'Lbl51
        '
        Me.Lbl51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl51.Location = New System.Drawing.Point(288, 14)
        Me.Lbl51.Name = "Lbl51"
        Me.Lbl51.Size = New System.Drawing.Size(92, 20)
        Me.Lbl51.TabIndex = 0
        Me.Lbl51.Text = "Label2"
        '
        'GRB4
        '
        Me.GRB4.Controls.Add(Me.Mskpay)
        Me.GRB4.Controls.Add(Me.txtpayno)
        Me.GRB4.Controls.Add(Me.txt41)
        Me.GRB4.Controls.Add(Me.Lbl43)
        Me.GRB4.Controls.Add(Me.Combpaytpe)
        Me.GRB4.Controls.Add(Me.Lbl42)
        Me.GRB4.Controls.Add(Me.txtamount)
        Me.GRB4.Controls.Add(Me.Lbl41)
        Me.GRB4.Location = New System.Drawing.Point(401, 200)
        Me.GRB4.Name = "GRB4"
        Me.GRB4.Size = New System.Drawing.Size(391, 99)
        Me.GRB4.TabIndex = 114
        Me.GRB4.TabStop = False
        '
        'Txtdbomla2
        '
        Me.Txtdbomla2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtdbomla2.Location = New System.Drawing.Point(6, 68)
        Me.Txtdbomla2.Name = "Txtdbomla2"
        Me.Txtdbomla2.Size = New System.Drawing.Size(131, 24)
        Me.Txtdbomla2.TabIndex = 69
        '
        'Txtceomla2
        '
        Me.Txtceomla2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtceomla2.Location = New System.Drawing.Point(6, 63)
        Me.Txtceomla2.Name = "Txtceomla2"
        Me.Txtceomla2.Size = New System.Drawing.Size(131, 24)
        Me.Txtceomla2.TabIndex = 64
        '
        'CombNo
        '
        Me.CombNo.FormattingEnabled = True
        Me.CombNo.Location = New System.Drawing.Point(336, 14)
        Me.CombNo.Name = "CombNo"
        Me.CombNo.Size = New System.Drawing.Size(105, 21)
        Me.CombNo.TabIndex = 58
        '
        'Txtcramount
        '
        Me.Txtcramount.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtcramount.Location = New System.Drawing.Point(138, 63)
        Me.Txtcramount.Name = "Txtcramount"
        Me.Txtcramount.Size = New System.Drawing.Size(144, 24)
        Me.Txtcramount.TabIndex = 63
        '
        'Txtcraccno
        '
        Me.Txtcraccno.AcceptsTab = True
        Me.Txtcraccno.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtcraccno.Location = New System.Drawing.Point(6, 37)
        Me.Txtcraccno.Name = "Txtcraccno"
        Me.Txtcraccno.Size = New System.Drawing.Size(131, 24)
        Me.Txtcraccno.TabIndex = 62
        '
        'GRB3
        '
        Me.GRB3.Controls.Add(Me.CmbCurrencyCR)
        Me.GRB3.Controls.Add(Me.BtnCrSearch)
        Me.GRB3.Controls.Add(Me.Txtdbomla2)
        Me.GRB3.Controls.Add(Me.Txtdbamount)
        Me.GRB3.Controls.Add(Me.Txtdbaccno)
        Me.GRB3.Controls.Add(Me.Lbldb3)
        Me.GRB3.Controls.Add(Me.Combdbacc)
        Me.GRB3.Controls.Add(Me.Lbldb2)
        Me.GRB3.Controls.Add(Me.Txtdbsarf)
        Me.GRB3.Controls.Add(Me.Lbldb1)
        Me.GRB3.Location = New System.Drawing.Point(5, 100)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.Size = New System.Drawing.Size(391, 99)
        Me.GRB3.TabIndex = 112
        Me.GRB3.TabStop = False
        '
        'CmbCurrencyCR
        '
        Me.CmbCurrencyCR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrencyCR.FormattingEnabled = True
        Me.CmbCurrencyCR.Location = New System.Drawing.Point(194, 43)
        Me.CmbCurrencyCR.Name = "CmbCurrencyCR"
        Me.CmbCurrencyCR.Size = New System.Drawing.Size(85, 21)
        Me.CmbCurrencyCR.TabIndex = 72
        '
        'BtnCrSearch
        '
        Me.BtnCrSearch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnCrSearch.BackgroundImage = CType(resources.GetObject("BtnCrSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnCrSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCrSearch.Location = New System.Drawing.Point(0, 13)
        Me.BtnCrSearch.Name = "BtnCrSearch"
        Me.BtnCrSearch.Size = New System.Drawing.Size(29, 34)
        Me.BtnCrSearch.TabIndex = 71
        Me.BtnCrSearch.TabStop = False
        Me.BtnCrSearch.UseVisualStyleBackColor = False
        '
        'Lbldb3
        '
        Me.Lbldb3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbldb3.Location = New System.Drawing.Point(286, 67)
        Me.Lbldb3.Name = "Lbldb3"
        Me.Lbldb3.Size = New System.Drawing.Size(92, 20)
        Me.Lbldb3.TabIndex = 5
        Me.Lbldb3.Text = "Label4"
        '
        'Combdbacc
        '
        Me.Combdbacc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Combdbacc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Combdbacc.FormattingEnabled = True
        Me.Combdbacc.Location = New System.Drawing.Point(16, 18)
        Me.Combdbacc.Name = "Combdbacc"
        Me.Combdbacc.Size = New System.Drawing.Size(263, 21)
        Me.Combdbacc.TabIndex = 65
        '
        'Lbldb2
        '
        Me.Lbldb2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbldb2.Location = New System.Drawing.Point(286, 40)
        Me.Lbldb2.Name = "Lbldb2"
        Me.Lbldb2.Size = New System.Drawing.Size(92, 20)
        Me.Lbldb2.TabIndex = 2
        Me.Lbldb2.Text = "Label5"
        '
        'Txtdbsarf
        '
        Me.Txtdbsarf.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtdbsarf.Location = New System.Drawing.Point(137, 42)
        Me.Txtdbsarf.Name = "Txtdbsarf"
        Me.Txtdbsarf.Size = New System.Drawing.Size(56, 24)
        Me.Txtdbsarf.TabIndex = 66
        '
        'Lbldb1
        '
        Me.Lbldb1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbldb1.Location = New System.Drawing.Point(286, 14)
        Me.Lbldb1.Name = "Lbldb1"
        Me.Lbldb1.Size = New System.Drawing.Size(92, 20)
        Me.Lbldb1.TabIndex = 0
        Me.Lbldb1.Text = "Label6"
        '
        'MskFDATE
        '
        Me.MskFDATE.Location = New System.Drawing.Point(6, 13)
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
        Me.Lbl2.Location = New System.Drawing.Point(116, 12)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(103, 24)
        Me.Lbl2.TabIndex = 2
        Me.Lbl2.Text = "S"
        '
        'TXTNO
        '
        Me.TXTNO.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXTNO.Location = New System.Drawing.Point(336, 13)
        Me.TXTNO.Name = "TXTNO"
        Me.TXTNO.Size = New System.Drawing.Size(107, 24)
        Me.TXTNO.TabIndex = 57
        '
        'Lblcr3
        '
        Me.Lblcr3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblcr3.Location = New System.Drawing.Point(289, 65)
        Me.Lblcr3.Name = "Lblcr3"
        Me.Lblcr3.Size = New System.Drawing.Size(92, 20)
        Me.Lblcr3.TabIndex = 5
        Me.Lblcr3.Text = "Label3"
        '
        'Combcracc
        '
        Me.Combcracc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Combcracc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Combcracc.FormattingEnabled = True
        Me.Combcracc.Location = New System.Drawing.Point(19, 13)
        Me.Combcracc.Name = "Combcracc"
        Me.Combcracc.Size = New System.Drawing.Size(263, 21)
        Me.Combcracc.TabIndex = 60
        '
        'Lblcr1
        '
        Me.Lblcr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblcr1.Location = New System.Drawing.Point(288, 14)
        Me.Lblcr1.Name = "Lblcr1"
        Me.Lblcr1.Size = New System.Drawing.Size(92, 20)
        Me.Lblcr1.TabIndex = 0
        Me.Lblcr1.Text = "Label2"
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.CmbCurrencyDB)
        Me.GRB2.Controls.Add(Me.BtnDbSearch)
        Me.GRB2.Controls.Add(Me.Txtceomla2)
        Me.GRB2.Controls.Add(Me.Txtcramount)
        Me.GRB2.Controls.Add(Me.Txtcraccno)
        Me.GRB2.Controls.Add(Me.Lblcr3)
        Me.GRB2.Controls.Add(Me.Combcracc)
        Me.GRB2.Controls.Add(Me.Lblcr2)
        Me.GRB2.Controls.Add(Me.Txtcrsarf)
        Me.GRB2.Controls.Add(Me.Lblcr1)
        Me.GRB2.Location = New System.Drawing.Point(402, 100)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(391, 99)
        Me.GRB2.TabIndex = 113
        Me.GRB2.TabStop = False
        '
        'CmbCurrencyDB
        '
        Me.CmbCurrencyDB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrencyDB.FormattingEnabled = True
        Me.CmbCurrencyDB.Location = New System.Drawing.Point(197, 38)
        Me.CmbCurrencyDB.Name = "CmbCurrencyDB"
        Me.CmbCurrencyDB.Size = New System.Drawing.Size(85, 21)
        Me.CmbCurrencyDB.TabIndex = 67
        '
        'BtnDbSearch
        '
        Me.BtnDbSearch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnDbSearch.BackgroundImage = CType(resources.GetObject("BtnDbSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnDbSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnDbSearch.Location = New System.Drawing.Point(-1, 5)
        Me.BtnDbSearch.Name = "BtnDbSearch"
        Me.BtnDbSearch.Size = New System.Drawing.Size(29, 34)
        Me.BtnDbSearch.TabIndex = 66
        Me.BtnDbSearch.TabStop = False
        Me.BtnDbSearch.UseVisualStyleBackColor = False
        '
        'Lblcr2
        '
        Me.Lblcr2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblcr2.Location = New System.Drawing.Point(289, 39)
        Me.Lblcr2.Name = "Lblcr2"
        Me.Lblcr2.Size = New System.Drawing.Size(92, 20)
        Me.Lblcr2.TabIndex = 2
        Me.Lblcr2.Text = "Label1"
        '
        'Txtcrsarf
        '
        Me.Txtcrsarf.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtcrsarf.Location = New System.Drawing.Point(138, 37)
        Me.Txtcrsarf.Name = "Txtcrsarf"
        Me.Txtcrsarf.Size = New System.Drawing.Size(56, 24)
        Me.Txtcrsarf.TabIndex = 61
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.BtnImpData)
        Me.GRB1.Controls.Add(Me.BtnSearch)
        Me.GRB1.Controls.Add(Me.BDN)
        Me.GRB1.Controls.Add(Me.BUP)
        Me.GRB1.Controls.Add(Me.CombNo)
        Me.GRB1.Controls.Add(Me.MskFDATE)
        Me.GRB1.Controls.Add(Me.Lbl2)
        Me.GRB1.Controls.Add(Me.TXTNO)
        Me.GRB1.Controls.Add(Me.L1)
        Me.GRB1.Location = New System.Drawing.Point(220, 50)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(573, 44)
        Me.GRB1.TabIndex = 111
        Me.GRB1.TabStop = False
        '
        'BtnImpData
        '
        Me.BtnImpData.ImageIndex = 2
        Me.BtnImpData.ImageList = Me.ImageList1
        Me.BtnImpData.Location = New System.Drawing.Point(201, 7)
        Me.BtnImpData.Name = "BtnImpData"
        Me.BtnImpData.Size = New System.Drawing.Size(48, 34)
        Me.BtnImpData.TabIndex = 193
        Me.BtnImpData.TabStop = False
        Me.BtnImpData.UseVisualStyleBackColor = True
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
        '
        'BtnSearch
        '
        Me.BtnSearch.ImageIndex = 4
        Me.BtnSearch.ImageList = Me.ImageList1
        Me.BtnSearch.Location = New System.Drawing.Point(227, 7)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnSearch.TabIndex = 192
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'BDN
        '
        Me.BDN.ImageIndex = 1
        Me.BDN.ImageList = Me.ImageList1
        Me.BDN.Location = New System.Drawing.Point(276, 5)
        Me.BDN.Name = "BDN"
        Me.BDN.Size = New System.Drawing.Size(29, 34)
        Me.BDN.TabIndex = 63
        Me.BDN.UseVisualStyleBackColor = True
        '
        'BUP
        '
        Me.BUP.ImageIndex = 0
        Me.BUP.ImageList = Me.ImageList1
        Me.BUP.Location = New System.Drawing.Point(304, 5)
        Me.BUP.Name = "BUP"
        Me.BUP.Size = New System.Drawing.Size(29, 34)
        Me.BUP.TabIndex = 62
        Me.BUP.UseVisualStyleBackColor = True
        '
        'TGV
        '
        Me.TGV.BackColor = System.Drawing.Color.Yellow
        Me.TGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGV.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TGV.Location = New System.Drawing.Point(116, 48)
        Me.TGV.Name = "TGV"
        Me.TGV.Size = New System.Drawing.Size(110, 17)
        Me.TGV.TabIndex = 110
        Me.TGV.Visible = False
        '
        'pdocCoreSample
        '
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
        Me.FLP1.Location = New System.Drawing.Point(5, 3)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLP1.Size = New System.Drawing.Size(788, 49)
        Me.FLP1.TabIndex = 117
        '
        'BtnNew
        '
        Me.BtnNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnNew.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNew.Location = New System.Drawing.Point(685, 3)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(100, 40)
        Me.BtnNew.TabIndex = 90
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
        Me.BtnEdit.Location = New System.Drawing.Point(585, 3)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(100, 40)
        Me.BtnEdit.TabIndex = 84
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
        Me.BtnDelete.Location = New System.Drawing.Point(485, 3)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(100, 40)
        Me.BtnDelete.TabIndex = 85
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
        Me.BtnReview.Location = New System.Drawing.Point(385, 3)
        Me.BtnReview.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnReview.Name = "BtnReview"
        Me.BtnReview.Size = New System.Drawing.Size(100, 40)
        Me.BtnReview.TabIndex = 86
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
        Me.BtnSave.Location = New System.Drawing.Point(285, 3)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 40)
        Me.BtnSave.TabIndex = 87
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
        Me.Btnprint.Location = New System.Drawing.Point(185, 3)
        Me.Btnprint.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Btnprint.Name = "Btnprint"
        Me.Btnprint.Size = New System.Drawing.Size(100, 40)
        Me.Btnprint.TabIndex = 88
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
        Me.BtnExit.Location = New System.Drawing.Point(65, 3)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(120, 40)
        Me.BtnExit.TabIndex = 89
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'TxtGregNo
        '
        Me.TxtGregNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGregNo.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TxtGregNo.Location = New System.Drawing.Point(7, 65)
        Me.TxtGregNo.Name = "TxtGregNo"
        Me.TxtGregNo.ReadOnly = True
        Me.TxtGregNo.Size = New System.Drawing.Size(103, 27)
        Me.TxtGregNo.TabIndex = 118
        Me.TxtGregNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CombNoCopy01
        '
        Me.CombNoCopy01.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.CombNoCopy01.FormattingEnabled = True
        Me.CombNoCopy01.Location = New System.Drawing.Point(129, 71)
        Me.CombNoCopy01.Name = "CombNoCopy01"
        Me.CombNoCopy01.Size = New System.Drawing.Size(85, 21)
        Me.CombNoCopy01.TabIndex = 119
        '
        'MskUDateA
        '
        Me.MskUDateA.Location = New System.Drawing.Point(155, 409)
        Me.MskUDateA.Mask = "00 /00 /0000"
        Me.MskUDateA.Name = "MskUDateA"
        Me.MskUDateA.Size = New System.Drawing.Size(75, 20)
        Me.MskUDateA.TabIndex = 168
        Me.MskUDateA.Visible = False
        '
        'TxtEstUserName
        '
        Me.TxtEstUserName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserName.Location = New System.Drawing.Point(236, 409)
        Me.TxtEstUserName.Name = "TxtEstUserName"
        Me.TxtEstUserName.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserName.TabIndex = 171
        Me.TxtEstUserName.Visible = False
        '
        'TxtEstUserNo
        '
        Me.TxtEstUserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserNo.Location = New System.Drawing.Point(12, 405)
        Me.TxtEstUserNo.Name = "TxtEstUserNo"
        Me.TxtEstUserNo.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserNo.TabIndex = 170
        Me.TxtEstUserNo.Visible = False
        '
        'MskUTimeA
        '
        Me.MskUTimeA.Location = New System.Drawing.Point(86, 409)
        Me.MskUTimeA.Mask = "00:00:00"
        Me.MskUTimeA.Name = "MskUTimeA"
        Me.MskUTimeA.Size = New System.Drawing.Size(56, 20)
        Me.MskUTimeA.TabIndex = 169
        Me.MskUTimeA.ValidatingType = GetType(Date)
        Me.MskUTimeA.Visible = False
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReDesWindow13TSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PopUpMenu.Size = New System.Drawing.Size(161, 26)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'ReDesWindow13TSM
        '
        Me.ReDesWindow13TSM.Checked = True
        Me.ReDesWindow13TSM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ReDesWindow13TSM.Name = "ReDesWindow13TSM"
        Me.ReDesWindow13TSM.Size = New System.Drawing.Size(160, 22)
        Me.ReDesWindow13TSM.Text = "اعادة تصميم النافذة"
        '
        'Form13
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 439)
        Me.Controls.Add(Me.MskUDateA)
        Me.Controls.Add(Me.TxtEstUserName)
        Me.Controls.Add(Me.TxtEstUserNo)
        Me.Controls.Add(Me.MskUTimeA)
        Me.Controls.Add(Me.CombNoCopy01)
        Me.Controls.Add(Me.TxtGregNo)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.GRB6)
        Me.Controls.Add(Me.GRB5)
        Me.Controls.Add(Me.GRB4)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.TGV)
        Me.Name = "Form13"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form13"
        Me.GRB6.ResumeLayout(False)
        Me.GRB6.PerformLayout()
        Me.GRB5.ResumeLayout(False)
        Me.GRB5.PerformLayout()
        Me.GRB4.ResumeLayout(False)
        Me.GRB4.PerformLayout()
        Me.GRB3.ResumeLayout(False)
        Me.GRB3.PerformLayout()
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        Me.PopUpMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
