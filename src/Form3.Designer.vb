Partial Class Form3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.GBR1 = New System.Windows.Forms.GroupBox()
        Me.BDN = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.BUP = New System.Windows.Forms.Button()
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.CmbSelectCase = New System.Windows.Forms.ComboBox()
        Me.TrV1 = New System.Windows.Forms.TreeView()
        Me.Imagtree = New System.Windows.Forms.ImageList(Me.components)
        Me.LblBlncStat = New System.Windows.Forms.Label()
        Me.TxtBlnc = New System.Windows.Forms.TextBox()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.P1 = New System.Windows.Forms.ProgressBar()
        Me.GBR2 = New System.Windows.Forms.GroupBox()
        Me.LblSubType1 = New System.Windows.Forms.Label()
        Me.CmbSubtype1 = New System.Windows.Forms.ComboBox()
        Me.LEVLE = New System.Windows.Forms.TextBox()
        Me.Txtparaccname = New System.Windows.Forms.TextBox()
        Me.Combtype2 = New System.Windows.Forms.ComboBox()
        Me.Combtype1 = New System.Windows.Forms.ComboBox()
        Me.Combtype0 = New System.Windows.Forms.ComboBox()
        Me.Lblacctype = New System.Windows.Forms.Label()
        Me.Lblaccno = New System.Windows.Forms.Label()
        Me.Txtparaccno = New System.Windows.Forms.TextBox()
        Me.Txtaccen = New System.Windows.Forms.TextBox()
        Me.Txtaccar = New System.Windows.Forms.TextBox()
        Me.Txtaccno = New System.Windows.Forms.TextBox()
        Me.Lblparentacc = New System.Windows.Forms.Label()
        Me.Lblaccen = New System.Windows.Forms.Label()
        Me.Lblaccar = New System.Windows.Forms.Label()
        Me.GBR3 = New System.Windows.Forms.GroupBox()
        Me.Chkindivd = New System.Windows.Forms.RadioButton()
        Me.Chkgeneral = New System.Windows.Forms.RadioButton()
        Me.ErrPrv1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TabCtrl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TxtVatNo = New System.Windows.Forms.TextBox()
        Me.LblvatNo = New System.Windows.Forms.Label()
        Me.TxtAccDate = New System.Windows.Forms.MaskedTextBox()
        Me.TxtOther = New System.Windows.Forms.TextBox()
        Me.TxtFax = New System.Windows.Forms.TextBox()
        Me.CombSales = New System.Windows.Forms.ComboBox()
        Me.TxtEmail = New System.Windows.Forms.TextBox()
        Me.TxtEmp = New System.Windows.Forms.TextBox()
        Me.TxtMobile = New System.Windows.Forms.TextBox()
        Me.TxtTel = New System.Windows.Forms.TextBox()
        Me.TxtAdress2 = New System.Windows.Forms.TextBox()
        Me.TxtAdress1 = New System.Windows.Forms.TextBox()
        Me.LAB18 = New System.Windows.Forms.Label()
        Me.LAB17 = New System.Windows.Forms.Label()
        Me.LAB16 = New System.Windows.Forms.Label()
        Me.LAB15 = New System.Windows.Forms.Label()
        Me.LAB14 = New System.Windows.Forms.Label()
        Me.LAB13 = New System.Windows.Forms.Label()
        Me.LAB12 = New System.Windows.Forms.Label()
        Me.LAB11 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TXTSARFPRICE = New System.Windows.Forms.TextBox()
        Me.TxtOpBCurrDb = New System.Windows.Forms.TextBox()
        Me.TxtOpBCurrCr = New System.Windows.Forms.TextBox()
        Me.BtnCurr = New System.Windows.Forms.Button()
        Me.CombCurr = New System.Windows.Forms.ComboBox()
        Me.TxtOpBDb = New System.Windows.Forms.TextBox()
        Me.TxtOpBCr = New System.Windows.Forms.TextBox()
        Me.LAB27 = New System.Windows.Forms.Label()
        Me.LAB26 = New System.Windows.Forms.Label()
        Me.LAB25 = New System.Windows.Forms.Label()
        Me.LAB24 = New System.Windows.Forms.Label()
        Me.LAB23 = New System.Windows.Forms.Label()
        Me.LAB22 = New System.Windows.Forms.Label()
        Me.LAB21 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ChkCostNeeded = New System.Windows.Forms.CheckBox()
        Me.ChkMobileMssg = New System.Windows.Forms.CheckBox()
        Me.TxtAccNotes = New System.Windows.Forms.TextBox()
        Me.TxtAccStop = New System.Windows.Forms.TextBox()
        Me.ChkAccNotes = New System.Windows.Forms.CheckBox()
        Me.ChkAccStop = New System.Windows.Forms.CheckBox()
        Me.CombScureAcc = New System.Windows.Forms.ComboBox()
        Me.TxtLimtDay = New System.Windows.Forms.TextBox()
        Me.TxtLimtAm = New System.Windows.Forms.TextBox()
        Me.LAB20 = New System.Windows.Forms.Label()
        Me.LAB19 = New System.Windows.Forms.Label()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.TxtDDACC = New System.Windows.Forms.TextBox()
        Me.TxtCrACC = New System.Windows.Forms.TextBox()
        Me.BtnTree = New System.Windows.Forms.RadioButton()
        Me.BtnMove = New System.Windows.Forms.RadioButton()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.Btnprint = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnRoot = New System.Windows.Forms.RadioButton()
        Me.TabCtrl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TxtExclusionCase = New System.Windows.Forms.TextBox()
        Me.TxtCplxAcc = New System.Windows.Forms.TextBox()
        Me.TxtDepAcc = New System.Windows.Forms.TextBox()
        Me.CmbCplxAcc = New System.Windows.Forms.ComboBox()
        Me.LblCplxVal = New System.Windows.Forms.Label()
        Me.CmbDepAcc = New System.Windows.Forms.ComboBox()
        Me.LblDepAcc = New System.Windows.Forms.Label()
        Me.TxtDepVal = New System.Windows.Forms.TextBox()
        Me.TxtDepPrs = New System.Windows.Forms.TextBox()
        Me.LblDepVal = New System.Windows.Forms.Label()
        Me.MskPrchVal = New System.Windows.Forms.MaskedTextBox()
        Me.TxtPrchVal = New System.Windows.Forms.TextBox()
        Me.LblPrchVal = New System.Windows.Forms.Label()
        Me.MskBokVal = New System.Windows.Forms.MaskedTextBox()
        Me.TxtBokVal = New System.Windows.Forms.TextBox()
        Me.LblBokVal = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.TxtAddRemDate = New System.Windows.Forms.MaskedTextBox()
        Me.CmbAddRemType = New System.Windows.Forms.ComboBox()
        Me.TxtAddRemPers = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtAddRemAmount = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.BtnDelRecrd = New System.Windows.Forms.Button()
        Me.TreeContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.STMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReDesWindow03TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GBR1.SuspendLayout()
        Me.GBR2.SuspendLayout()
        Me.GBR3.SuspendLayout()
        CType(Me.ErrPrv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCtrl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabCtrl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GRB3.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TreeContextMenu.SuspendLayout()
        Me.PopUpMenu.SuspendLayout()
        Me.FLP1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBR1
        '
        Me.GBR1.Controls.Add(Me.BDN)
        Me.GBR1.Controls.Add(Me.BUP)
        Me.GBR1.Controls.Add(Me.TxtSearch)
        Me.GBR1.Controls.Add(Me.CmbSelectCase)
        Me.GBR1.Controls.Add(Me.TrV1)
        Me.GBR1.Controls.Add(Me.LblBlncStat)
        Me.GBR1.Controls.Add(Me.TxtBlnc)
        Me.GBR1.Controls.Add(Me.Lbl5)
        Me.GBR1.Controls.Add(Me.P1)
        Me.GBR1.Location = New System.Drawing.Point(1, 38)
        Me.GBR1.Name = "GBR1"
        Me.GBR1.Size = New System.Drawing.Size(345, 484)
        Me.GBR1.TabIndex = 3
        Me.GBR1.TabStop = False
        '
        'BDN
        '
        Me.BDN.ImageKey = "Arrow01.ico"
        Me.BDN.ImageList = Me.ImageList2
        Me.BDN.Location = New System.Drawing.Point(3, 9)
        Me.BDN.Name = "BDN"
        Me.BDN.Size = New System.Drawing.Size(28, 28)
        Me.BDN.TabIndex = 107
        Me.BDN.UseVisualStyleBackColor = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "FILE27.png")
        Me.ImageList2.Images.SetKeyName(1, "DEFRAG.png")
        Me.ImageList2.Images.SetKeyName(2, "PROG (5).png")
        Me.ImageList2.Images.SetKeyName(3, "butor (5).png")
        Me.ImageList2.Images.SetKeyName(4, "TuneUP Styler.ico")
        Me.ImageList2.Images.SetKeyName(5, "PROG (4).png")
        Me.ImageList2.Images.SetKeyName(6, "PROG (5).png")
        Me.ImageList2.Images.SetKeyName(7, "Application-icon.png")
        Me.ImageList2.Images.SetKeyName(8, "Apps-accessories-text-editor-icon.png")
        Me.ImageList2.Images.SetKeyName(9, "Custom-Icon-Design-Pretty-Office-9-Edit-file.ico")
        Me.ImageList2.Images.SetKeyName(10, "Arrow01.ico")
        Me.ImageList2.Images.SetKeyName(11, "Arrow02.ico")
        Me.ImageList2.Images.SetKeyName(12, "ErrorPic.jpg")
        '
        'BUP
        '
        Me.BUP.ImageKey = "Arrow02.ico"
        Me.BUP.ImageList = Me.ImageList2
        Me.BUP.Location = New System.Drawing.Point(30, 9)
        Me.BUP.Name = "BUP"
        Me.BUP.Size = New System.Drawing.Size(28, 28)
        Me.BUP.TabIndex = 106
        Me.BUP.UseVisualStyleBackColor = True
        '
        'TxtSearch
        '
        Me.TxtSearch.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtSearch.Location = New System.Drawing.Point(58, 12)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(188, 22)
        Me.TxtSearch.TabIndex = 105
        '
        'CmbSelectCase
        '
        Me.CmbSelectCase.BackColor = System.Drawing.Color.PaleTurquoise
        Me.CmbSelectCase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSelectCase.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmbSelectCase.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbSelectCase.FormattingEnabled = True
        Me.CmbSelectCase.Location = New System.Drawing.Point(248, 12)
        Me.CmbSelectCase.Name = "CmbSelectCase"
        Me.CmbSelectCase.Size = New System.Drawing.Size(93, 22)
        Me.CmbSelectCase.TabIndex = 104
        '
        'TrV1
        '
        Me.TrV1.BackColor = System.Drawing.Color.White
        Me.TrV1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TrV1.HideSelection = False
        Me.TrV1.ImageIndex = 0
        Me.TrV1.ImageList = Me.Imagtree
        Me.TrV1.Location = New System.Drawing.Point(9, 60)
        Me.TrV1.Name = "TrV1"
        Me.TrV1.SelectedImageIndex = 9
        Me.TrV1.Size = New System.Drawing.Size(324, 379)
        Me.TrV1.TabIndex = 103
        '
        'Imagtree
        '
        Me.Imagtree.ImageStream = CType(resources.GetObject("Imagtree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Imagtree.TransparentColor = System.Drawing.Color.Transparent
        Me.Imagtree.Images.SetKeyName(0, "Applications-icon.png")
        Me.Imagtree.Images.SetKeyName(1, "Apps-accessories-text-editor-icon.png")
        Me.Imagtree.Images.SetKeyName(2, "Iconsmind-Outline-Cursor-Click-2.ico")
        Me.Imagtree.Images.SetKeyName(3, "Blue-Applications-icon.png")
        Me.Imagtree.Images.SetKeyName(4, "Apps-preferences-desktop-icons-icon.png")
        Me.Imagtree.Images.SetKeyName(5, "Apps-preferences-contact-list-icon.png")
        Me.Imagtree.Images.SetKeyName(6, "Apps-office-address-book-icon.png")
        Me.Imagtree.Images.SetKeyName(7, "Folder-apps-copy-icon.png")
        Me.Imagtree.Images.SetKeyName(8, "true03.ico")
        Me.Imagtree.Images.SetKeyName(9, "Apps-preferences-system-time-icon.png")
        Me.Imagtree.Images.SetKeyName(10, "Custom-Icon-Design-Pretty-Office-8-Right-align.ico")
        Me.Imagtree.Images.SetKeyName(11, "Arrow.ico")
        '
        'LblBlncStat
        '
        Me.LblBlncStat.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblBlncStat.Location = New System.Drawing.Point(6, 460)
        Me.LblBlncStat.Name = "LblBlncStat"
        Me.LblBlncStat.Size = New System.Drawing.Size(100, 21)
        Me.LblBlncStat.TabIndex = 102
        '
        'TxtBlnc
        '
        Me.TxtBlnc.BackColor = System.Drawing.Color.White
        Me.TxtBlnc.Location = New System.Drawing.Point(108, 460)
        Me.TxtBlnc.Name = "TxtBlnc"
        Me.TxtBlnc.ReadOnly = True
        Me.TxtBlnc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtBlnc.Size = New System.Drawing.Size(125, 20)
        Me.TxtBlnc.TabIndex = 100
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl5.Location = New System.Drawing.Point(239, 460)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(100, 21)
        Me.Lbl5.TabIndex = 101
        '
        'P1
        '
        Me.P1.Location = New System.Drawing.Point(4, 446)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(338, 12)
        Me.P1.TabIndex = 84
        '
        'GBR2
        '
        Me.GBR2.Controls.Add(Me.LblSubType1)
        Me.GBR2.Controls.Add(Me.CmbSubtype1)
        Me.GBR2.Controls.Add(Me.LEVLE)
        Me.GBR2.Controls.Add(Me.Txtparaccname)
        Me.GBR2.Controls.Add(Me.Combtype2)
        Me.GBR2.Controls.Add(Me.Combtype1)
        Me.GBR2.Controls.Add(Me.Combtype0)
        Me.GBR2.Controls.Add(Me.Lblacctype)
        Me.GBR2.Controls.Add(Me.Lblaccno)
        Me.GBR2.Controls.Add(Me.Txtparaccno)
        Me.GBR2.Controls.Add(Me.Txtaccen)
        Me.GBR2.Controls.Add(Me.Txtaccar)
        Me.GBR2.Controls.Add(Me.Txtaccno)
        Me.GBR2.Controls.Add(Me.Lblparentacc)
        Me.GBR2.Controls.Add(Me.Lblaccen)
        Me.GBR2.Controls.Add(Me.Lblaccar)
        Me.GBR2.Location = New System.Drawing.Point(346, 85)
        Me.GBR2.Name = "GBR2"
        Me.GBR2.Size = New System.Drawing.Size(446, 152)
        Me.GBR2.TabIndex = 4
        Me.GBR2.TabStop = False
        '
        'LblSubType1
        '
        Me.LblSubType1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblSubType1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSubType1.Location = New System.Drawing.Point(113, 119)
        Me.LblSubType1.Name = "LblSubType1"
        Me.LblSubType1.Size = New System.Drawing.Size(37, 24)
        Me.LblSubType1.TabIndex = 59
        Me.LblSubType1.Text = "نوعيه"
        '
        'CmbSubtype1
        '
        Me.CmbSubtype1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSubtype1.FormattingEnabled = True
        Me.CmbSubtype1.Location = New System.Drawing.Point(6, 118)
        Me.CmbSubtype1.Name = "CmbSubtype1"
        Me.CmbSubtype1.Size = New System.Drawing.Size(101, 21)
        Me.CmbSubtype1.TabIndex = 58
        '
        'LEVLE
        '
        Me.LEVLE.BackColor = System.Drawing.Color.White
        Me.LEVLE.Location = New System.Drawing.Point(6, 16)
        Me.LEVLE.Name = "LEVLE"
        Me.LEVLE.Size = New System.Drawing.Size(44, 20)
        Me.LEVLE.TabIndex = 57
        '
        'Txtparaccname
        '
        Me.Txtparaccname.BackColor = System.Drawing.Color.White
        Me.Txtparaccname.Location = New System.Drawing.Point(6, 93)
        Me.Txtparaccname.Name = "Txtparaccname"
        Me.Txtparaccname.Size = New System.Drawing.Size(197, 20)
        Me.Txtparaccname.TabIndex = 56
        '
        'Combtype2
        '
        Me.Combtype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combtype2.FormattingEnabled = True
        Me.Combtype2.Location = New System.Drawing.Point(-55, 117)
        Me.Combtype2.Name = "Combtype2"
        Me.Combtype2.Size = New System.Drawing.Size(151, 21)
        Me.Combtype2.TabIndex = 9
        '
        'Combtype1
        '
        Me.Combtype1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combtype1.FormattingEnabled = True
        Me.Combtype1.Location = New System.Drawing.Point(6, 118)
        Me.Combtype1.Name = "Combtype1"
        Me.Combtype1.Size = New System.Drawing.Size(101, 21)
        Me.Combtype1.TabIndex = 8
        '
        'Combtype0
        '
        Me.Combtype0.BackColor = System.Drawing.Color.White
        Me.Combtype0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combtype0.FormattingEnabled = True
        Me.Combtype0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Combtype0.Location = New System.Drawing.Point(159, 120)
        Me.Combtype0.Name = "Combtype0"
        Me.Combtype0.Size = New System.Drawing.Size(151, 21)
        Me.Combtype0.TabIndex = 7
        '
        'Lblacctype
        '
        Me.Lblacctype.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblacctype.Location = New System.Drawing.Point(316, 120)
        Me.Lblacctype.Name = "Lblacctype"
        Me.Lblacctype.Size = New System.Drawing.Size(124, 24)
        Me.Lblacctype.TabIndex = 53
        '
        'Lblaccno
        '
        Me.Lblaccno.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblaccno.Location = New System.Drawing.Point(316, 14)
        Me.Lblaccno.Name = "Lblaccno"
        Me.Lblaccno.Size = New System.Drawing.Size(124, 24)
        Me.Lblaccno.TabIndex = 50
        '
        'Txtparaccno
        '
        Me.Txtparaccno.BackColor = System.Drawing.Color.White
        Me.Txtparaccno.Location = New System.Drawing.Point(204, 93)
        Me.Txtparaccno.Name = "Txtparaccno"
        Me.Txtparaccno.Size = New System.Drawing.Size(107, 20)
        Me.Txtparaccno.TabIndex = 49
        '
        'Txtaccen
        '
        Me.Txtaccen.BackColor = System.Drawing.Color.White
        Me.Txtaccen.Location = New System.Drawing.Point(6, 67)
        Me.Txtaccen.Name = "Txtaccen"
        Me.Txtaccen.Size = New System.Drawing.Size(304, 20)
        Me.Txtaccen.TabIndex = 6
        '
        'Txtaccar
        '
        Me.Txtaccar.BackColor = System.Drawing.Color.White
        Me.Txtaccar.Location = New System.Drawing.Point(6, 42)
        Me.Txtaccar.Name = "Txtaccar"
        Me.Txtaccar.Size = New System.Drawing.Size(304, 20)
        Me.Txtaccar.TabIndex = 5
        '
        'Txtaccno
        '
        Me.Txtaccno.BackColor = System.Drawing.Color.White
        Me.Txtaccno.Location = New System.Drawing.Point(58, 16)
        Me.Txtaccno.Name = "Txtaccno"
        Me.Txtaccno.Size = New System.Drawing.Size(252, 20)
        Me.Txtaccno.TabIndex = 4
        '
        'Lblparentacc
        '
        Me.Lblparentacc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblparentacc.Location = New System.Drawing.Point(317, 93)
        Me.Lblparentacc.Name = "Lblparentacc"
        Me.Lblparentacc.Size = New System.Drawing.Size(124, 24)
        Me.Lblparentacc.TabIndex = 45
        '
        'Lblaccen
        '
        Me.Lblaccen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblaccen.Location = New System.Drawing.Point(316, 66)
        Me.Lblaccen.Name = "Lblaccen"
        Me.Lblaccen.Size = New System.Drawing.Size(124, 24)
        Me.Lblaccen.TabIndex = 44
        '
        'Lblaccar
        '
        Me.Lblaccar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblaccar.Location = New System.Drawing.Point(316, 40)
        Me.Lblaccar.Name = "Lblaccar"
        Me.Lblaccar.Size = New System.Drawing.Size(124, 24)
        Me.Lblaccar.TabIndex = 43
        '
        'GBR3
        '
        Me.GBR3.Controls.Add(Me.Chkindivd)
        Me.GBR3.Controls.Add(Me.Chkgeneral)
        Me.GBR3.Location = New System.Drawing.Point(345, 39)
        Me.GBR3.Name = "GBR3"
        Me.GBR3.Size = New System.Drawing.Size(447, 49)
        Me.GBR3.TabIndex = 79
        Me.GBR3.TabStop = False
        '
        'Chkindivd
        '
        Me.Chkindivd.AutoSize = True
        Me.Chkindivd.Location = New System.Drawing.Point(216, 18)
        Me.Chkindivd.Name = "Chkindivd"
        Me.Chkindivd.Size = New System.Drawing.Size(14, 13)
        Me.Chkindivd.TabIndex = 3
        Me.Chkindivd.TabStop = True
        Me.Chkindivd.UseVisualStyleBackColor = True
        '
        'Chkgeneral
        '
        Me.Chkgeneral.AutoSize = True
        Me.Chkgeneral.Checked = True
        Me.Chkgeneral.Location = New System.Drawing.Point(353, 16)
        Me.Chkgeneral.Name = "Chkgeneral"
        Me.Chkgeneral.Size = New System.Drawing.Size(14, 13)
        Me.Chkgeneral.TabIndex = 2
        Me.Chkgeneral.TabStop = True
        Me.Chkgeneral.UseVisualStyleBackColor = True
        '
        'ErrPrv1
        '
        Me.ErrPrv1.ContainerControl = Me
        Me.ErrPrv1.RightToLeft = True
        '
        'TabCtrl1
        '
        Me.TabCtrl1.Controls.Add(Me.TabPage1)
        Me.TabCtrl1.Controls.Add(Me.TabPage3)
        Me.TabCtrl1.Controls.Add(Me.TabPage2)
        Me.TabCtrl1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TabCtrl1.ImageList = Me.ImageList2
        Me.TabCtrl1.Location = New System.Drawing.Point(346, 262)
        Me.TabCtrl1.Name = "TabCtrl1"
        Me.TabCtrl1.SelectedIndex = 0
        Me.TabCtrl1.Size = New System.Drawing.Size(447, 271)
        Me.TabCtrl1.TabIndex = 82
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TxtVatNo)
        Me.TabPage1.Controls.Add(Me.LblvatNo)
        Me.TabPage1.Controls.Add(Me.TxtAccDate)
        Me.TabPage1.Controls.Add(Me.TxtOther)
        Me.TabPage1.Controls.Add(Me.TxtFax)
        Me.TabPage1.Controls.Add(Me.CombSales)
        Me.TabPage1.Controls.Add(Me.TxtEmail)
        Me.TabPage1.Controls.Add(Me.TxtEmp)
        Me.TabPage1.Controls.Add(Me.TxtMobile)
        Me.TabPage1.Controls.Add(Me.TxtTel)
        Me.TabPage1.Controls.Add(Me.TxtAdress2)
        Me.TabPage1.Controls.Add(Me.TxtAdress1)
        Me.TabPage1.Controls.Add(Me.LAB18)
        Me.TabPage1.Controls.Add(Me.LAB17)
        Me.TabPage1.Controls.Add(Me.LAB16)
        Me.TabPage1.Controls.Add(Me.LAB15)
        Me.TabPage1.Controls.Add(Me.LAB14)
        Me.TabPage1.Controls.Add(Me.LAB13)
        Me.TabPage1.Controls.Add(Me.LAB12)
        Me.TabPage1.Controls.Add(Me.LAB11)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(439, 240)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TxtVatNo
        '
        Me.TxtVatNo.BackColor = System.Drawing.Color.White
        Me.TxtVatNo.Location = New System.Drawing.Point(26, 201)
        Me.TxtVatNo.Name = "TxtVatNo"
        Me.TxtVatNo.Size = New System.Drawing.Size(117, 24)
        Me.TxtVatNo.TabIndex = 90
        '
        'LblvatNo
        '
        Me.LblvatNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblvatNo.Location = New System.Drawing.Point(145, 199)
        Me.LblvatNo.Name = "LblvatNo"
        Me.LblvatNo.Size = New System.Drawing.Size(92, 24)
        Me.LblvatNo.TabIndex = 91
        '
        'TxtAccDate
        '
        Me.TxtAccDate.Location = New System.Drawing.Point(241, 198)
        Me.TxtAccDate.Mask = "## /## /####"
        Me.TxtAccDate.Name = "TxtAccDate"
        Me.TxtAccDate.Size = New System.Drawing.Size(89, 24)
        Me.TxtAccDate.TabIndex = 19
        '
        'TxtOther
        '
        Me.TxtOther.BackColor = System.Drawing.Color.White
        Me.TxtOther.Location = New System.Drawing.Point(26, 92)
        Me.TxtOther.Name = "TxtOther"
        Me.TxtOther.Size = New System.Drawing.Size(124, 24)
        Me.TxtOther.TabIndex = 15
        '
        'TxtFax
        '
        Me.TxtFax.BackColor = System.Drawing.Color.White
        Me.TxtFax.Location = New System.Drawing.Point(26, 65)
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(124, 24)
        Me.TxtFax.TabIndex = 13
        '
        'CombSales
        '
        Me.CombSales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CombSales.FormattingEnabled = True
        Me.CombSales.Location = New System.Drawing.Point(27, 146)
        Me.CombSales.Name = "CombSales"
        Me.CombSales.Size = New System.Drawing.Size(303, 24)
        Me.CombSales.TabIndex = 17
        '
        'TxtEmail
        '
        Me.TxtEmail.BackColor = System.Drawing.Color.White
        Me.TxtEmail.Location = New System.Drawing.Point(26, 174)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(304, 24)
        Me.TxtEmail.TabIndex = 18
        '
        'TxtEmp
        '
        Me.TxtEmp.BackColor = System.Drawing.Color.White
        Me.TxtEmp.Location = New System.Drawing.Point(26, 119)
        Me.TxtEmp.Name = "TxtEmp"
        Me.TxtEmp.Size = New System.Drawing.Size(304, 24)
        Me.TxtEmp.TabIndex = 16
        '
        'TxtMobile
        '
        Me.TxtMobile.BackColor = System.Drawing.Color.White
        Me.TxtMobile.Location = New System.Drawing.Point(156, 92)
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Size = New System.Drawing.Size(174, 24)
        Me.TxtMobile.TabIndex = 14
        '
        'TxtTel
        '
        Me.TxtTel.BackColor = System.Drawing.Color.White
        Me.TxtTel.Location = New System.Drawing.Point(156, 65)
        Me.TxtTel.Name = "TxtTel"
        Me.TxtTel.Size = New System.Drawing.Size(174, 24)
        Me.TxtTel.TabIndex = 12
        '
        'TxtAdress2
        '
        Me.TxtAdress2.BackColor = System.Drawing.Color.White
        Me.TxtAdress2.Location = New System.Drawing.Point(26, 38)
        Me.TxtAdress2.Name = "TxtAdress2"
        Me.TxtAdress2.Size = New System.Drawing.Size(304, 24)
        Me.TxtAdress2.TabIndex = 11
        '
        'TxtAdress1
        '
        Me.TxtAdress1.BackColor = System.Drawing.Color.White
        Me.TxtAdress1.Location = New System.Drawing.Point(26, 11)
        Me.TxtAdress1.Name = "TxtAdress1"
        Me.TxtAdress1.Size = New System.Drawing.Size(304, 24)
        Me.TxtAdress1.TabIndex = 10
        '
        'LAB18
        '
        Me.LAB18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB18.Location = New System.Drawing.Point(336, 190)
        Me.LAB18.Name = "LAB18"
        Me.LAB18.Size = New System.Drawing.Size(97, 24)
        Me.LAB18.TabIndex = 89
        '
        'LAB17
        '
        Me.LAB17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB17.Location = New System.Drawing.Point(336, 166)
        Me.LAB17.Name = "LAB17"
        Me.LAB17.Size = New System.Drawing.Size(97, 24)
        Me.LAB17.TabIndex = 88
        '
        'LAB16
        '
        Me.LAB16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB16.Location = New System.Drawing.Point(336, 142)
        Me.LAB16.Name = "LAB16"
        Me.LAB16.Size = New System.Drawing.Size(97, 24)
        Me.LAB16.TabIndex = 87
        '
        'LAB15
        '
        Me.LAB15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB15.Location = New System.Drawing.Point(336, 116)
        Me.LAB15.Name = "LAB15"
        Me.LAB15.Size = New System.Drawing.Size(97, 24)
        Me.LAB15.TabIndex = 86
        '
        'LAB14
        '
        Me.LAB14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB14.Location = New System.Drawing.Point(336, 92)
        Me.LAB14.Name = "LAB14"
        Me.LAB14.Size = New System.Drawing.Size(97, 24)
        Me.LAB14.TabIndex = 85
        '
        'LAB13
        '
        Me.LAB13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB13.Location = New System.Drawing.Point(336, 66)
        Me.LAB13.Name = "LAB13"
        Me.LAB13.Size = New System.Drawing.Size(97, 24)
        Me.LAB13.TabIndex = 84
        '
        'LAB12
        '
        Me.LAB12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB12.Location = New System.Drawing.Point(336, 41)
        Me.LAB12.Name = "LAB12"
        Me.LAB12.Size = New System.Drawing.Size(97, 24)
        Me.LAB12.TabIndex = 83
        '
        'LAB11
        '
        Me.LAB11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB11.Location = New System.Drawing.Point(336, 14)
        Me.LAB11.Name = "LAB11"
        Me.LAB11.Size = New System.Drawing.Size(97, 24)
        Me.LAB11.TabIndex = 82
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TXTSARFPRICE)
        Me.TabPage3.Controls.Add(Me.TxtOpBCurrDb)
        Me.TabPage3.Controls.Add(Me.TxtOpBCurrCr)
        Me.TabPage3.Controls.Add(Me.BtnCurr)
        Me.TabPage3.Controls.Add(Me.CombCurr)
        Me.TabPage3.Controls.Add(Me.TxtOpBDb)
        Me.TabPage3.Controls.Add(Me.TxtOpBCr)
        Me.TabPage3.Controls.Add(Me.LAB27)
        Me.TabPage3.Controls.Add(Me.LAB26)
        Me.TabPage3.Controls.Add(Me.LAB25)
        Me.TabPage3.Controls.Add(Me.LAB24)
        Me.TabPage3.Controls.Add(Me.LAB23)
        Me.TabPage3.Controls.Add(Me.LAB22)
        Me.TabPage3.Controls.Add(Me.LAB21)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 27)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(439, 240)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TXTSARFPRICE
        '
        Me.TXTSARFPRICE.BackColor = System.Drawing.Color.White
        Me.TXTSARFPRICE.Location = New System.Drawing.Point(176, 118)
        Me.TXTSARFPRICE.Name = "TXTSARFPRICE"
        Me.TXTSARFPRICE.Size = New System.Drawing.Size(35, 24)
        Me.TXTSARFPRICE.TabIndex = 102
        '
        'TxtOpBCurrDb
        '
        Me.TxtOpBCurrDb.BackColor = System.Drawing.Color.White
        Me.TxtOpBCurrDb.Location = New System.Drawing.Point(183, 153)
        Me.TxtOpBCurrDb.Name = "TxtOpBCurrDb"
        Me.TxtOpBCurrDb.Size = New System.Drawing.Size(68, 24)
        Me.TxtOpBCurrDb.TabIndex = 32
        '
        'TxtOpBCurrCr
        '
        Me.TxtOpBCurrCr.BackColor = System.Drawing.Color.White
        Me.TxtOpBCurrCr.Location = New System.Drawing.Point(33, 153)
        Me.TxtOpBCurrCr.Name = "TxtOpBCurrCr"
        Me.TxtOpBCurrCr.Size = New System.Drawing.Size(68, 24)
        Me.TxtOpBCurrCr.TabIndex = 31
        '
        'BtnCurr
        '
        Me.BtnCurr.Location = New System.Drawing.Point(138, 117)
        Me.BtnCurr.Name = "BtnCurr"
        Me.BtnCurr.Size = New System.Drawing.Size(37, 25)
        Me.BtnCurr.TabIndex = 33
        Me.BtnCurr.UseVisualStyleBackColor = True
        '
        'CombCurr
        '
        Me.CombCurr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CombCurr.FormattingEnabled = True
        Me.CombCurr.Location = New System.Drawing.Point(212, 118)
        Me.CombCurr.Name = "CombCurr"
        Me.CombCurr.Size = New System.Drawing.Size(131, 24)
        Me.CombCurr.TabIndex = 30
        '
        'TxtOpBDb
        '
        Me.TxtOpBDb.BackColor = System.Drawing.Color.White
        Me.TxtOpBDb.Location = New System.Drawing.Point(183, 47)
        Me.TxtOpBDb.Name = "TxtOpBDb"
        Me.TxtOpBDb.Size = New System.Drawing.Size(68, 24)
        Me.TxtOpBDb.TabIndex = 29
        '
        'TxtOpBCr
        '
        Me.TxtOpBCr.BackColor = System.Drawing.Color.White
        Me.TxtOpBCr.Location = New System.Drawing.Point(33, 47)
        Me.TxtOpBCr.Name = "TxtOpBCr"
        Me.TxtOpBCr.Size = New System.Drawing.Size(68, 24)
        Me.TxtOpBCr.TabIndex = 28
        '
        'LAB27
        '
        Me.LAB27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB27.Location = New System.Drawing.Point(107, 153)
        Me.LAB27.Name = "LAB27"
        Me.LAB27.Size = New System.Drawing.Size(75, 24)
        Me.LAB27.TabIndex = 101
        '
        'LAB26
        '
        Me.LAB26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB26.Location = New System.Drawing.Point(257, 153)
        Me.LAB26.Name = "LAB26"
        Me.LAB26.Size = New System.Drawing.Size(66, 24)
        Me.LAB26.TabIndex = 100
        '
        'LAB25
        '
        Me.LAB25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB25.Location = New System.Drawing.Point(346, 118)
        Me.LAB25.Name = "LAB25"
        Me.LAB25.Size = New System.Drawing.Size(75, 24)
        Me.LAB25.TabIndex = 99
        '
        'LAB24
        '
        Me.LAB24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB24.Location = New System.Drawing.Point(107, 47)
        Me.LAB24.Name = "LAB24"
        Me.LAB24.Size = New System.Drawing.Size(66, 24)
        Me.LAB24.TabIndex = 98
        '
        'LAB23
        '
        Me.LAB23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB23.Location = New System.Drawing.Point(253, 47)
        Me.LAB23.Name = "LAB23"
        Me.LAB23.Size = New System.Drawing.Size(75, 24)
        Me.LAB23.TabIndex = 97
        '
        'LAB22
        '
        Me.LAB22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB22.Location = New System.Drawing.Point(125, 85)
        Me.LAB22.Name = "LAB22"
        Me.LAB22.Size = New System.Drawing.Size(299, 24)
        Me.LAB22.TabIndex = 96
        '
        'LAB21
        '
        Me.LAB21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB21.Location = New System.Drawing.Point(122, 12)
        Me.LAB21.Name = "LAB21"
        Me.LAB21.Size = New System.Drawing.Size(302, 24)
        Me.LAB21.TabIndex = 95
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ChkCostNeeded)
        Me.TabPage2.Controls.Add(Me.ChkMobileMssg)
        Me.TabPage2.Controls.Add(Me.TxtAccNotes)
        Me.TabPage2.Controls.Add(Me.TxtAccStop)
        Me.TabPage2.Controls.Add(Me.ChkAccNotes)
        Me.TabPage2.Controls.Add(Me.ChkAccStop)
        Me.TabPage2.Controls.Add(Me.CombScureAcc)
        Me.TabPage2.Controls.Add(Me.TxtLimtDay)
        Me.TabPage2.Controls.Add(Me.TxtLimtAm)
        Me.TabPage2.Controls.Add(Me.LAB20)
        Me.TabPage2.Controls.Add(Me.LAB19)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 27)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(439, 240)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ChkCostNeeded
        '
        Me.ChkCostNeeded.Location = New System.Drawing.Point(228, 197)
        Me.ChkCostNeeded.Name = "ChkCostNeeded"
        Me.ChkCostNeeded.Size = New System.Drawing.Size(202, 21)
        Me.ChkCostNeeded.TabIndex = 93
        Me.ChkCostNeeded.Text = "CheckBox1"
        Me.ChkCostNeeded.UseVisualStyleBackColor = True
        '
        'ChkMobileMssg
        '
        Me.ChkMobileMssg.Location = New System.Drawing.Point(226, 66)
        Me.ChkMobileMssg.Name = "ChkMobileMssg"
        Me.ChkMobileMssg.Size = New System.Drawing.Size(207, 22)
        Me.ChkMobileMssg.TabIndex = 23
        Me.ChkMobileMssg.Text = "CheckBox1"
        Me.ChkMobileMssg.UseVisualStyleBackColor = True
        '
        'TxtAccNotes
        '
        Me.TxtAccNotes.BackColor = System.Drawing.Color.White
        Me.TxtAccNotes.Location = New System.Drawing.Point(30, 172)
        Me.TxtAccNotes.Name = "TxtAccNotes"
        Me.TxtAccNotes.Size = New System.Drawing.Size(384, 24)
        Me.TxtAccNotes.TabIndex = 27
        '
        'TxtAccStop
        '
        Me.TxtAccStop.BackColor = System.Drawing.Color.White
        Me.TxtAccStop.Location = New System.Drawing.Point(49, 115)
        Me.TxtAccStop.Name = "TxtAccStop"
        Me.TxtAccStop.Size = New System.Drawing.Size(384, 24)
        Me.TxtAccStop.TabIndex = 25
        '
        'ChkAccNotes
        '
        Me.ChkAccNotes.Location = New System.Drawing.Point(222, 145)
        Me.ChkAccNotes.Name = "ChkAccNotes"
        Me.ChkAccNotes.Size = New System.Drawing.Size(202, 21)
        Me.ChkAccNotes.TabIndex = 26
        Me.ChkAccNotes.Text = "CheckBox1"
        Me.ChkAccNotes.UseVisualStyleBackColor = True
        '
        'ChkAccStop
        '
        Me.ChkAccStop.Location = New System.Drawing.Point(222, 85)
        Me.ChkAccStop.Name = "ChkAccStop"
        Me.ChkAccStop.Size = New System.Drawing.Size(207, 22)
        Me.ChkAccStop.TabIndex = 24
        Me.ChkAccStop.Text = "CheckBox1"
        Me.ChkAccStop.UseVisualStyleBackColor = True
        '
        'CombScureAcc
        '
        Me.CombScureAcc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CombScureAcc.FormattingEnabled = True
        Me.CombScureAcc.Location = New System.Drawing.Point(177, 42)
        Me.CombScureAcc.Name = "CombScureAcc"
        Me.CombScureAcc.Size = New System.Drawing.Size(153, 24)
        Me.CombScureAcc.TabIndex = 22
        '
        'TxtLimtDay
        '
        Me.TxtLimtDay.BackColor = System.Drawing.Color.White
        Me.TxtLimtDay.Location = New System.Drawing.Point(177, 12)
        Me.TxtLimtDay.Name = "TxtLimtDay"
        Me.TxtLimtDay.Size = New System.Drawing.Size(49, 24)
        Me.TxtLimtDay.TabIndex = 21
        '
        'TxtLimtAm
        '
        Me.TxtLimtAm.BackColor = System.Drawing.Color.White
        Me.TxtLimtAm.Location = New System.Drawing.Point(232, 12)
        Me.TxtLimtAm.Name = "TxtLimtAm"
        Me.TxtLimtAm.Size = New System.Drawing.Size(98, 24)
        Me.TxtLimtAm.TabIndex = 20
        '
        'LAB20
        '
        Me.LAB20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB20.Location = New System.Drawing.Point(336, 39)
        Me.LAB20.Name = "LAB20"
        Me.LAB20.Size = New System.Drawing.Size(97, 24)
        Me.LAB20.TabIndex = 92
        '
        'LAB19
        '
        Me.LAB19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB19.Location = New System.Drawing.Point(336, 12)
        Me.LAB19.Name = "LAB19"
        Me.LAB19.Size = New System.Drawing.Size(97, 24)
        Me.LAB19.TabIndex = 91
        '
        'BtnDelete
        '
        Me.BtnDelete.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnDelete.AutoCheck = False
        Me.BtnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnDelete.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelete.ImageKey = "(none)"
        Me.BtnDelete.Location = New System.Drawing.Point(452, 3)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(85, 40)
        Me.BtnDelete.TabIndex = 71
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'TxtDDACC
        '
        Me.TxtDDACC.BackColor = System.Drawing.Color.White
        Me.TxtDDACC.Location = New System.Drawing.Point(58, 524)
        Me.TxtDDACC.Name = "TxtDDACC"
        Me.TxtDDACC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtDDACC.Size = New System.Drawing.Size(125, 20)
        Me.TxtDDACC.TabIndex = 101
        '
        'TxtCrACC
        '
        Me.TxtCrACC.BackColor = System.Drawing.Color.White
        Me.TxtCrACC.Location = New System.Drawing.Point(189, 524)
        Me.TxtCrACC.Name = "TxtCrACC"
        Me.TxtCrACC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtCrACC.Size = New System.Drawing.Size(125, 20)
        Me.TxtCrACC.TabIndex = 102
        '
        'BtnTree
        '
        Me.BtnTree.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnTree.AutoCheck = False
        Me.BtnTree.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnTree.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTree.Image = CType(resources.GetObject("BtnTree.Image"), System.Drawing.Image)
        Me.BtnTree.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTree.Location = New System.Drawing.Point(112, 3)
        Me.BtnTree.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnTree.Name = "BtnTree"
        Me.BtnTree.Size = New System.Drawing.Size(85, 40)
        Me.BtnTree.TabIndex = 78
        Me.BtnTree.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnTree.UseVisualStyleBackColor = False
        '
        'BtnMove
        '
        Me.BtnMove.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnMove.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnMove.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMove.Image = CType(resources.GetObject("BtnMove.Image"), System.Drawing.Image)
        Me.BtnMove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMove.Location = New System.Drawing.Point(282, 3)
        Me.BtnMove.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnMove.Name = "BtnMove"
        Me.BtnMove.Size = New System.Drawing.Size(85, 40)
        Me.BtnMove.TabIndex = 77
        Me.BtnMove.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnMove.UseVisualStyleBackColor = False
        '
        'BtnNew
        '
        Me.BtnNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnNew.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNew.Location = New System.Drawing.Point(622, 3)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(85, 40)
        Me.BtnNew.TabIndex = 76
        Me.BtnNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnExit.AutoCheck = False
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(27, 3)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(85, 40)
        Me.BtnExit.TabIndex = 75
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'Btnprint
        '
        Me.Btnprint.Appearance = System.Windows.Forms.Appearance.Button
        Me.Btnprint.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btnprint.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnprint.Image = CType(resources.GetObject("Btnprint.Image"), System.Drawing.Image)
        Me.Btnprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnprint.Location = New System.Drawing.Point(197, 3)
        Me.Btnprint.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Btnprint.Name = "Btnprint"
        Me.Btnprint.Size = New System.Drawing.Size(85, 40)
        Me.Btnprint.TabIndex = 74
        Me.Btnprint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Btnprint.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(367, 3)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(85, 40)
        Me.BtnSave.TabIndex = 73
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnEdit
        '
        Me.BtnEdit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnEdit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEdit.Location = New System.Drawing.Point(537, 3)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(85, 40)
        Me.BtnEdit.TabIndex = 70
        Me.BtnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'BtnRoot
        '
        Me.BtnRoot.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnRoot.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnRoot.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRoot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnRoot.Image = CType(resources.GetObject("BtnRoot.Image"), System.Drawing.Image)
        Me.BtnRoot.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRoot.Location = New System.Drawing.Point(707, 3)
        Me.BtnRoot.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnRoot.Name = "BtnRoot"
        Me.BtnRoot.Size = New System.Drawing.Size(85, 40)
        Me.BtnRoot.TabIndex = 69
        Me.BtnRoot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnRoot.UseVisualStyleBackColor = False
        '
        'TabCtrl2
        '
        Me.TabCtrl2.Controls.Add(Me.TabPage4)
        Me.TabCtrl2.Controls.Add(Me.TabPage5)
        Me.TabCtrl2.ImageList = Me.ImageList2
        Me.TabCtrl2.Location = New System.Drawing.Point(506, 250)
        Me.TabCtrl2.Name = "TabCtrl2"
        Me.TabCtrl2.SelectedIndex = 0
        Me.TabCtrl2.Size = New System.Drawing.Size(449, 283)
        Me.TabCtrl2.TabIndex = 103
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TxtExclusionCase)
        Me.TabPage4.Controls.Add(Me.TxtCplxAcc)
        Me.TabPage4.Controls.Add(Me.TxtDepAcc)
        Me.TabPage4.Controls.Add(Me.CmbCplxAcc)
        Me.TabPage4.Controls.Add(Me.LblCplxVal)
        Me.TabPage4.Controls.Add(Me.CmbDepAcc)
        Me.TabPage4.Controls.Add(Me.LblDepAcc)
        Me.TabPage4.Controls.Add(Me.TxtDepVal)
        Me.TabPage4.Controls.Add(Me.TxtDepPrs)
        Me.TabPage4.Controls.Add(Me.LblDepVal)
        Me.TabPage4.Controls.Add(Me.MskPrchVal)
        Me.TabPage4.Controls.Add(Me.TxtPrchVal)
        Me.TabPage4.Controls.Add(Me.LblPrchVal)
        Me.TabPage4.Controls.Add(Me.MskBokVal)
        Me.TabPage4.Controls.Add(Me.TxtBokVal)
        Me.TabPage4.Controls.Add(Me.LblBokVal)
        Me.TabPage4.Controls.Add(Me.ListBox1)
        Me.TabPage4.ImageIndex = 1
        Me.TabPage4.Location = New System.Drawing.Point(4, 27)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(441, 252)
        Me.TabPage4.TabIndex = 5
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TxtExclusionCase
        '
        Me.TxtExclusionCase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtExclusionCase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtExclusionCase.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtExclusionCase.ForeColor = System.Drawing.Color.Red
        Me.TxtExclusionCase.Location = New System.Drawing.Point(4, 199)
        Me.TxtExclusionCase.Name = "TxtExclusionCase"
        Me.TxtExclusionCase.Size = New System.Drawing.Size(430, 23)
        Me.TxtExclusionCase.TabIndex = 107
        Me.TxtExclusionCase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtCplxAcc
        '
        Me.TxtCplxAcc.BackColor = System.Drawing.Color.White
        Me.TxtCplxAcc.Location = New System.Drawing.Point(5, 164)
        Me.TxtCplxAcc.Name = "TxtCplxAcc"
        Me.TxtCplxAcc.Size = New System.Drawing.Size(72, 20)
        Me.TxtCplxAcc.TabIndex = 106
        '
        'TxtDepAcc
        '
        Me.TxtDepAcc.BackColor = System.Drawing.Color.White
        Me.TxtDepAcc.Location = New System.Drawing.Point(5, 137)
        Me.TxtDepAcc.Name = "TxtDepAcc"
        Me.TxtDepAcc.Size = New System.Drawing.Size(72, 20)
        Me.TxtDepAcc.TabIndex = 105
        '
        'CmbCplxAcc
        '
        Me.CmbCplxAcc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCplxAcc.FormattingEnabled = True
        Me.CmbCplxAcc.Location = New System.Drawing.Point(81, 164)
        Me.CmbCplxAcc.Name = "CmbCplxAcc"
        Me.CmbCplxAcc.Size = New System.Drawing.Size(245, 21)
        Me.CmbCplxAcc.TabIndex = 103
        '
        'LblCplxVal
        '
        Me.LblCplxVal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCplxVal.Location = New System.Drawing.Point(333, 164)
        Me.LblCplxVal.Name = "LblCplxVal"
        Me.LblCplxVal.Size = New System.Drawing.Size(100, 24)
        Me.LblCplxVal.TabIndex = 104
        '
        'CmbDepAcc
        '
        Me.CmbDepAcc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDepAcc.FormattingEnabled = True
        Me.CmbDepAcc.Location = New System.Drawing.Point(81, 136)
        Me.CmbDepAcc.Name = "CmbDepAcc"
        Me.CmbDepAcc.Size = New System.Drawing.Size(245, 21)
        Me.CmbDepAcc.TabIndex = 101
        '
        'LblDepAcc
        '
        Me.LblDepAcc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDepAcc.Location = New System.Drawing.Point(333, 136)
        Me.LblDepAcc.Name = "LblDepAcc"
        Me.LblDepAcc.Size = New System.Drawing.Size(100, 24)
        Me.LblDepAcc.TabIndex = 102
        '
        'TxtDepVal
        '
        Me.TxtDepVal.BackColor = System.Drawing.Color.White
        Me.TxtDepVal.Location = New System.Drawing.Point(56, 94)
        Me.TxtDepVal.Name = "TxtDepVal"
        Me.TxtDepVal.Size = New System.Drawing.Size(140, 20)
        Me.TxtDepVal.TabIndex = 100
        '
        'TxtDepPrs
        '
        Me.TxtDepPrs.BackColor = System.Drawing.Color.White
        Me.TxtDepPrs.Location = New System.Drawing.Point(201, 94)
        Me.TxtDepPrs.Name = "TxtDepPrs"
        Me.TxtDepPrs.Size = New System.Drawing.Size(125, 20)
        Me.TxtDepPrs.TabIndex = 98
        '
        'LblDepVal
        '
        Me.LblDepVal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDepVal.Location = New System.Drawing.Point(332, 94)
        Me.LblDepVal.Name = "LblDepVal"
        Me.LblDepVal.Size = New System.Drawing.Size(100, 24)
        Me.LblDepVal.TabIndex = 99
        '
        'MskPrchVal
        '
        Me.MskPrchVal.Location = New System.Drawing.Point(104, 53)
        Me.MskPrchVal.Mask = "00 /00 /0000"
        Me.MskPrchVal.Name = "MskPrchVal"
        Me.MskPrchVal.Size = New System.Drawing.Size(93, 20)
        Me.MskPrchVal.TabIndex = 97
        '
        'TxtPrchVal
        '
        Me.TxtPrchVal.BackColor = System.Drawing.Color.White
        Me.TxtPrchVal.Location = New System.Drawing.Point(201, 53)
        Me.TxtPrchVal.Name = "TxtPrchVal"
        Me.TxtPrchVal.Size = New System.Drawing.Size(125, 20)
        Me.TxtPrchVal.TabIndex = 95
        '
        'LblPrchVal
        '
        Me.LblPrchVal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblPrchVal.Location = New System.Drawing.Point(332, 53)
        Me.LblPrchVal.Name = "LblPrchVal"
        Me.LblPrchVal.Size = New System.Drawing.Size(100, 24)
        Me.LblPrchVal.TabIndex = 96
        '
        'MskBokVal
        '
        Me.MskBokVal.Location = New System.Drawing.Point(104, 27)
        Me.MskBokVal.Mask = "## /## /####"
        Me.MskBokVal.Name = "MskBokVal"
        Me.MskBokVal.Size = New System.Drawing.Size(93, 20)
        Me.MskBokVal.TabIndex = 94
        '
        'TxtBokVal
        '
        Me.TxtBokVal.BackColor = System.Drawing.Color.White
        Me.TxtBokVal.Location = New System.Drawing.Point(201, 27)
        Me.TxtBokVal.Name = "TxtBokVal"
        Me.TxtBokVal.Size = New System.Drawing.Size(125, 20)
        Me.TxtBokVal.TabIndex = 92
        '
        'LblBokVal
        '
        Me.LblBokVal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblBokVal.Location = New System.Drawing.Point(332, 27)
        Me.LblBokVal.Name = "LblBokVal"
        Me.LblBokVal.Size = New System.Drawing.Size(100, 24)
        Me.LblBokVal.TabIndex = 93
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(3, 199)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(59, 17)
        Me.ListBox1.TabIndex = 1
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GRB3)
        Me.TabPage5.Controls.Add(Me.DGV1)
        Me.TabPage5.Controls.Add(Me.BtnAdd)
        Me.TabPage5.Controls.Add(Me.BtnDelRecrd)
        Me.TabPage5.ImageIndex = 4
        Me.TabPage5.Location = New System.Drawing.Point(4, 27)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(441, 252)
        Me.TabPage5.TabIndex = 7
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GRB3
        '
        Me.GRB3.Controls.Add(Me.TxtAddRemDate)
        Me.GRB3.Controls.Add(Me.CmbAddRemType)
        Me.GRB3.Controls.Add(Me.TxtAddRemPers)
        Me.GRB3.Controls.Add(Me.Label4)
        Me.GRB3.Controls.Add(Me.Label3)
        Me.GRB3.Controls.Add(Me.Label2)
        Me.GRB3.Controls.Add(Me.Label1)
        Me.GRB3.Controls.Add(Me.TxtAddRemAmount)
        Me.GRB3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB3.Location = New System.Drawing.Point(11, 3)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB3.Size = New System.Drawing.Size(413, 79)
        Me.GRB3.TabIndex = 4
        Me.GRB3.TabStop = False
        Me.GRB3.Text = "بيانات العملية "
        '
        'TxtAddRemDate
        '
        Me.TxtAddRemDate.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtAddRemDate.Location = New System.Drawing.Point(6, 20)
        Me.TxtAddRemDate.Mask = "00 /00 /0000"
        Me.TxtAddRemDate.Name = "TxtAddRemDate"
        Me.TxtAddRemDate.Size = New System.Drawing.Size(96, 24)
        Me.TxtAddRemDate.TabIndex = 59
        Me.TxtAddRemDate.ValidatingType = GetType(Date)
        '
        'CmbAddRemType
        '
        Me.CmbAddRemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAddRemType.FormattingEnabled = True
        Me.CmbAddRemType.Location = New System.Drawing.Point(239, 20)
        Me.CmbAddRemType.Name = "CmbAddRemType"
        Me.CmbAddRemType.Size = New System.Drawing.Size(86, 22)
        Me.CmbAddRemType.TabIndex = 58
        '
        'TxtAddRemPers
        '
        Me.TxtAddRemPers.BackColor = System.Drawing.Color.White
        Me.TxtAddRemPers.Location = New System.Drawing.Point(6, 48)
        Me.TxtAddRemPers.Name = "TxtAddRemPers"
        Me.TxtAddRemPers.Size = New System.Drawing.Size(96, 22)
        Me.TxtAddRemPers.TabIndex = 57
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(108, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 22)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "نسبة اهلاك%"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(330, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 22)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "المبلغ"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(105, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 22)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "التاريخ"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(330, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 22)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "نوع العملية"
        '
        'TxtAddRemAmount
        '
        Me.TxtAddRemAmount.BackColor = System.Drawing.Color.White
        Me.TxtAddRemAmount.Location = New System.Drawing.Point(239, 48)
        Me.TxtAddRemAmount.Name = "TxtAddRemAmount"
        Me.TxtAddRemAmount.Size = New System.Drawing.Size(86, 22)
        Me.TxtAddRemAmount.TabIndex = 51
        '
        'DGV1
        '
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(6, 118)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(419, 123)
        Me.DGV1.TabIndex = 3
        '
        'BtnAdd
        '
        Me.BtnAdd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdd.ImageKey = "(none)"
        Me.BtnAdd.Location = New System.Drawing.Point(231, 84)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(193, 32)
        Me.BtnAdd.TabIndex = 0
        Me.BtnAdd.Text = "اضافة للجدول"
        Me.BtnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdd.UseVisualStyleBackColor = False
        '
        'BtnDelRecrd
        '
        Me.BtnDelRecrd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnDelRecrd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnDelRecrd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelRecrd.ImageKey = "PROG (4).png"
        Me.BtnDelRecrd.ImageList = Me.ImageList2
        Me.BtnDelRecrd.Location = New System.Drawing.Point(6, 84)
        Me.BtnDelRecrd.Name = "BtnDelRecrd"
        Me.BtnDelRecrd.Size = New System.Drawing.Size(136, 32)
        Me.BtnDelRecrd.TabIndex = 2
        Me.BtnDelRecrd.Text = "حذف السجل"
        Me.BtnDelRecrd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelRecrd.UseVisualStyleBackColor = False
        '
        'TreeContextMenu
        '
        Me.TreeContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.STMenu})
        Me.TreeContextMenu.Name = "MyContextMenu"
        Me.TreeContextMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TreeContextMenu.Size = New System.Drawing.Size(137, 26)
        '
        'STMenu
        '
        Me.STMenu.Name = "STMenu"
        Me.STMenu.Size = New System.Drawing.Size(136, 22)
        Me.STMenu.Text = "كشف حساب"
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReDesWindow03TSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PopUpMenu.Size = New System.Drawing.Size(172, 26)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'ReDesWindow03TSM
        '
        Me.ReDesWindow03TSM.Checked = True
        Me.ReDesWindow03TSM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ReDesWindow03TSM.Name = "ReDesWindow03TSM"
        Me.ReDesWindow03TSM.Size = New System.Drawing.Size(171, 22)
        Me.ReDesWindow03TSM.Text = "اعادة تصميم النافذة"
        '
        'FLP1
        '
        Me.FLP1.Controls.Add(Me.BtnRoot)
        Me.FLP1.Controls.Add(Me.BtnNew)
        Me.FLP1.Controls.Add(Me.BtnEdit)
        Me.FLP1.Controls.Add(Me.BtnDelete)
        Me.FLP1.Controls.Add(Me.BtnSave)
        Me.FLP1.Controls.Add(Me.BtnMove)
        Me.FLP1.Controls.Add(Me.Btnprint)
        Me.FLP1.Controls.Add(Me.BtnTree)
        Me.FLP1.Controls.Add(Me.BtnExit)
        Me.FLP1.Location = New System.Drawing.Point(3, -2)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.Size = New System.Drawing.Size(792, 45)
        Me.FLP1.TabIndex = 104
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(798, 537)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.TabCtrl1)
        Me.Controls.Add(Me.TxtCrACC)
        Me.Controls.Add(Me.TxtDDACC)
        Me.Controls.Add(Me.GBR3)
        Me.Controls.Add(Me.GBR2)
        Me.Controls.Add(Me.GBR1)
        Me.Controls.Add(Me.TabCtrl2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form3"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form3"
        Me.GBR1.ResumeLayout(False)
        Me.GBR1.PerformLayout()
        Me.GBR2.ResumeLayout(False)
        Me.GBR2.PerformLayout()
        Me.GBR3.ResumeLayout(False)
        Me.GBR3.PerformLayout()
        CType(Me.ErrPrv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCtrl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabCtrl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GRB3.ResumeLayout(False)
        Me.GRB3.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TreeContextMenu.ResumeLayout(False)
        Me.PopUpMenu.ResumeLayout(False)
        Me.FLP1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
