Partial Class Form26
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form26))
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
        Me.TxtAccStop = New System.Windows.Forms.TextBox()
        Me.ChkAccNotes = New System.Windows.Forms.CheckBox()
        Me.ChkAccStop = New System.Windows.Forms.CheckBox()
        Me.TxtOpBDb = New System.Windows.Forms.TextBox()
        Me.TxtOpBCr = New System.Windows.Forms.TextBox()
        Me.LAB25 = New System.Windows.Forms.Label()
        Me.TxtCrACC = New System.Windows.Forms.TextBox()
        Me.TxtDDACC = New System.Windows.Forms.TextBox()
        Me.TxtAccNotes = New System.Windows.Forms.TextBox()
        Me.LEVLE = New System.Windows.Forms.TextBox()
        Me.Txtparaccname = New System.Windows.Forms.TextBox()
        Me.TabCtrl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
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
        Me.LAB24 = New System.Windows.Forms.Label()
        Me.LAB23 = New System.Windows.Forms.Label()
        Me.LAB22 = New System.Windows.Forms.Label()
        Me.LAB21 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Chkindivd = New System.Windows.Forms.RadioButton()
        Me.Chkgeneral = New System.Windows.Forms.RadioButton()
        Me.GBR3 = New System.Windows.Forms.GroupBox()
        Me.Lblacctype = New System.Windows.Forms.Label()
        Me.Lblaccno = New System.Windows.Forms.Label()
        Me.Txtparaccno = New System.Windows.Forms.TextBox()
        Me.Txtaccen = New System.Windows.Forms.TextBox()
        Me.Txtaccar = New System.Windows.Forms.TextBox()
        Me.Txtaccno = New System.Windows.Forms.TextBox()
        Me.ErrPrv1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Lblparentacc = New System.Windows.Forms.Label()
        Me.Lblaccen = New System.Windows.Forms.Label()
        Me.Lblaccar = New System.Windows.Forms.Label()
        Me.GBR2 = New System.Windows.Forms.GroupBox()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnRoot = New System.Windows.Forms.RadioButton()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.BtnSearch = New System.Windows.Forms.RadioButton()
        Me.BtnTree = New System.Windows.Forms.RadioButton()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReDesWindow26TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.GBR1.SuspendLayout()
        Me.TabCtrl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GBR3.SuspendLayout()
        CType(Me.ErrPrv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBR2.SuspendLayout()
        Me.FLP1.SuspendLayout()
        Me.PopUpMenu.SuspendLayout()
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
        Me.GBR1.Location = New System.Drawing.Point(6, 45)
        Me.GBR1.Name = "GBR1"
        Me.GBR1.Size = New System.Drawing.Size(341, 484)
        Me.GBR1.TabIndex = 103
        Me.GBR1.TabStop = False
        '
        'BDN
        '
        Me.BDN.ImageKey = "ArrowDown.ico"
        Me.BDN.ImageList = Me.ImageList2
        Me.BDN.Location = New System.Drawing.Point(4, 11)
        Me.BDN.Name = "BDN"
        Me.BDN.Size = New System.Drawing.Size(28, 28)
        Me.BDN.TabIndex = 111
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
        Me.ImageList2.Images.SetKeyName(9, "ArrowDown.ico")
        Me.ImageList2.Images.SetKeyName(10, "ArrowUp.ico")
        '
        'BUP
        '
        Me.BUP.ImageKey = "ArrowUp.ico"
        Me.BUP.ImageList = Me.ImageList2
        Me.BUP.Location = New System.Drawing.Point(31, 11)
        Me.BUP.Name = "BUP"
        Me.BUP.Size = New System.Drawing.Size(28, 28)
        Me.BUP.TabIndex = 110
        Me.BUP.UseVisualStyleBackColor = True
        '
        'TxtSearch
        '
        Me.TxtSearch.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtSearch.Location = New System.Drawing.Point(59, 14)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(188, 22)
        Me.TxtSearch.TabIndex = 109
        '
        'CmbSelectCase
        '
        Me.CmbSelectCase.BackColor = System.Drawing.Color.PaleTurquoise
        Me.CmbSelectCase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSelectCase.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmbSelectCase.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbSelectCase.FormattingEnabled = True
        Me.CmbSelectCase.Location = New System.Drawing.Point(249, 14)
        Me.CmbSelectCase.Name = "CmbSelectCase"
        Me.CmbSelectCase.Size = New System.Drawing.Size(93, 22)
        Me.CmbSelectCase.TabIndex = 108
        '
        'TrV1
        '
        Me.TrV1.BackColor = System.Drawing.Color.White
        Me.TrV1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TrV1.HideSelection = False
        Me.TrV1.ImageIndex = 0
        Me.TrV1.ImageList = Me.Imagtree
        Me.TrV1.Location = New System.Drawing.Point(11, 62)
        Me.TrV1.Name = "TrV1"
        Me.TrV1.SelectedImageIndex = 2
        Me.TrV1.Size = New System.Drawing.Size(324, 380)
        Me.TrV1.TabIndex = 103
        '
        'Imagtree
        '
        Me.Imagtree.ImageStream = CType(resources.GetObject("Imagtree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Imagtree.TransparentColor = System.Drawing.Color.Transparent
        Me.Imagtree.Images.SetKeyName(0, "Applications-icon.png")
        Me.Imagtree.Images.SetKeyName(1, "Apps-accessories-text-editor-icon.png")
        Me.Imagtree.Images.SetKeyName(2, "Apps-preferences-system-time-icon.png")
        Me.Imagtree.Images.SetKeyName(3, "Blue-Applications-icon.png")
        Me.Imagtree.Images.SetKeyName(4, "Apps-preferences-desktop-icons-icon.png")
        Me.Imagtree.Images.SetKeyName(5, "Apps-preferences-contact-list-icon.png")
        Me.Imagtree.Images.SetKeyName(6, "Apps-office-address-book-icon.png")
        Me.Imagtree.Images.SetKeyName(7, "Folder-apps-copy-icon.png")
        '
        'LblBlncStat
        '
        Me.LblBlncStat.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblBlncStat.Location = New System.Drawing.Point(2, 456)
        Me.LblBlncStat.Name = "LblBlncStat"
        Me.LblBlncStat.Size = New System.Drawing.Size(100, 21)
        Me.LblBlncStat.TabIndex = 102
        '
        'TxtBlnc
        '
        Me.TxtBlnc.BackColor = System.Drawing.Color.White
        Me.TxtBlnc.Location = New System.Drawing.Point(104, 456)
        Me.TxtBlnc.Name = "TxtBlnc"
        Me.TxtBlnc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtBlnc.Size = New System.Drawing.Size(125, 20)
        Me.TxtBlnc.TabIndex = 100
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl5.Location = New System.Drawing.Point(235, 456)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(100, 21)
        Me.Lbl5.TabIndex = 101
        '
        'P1
        '
        Me.P1.Location = New System.Drawing.Point(4, 441)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(338, 12)
        Me.P1.TabIndex = 84
        '
        'TxtAccStop
        '
        Me.TxtAccStop.BackColor = System.Drawing.Color.White
        Me.TxtAccStop.Location = New System.Drawing.Point(35, 103)
        Me.TxtAccStop.Name = "TxtAccStop"
        Me.TxtAccStop.Size = New System.Drawing.Size(384, 24)
        Me.TxtAccStop.TabIndex = 25
        '
        'ChkAccNotes
        '
        Me.ChkAccNotes.Location = New System.Drawing.Point(208, 133)
        Me.ChkAccNotes.Name = "ChkAccNotes"
        Me.ChkAccNotes.Size = New System.Drawing.Size(202, 21)
        Me.ChkAccNotes.TabIndex = 26
        Me.ChkAccNotes.Text = "CheckBox1"
        Me.ChkAccNotes.UseVisualStyleBackColor = True
        '
        'ChkAccStop
        '
        Me.ChkAccStop.Location = New System.Drawing.Point(208, 73)
        Me.ChkAccStop.Name = "ChkAccStop"
        Me.ChkAccStop.Size = New System.Drawing.Size(207, 22)
        Me.ChkAccStop.TabIndex = 24
        Me.ChkAccStop.Text = "CheckBox1"
        Me.ChkAccStop.UseVisualStyleBackColor = True
        '
        'TxtOpBDb
        '
        Me.TxtOpBDb.BackColor = System.Drawing.Color.White
        Me.TxtOpBDb.Location = New System.Drawing.Point(159, 53)
        Me.TxtOpBDb.Name = "TxtOpBDb"
        Me.TxtOpBDb.Size = New System.Drawing.Size(68, 24)
        Me.TxtOpBDb.TabIndex = 29
        '
        'TxtOpBCr
        '
        Me.TxtOpBCr.BackColor = System.Drawing.Color.White
        Me.TxtOpBCr.Location = New System.Drawing.Point(9, 53)
        Me.TxtOpBCr.Name = "TxtOpBCr"
        Me.TxtOpBCr.Size = New System.Drawing.Size(68, 24)
        Me.TxtOpBCr.TabIndex = 28
        '
        'LAB25
        '
        Me.LAB25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB25.Location = New System.Drawing.Point(322, 124)
        Me.LAB25.Name = "LAB25"
        Me.LAB25.Size = New System.Drawing.Size(75, 24)
        Me.LAB25.TabIndex = 99
        '
        'TxtCrACC
        '
        Me.TxtCrACC.BackColor = System.Drawing.Color.White
        Me.TxtCrACC.Location = New System.Drawing.Point(186, 527)
        Me.TxtCrACC.Name = "TxtCrACC"
        Me.TxtCrACC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtCrACC.Size = New System.Drawing.Size(125, 20)
        Me.TxtCrACC.TabIndex = 119
        '
        'TxtDDACC
        '
        Me.TxtDDACC.BackColor = System.Drawing.Color.White
        Me.TxtDDACC.Location = New System.Drawing.Point(55, 527)
        Me.TxtDDACC.Name = "TxtDDACC"
        Me.TxtDDACC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtDDACC.Size = New System.Drawing.Size(125, 20)
        Me.TxtDDACC.TabIndex = 118
        '
        'TxtAccNotes
        '
        Me.TxtAccNotes.BackColor = System.Drawing.Color.White
        Me.TxtAccNotes.Location = New System.Drawing.Point(16, 160)
        Me.TxtAccNotes.Name = "TxtAccNotes"
        Me.TxtAccNotes.Size = New System.Drawing.Size(384, 24)
        Me.TxtAccNotes.TabIndex = 27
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
        'TabCtrl1
        '
        Me.TabCtrl1.Controls.Add(Me.TabPage1)
        Me.TabCtrl1.Controls.Add(Me.TabPage3)
        Me.TabCtrl1.Controls.Add(Me.TabPage2)
        Me.TabCtrl1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TabCtrl1.ImageList = Me.ImageList2
        Me.TabCtrl1.Location = New System.Drawing.Point(354, 268)
        Me.TabCtrl1.Name = "TabCtrl1"
        Me.TabCtrl1.SelectedIndex = 0
        Me.TabCtrl1.Size = New System.Drawing.Size(446, 257)
        Me.TabCtrl1.TabIndex = 116
        '
        'TabPage1
        '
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
        Me.TabPage1.Location = New System.Drawing.Point(4, 32)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(438, 221)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TxtAccDate
        '
        Me.TxtAccDate.Location = New System.Drawing.Point(159, 191)
        Me.TxtAccDate.Mask = "## /## /####"
        Me.TxtAccDate.Name = "TxtAccDate"
        Me.TxtAccDate.Size = New System.Drawing.Size(154, 24)
        Me.TxtAccDate.TabIndex = 19
        '
        'TxtOther
        '
        Me.TxtOther.BackColor = System.Drawing.Color.White
        Me.TxtOther.Location = New System.Drawing.Point(14, 85)
        Me.TxtOther.Name = "TxtOther"
        Me.TxtOther.Size = New System.Drawing.Size(119, 24)
        Me.TxtOther.TabIndex = 15
        '
        'TxtFax
        '
        Me.TxtFax.BackColor = System.Drawing.Color.White
        Me.TxtFax.Location = New System.Drawing.Point(14, 58)
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(119, 24)
        Me.TxtFax.TabIndex = 13
        '
        'CombSales
        '
        Me.CombSales.FormattingEnabled = True
        Me.CombSales.Location = New System.Drawing.Point(15, 139)
        Me.CombSales.Name = "CombSales"
        Me.CombSales.Size = New System.Drawing.Size(298, 24)
        Me.CombSales.TabIndex = 17
        '
        'TxtEmail
        '
        Me.TxtEmail.BackColor = System.Drawing.Color.White
        Me.TxtEmail.Location = New System.Drawing.Point(14, 167)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(299, 24)
        Me.TxtEmail.TabIndex = 18
        '
        'TxtEmp
        '
        Me.TxtEmp.BackColor = System.Drawing.Color.White
        Me.TxtEmp.Location = New System.Drawing.Point(14, 112)
        Me.TxtEmp.Name = "TxtEmp"
        Me.TxtEmp.Size = New System.Drawing.Size(299, 24)
        Me.TxtEmp.TabIndex = 16
        '
        'TxtMobile
        '
        Me.TxtMobile.BackColor = System.Drawing.Color.White
        Me.TxtMobile.Location = New System.Drawing.Point(144, 85)
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Size = New System.Drawing.Size(169, 24)
        Me.TxtMobile.TabIndex = 14
        '
        'TxtTel
        '
        Me.TxtTel.BackColor = System.Drawing.Color.White
        Me.TxtTel.Location = New System.Drawing.Point(144, 58)
        Me.TxtTel.Name = "TxtTel"
        Me.TxtTel.Size = New System.Drawing.Size(169, 24)
        Me.TxtTel.TabIndex = 12
        '
        'TxtAdress2
        '
        Me.TxtAdress2.BackColor = System.Drawing.Color.White
        Me.TxtAdress2.Location = New System.Drawing.Point(14, 31)
        Me.TxtAdress2.Name = "TxtAdress2"
        Me.TxtAdress2.Size = New System.Drawing.Size(299, 24)
        Me.TxtAdress2.TabIndex = 11
        '
        'TxtAdress1
        '
        Me.TxtAdress1.BackColor = System.Drawing.Color.White
        Me.TxtAdress1.Location = New System.Drawing.Point(14, 4)
        Me.TxtAdress1.Name = "TxtAdress1"
        Me.TxtAdress1.Size = New System.Drawing.Size(299, 24)
        Me.TxtAdress1.TabIndex = 10
        '
        'LAB18
        '
        Me.LAB18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB18.Location = New System.Drawing.Point(324, 183)
        Me.LAB18.Name = "LAB18"
        Me.LAB18.Size = New System.Drawing.Size(92, 24)
        Me.LAB18.TabIndex = 89
        '
        'LAB17
        '
        Me.LAB17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB17.Location = New System.Drawing.Point(324, 159)
        Me.LAB17.Name = "LAB17"
        Me.LAB17.Size = New System.Drawing.Size(92, 24)
        Me.LAB17.TabIndex = 88
        '
        'LAB16
        '
        Me.LAB16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB16.Location = New System.Drawing.Point(324, 135)
        Me.LAB16.Name = "LAB16"
        Me.LAB16.Size = New System.Drawing.Size(92, 24)
        Me.LAB16.TabIndex = 87
        '
        'LAB15
        '
        Me.LAB15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB15.Location = New System.Drawing.Point(324, 109)
        Me.LAB15.Name = "LAB15"
        Me.LAB15.Size = New System.Drawing.Size(92, 24)
        Me.LAB15.TabIndex = 86
        '
        'LAB14
        '
        Me.LAB14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB14.Location = New System.Drawing.Point(324, 85)
        Me.LAB14.Name = "LAB14"
        Me.LAB14.Size = New System.Drawing.Size(92, 24)
        Me.LAB14.TabIndex = 85
        '
        'LAB13
        '
        Me.LAB13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB13.Location = New System.Drawing.Point(324, 59)
        Me.LAB13.Name = "LAB13"
        Me.LAB13.Size = New System.Drawing.Size(92, 24)
        Me.LAB13.TabIndex = 84
        '
        'LAB12
        '
        Me.LAB12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB12.Location = New System.Drawing.Point(324, 34)
        Me.LAB12.Name = "LAB12"
        Me.LAB12.Size = New System.Drawing.Size(92, 24)
        Me.LAB12.TabIndex = 83
        '
        'LAB11
        '
        Me.LAB11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB11.Location = New System.Drawing.Point(324, 7)
        Me.LAB11.Name = "LAB11"
        Me.LAB11.Size = New System.Drawing.Size(92, 24)
        Me.LAB11.TabIndex = 82
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TxtOpBDb)
        Me.TabPage3.Controls.Add(Me.TxtOpBCr)
        Me.TabPage3.Controls.Add(Me.LAB25)
        Me.TabPage3.Controls.Add(Me.LAB24)
        Me.TabPage3.Controls.Add(Me.LAB23)
        Me.TabPage3.Controls.Add(Me.LAB22)
        Me.TabPage3.Controls.Add(Me.LAB21)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 32)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(438, 221)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'LAB24
        '
        Me.LAB24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB24.Location = New System.Drawing.Point(83, 53)
        Me.LAB24.Name = "LAB24"
        Me.LAB24.Size = New System.Drawing.Size(66, 24)
        Me.LAB24.TabIndex = 98
        '
        'LAB23
        '
        Me.LAB23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB23.Location = New System.Drawing.Point(229, 53)
        Me.LAB23.Name = "LAB23"
        Me.LAB23.Size = New System.Drawing.Size(75, 24)
        Me.LAB23.TabIndex = 97
        '
        'LAB22
        '
        Me.LAB22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB22.Location = New System.Drawing.Point(101, 91)
        Me.LAB22.Name = "LAB22"
        Me.LAB22.Size = New System.Drawing.Size(299, 24)
        Me.LAB22.TabIndex = 96
        '
        'LAB21
        '
        Me.LAB21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB21.Location = New System.Drawing.Point(98, 18)
        Me.LAB21.Name = "LAB21"
        Me.LAB21.Size = New System.Drawing.Size(302, 24)
        Me.LAB21.TabIndex = 95
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TxtAccNotes)
        Me.TabPage2.Controls.Add(Me.TxtAccStop)
        Me.TabPage2.Controls.Add(Me.ChkAccNotes)
        Me.TabPage2.Controls.Add(Me.ChkAccStop)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 32)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(438, 221)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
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
        'GBR3
        '
        Me.GBR3.Controls.Add(Me.Chkindivd)
        Me.GBR3.Controls.Add(Me.Chkgeneral)
        Me.GBR3.Location = New System.Drawing.Point(353, 45)
        Me.GBR3.Name = "GBR3"
        Me.GBR3.Size = New System.Drawing.Size(447, 49)
        Me.GBR3.TabIndex = 115
        Me.GBR3.TabStop = False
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
        'ErrPrv1
        '
        Me.ErrPrv1.ContainerControl = Me
        Me.ErrPrv1.RightToLeft = True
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
        'GBR2
        '
        Me.GBR2.Controls.Add(Me.LEVLE)
        Me.GBR2.Controls.Add(Me.Txtparaccname)
        Me.GBR2.Controls.Add(Me.Lblacctype)
        Me.GBR2.Controls.Add(Me.Lblaccno)
        Me.GBR2.Controls.Add(Me.Txtparaccno)
        Me.GBR2.Controls.Add(Me.Txtaccen)
        Me.GBR2.Controls.Add(Me.Txtaccar)
        Me.GBR2.Controls.Add(Me.Txtaccno)
        Me.GBR2.Controls.Add(Me.Lblparentacc)
        Me.GBR2.Controls.Add(Me.Lblaccen)
        Me.GBR2.Controls.Add(Me.Lblaccar)
        Me.GBR2.Location = New System.Drawing.Point(354, 91)
        Me.GBR2.Name = "GBR2"
        Me.GBR2.Size = New System.Drawing.Size(446, 152)
        Me.GBR2.TabIndex = 104
        Me.GBR2.TabStop = False
        '
        'FLP1
        '
        Me.FLP1.BackColor = System.Drawing.Color.LightBlue
        Me.FLP1.Controls.Add(Me.BtnRoot)
        Me.FLP1.Controls.Add(Me.BtnNew)
        Me.FLP1.Controls.Add(Me.BtnEdit)
        Me.FLP1.Controls.Add(Me.BtnDelete)
        Me.FLP1.Controls.Add(Me.BtnSave)
        Me.FLP1.Controls.Add(Me.BtnSearch)
        Me.FLP1.Controls.Add(Me.BtnTree)
        Me.FLP1.Controls.Add(Me.BtnExit)
        Me.FLP1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FLP1.Location = New System.Drawing.Point(0, 0)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLP1.Size = New System.Drawing.Size(803, 46)
        Me.FLP1.TabIndex = 120
        '
        'BtnRoot
        '
        Me.BtnRoot.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnRoot.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnRoot.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRoot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnRoot.Image = CType(resources.GetObject("BtnRoot.Image"), System.Drawing.Image)
        Me.BtnRoot.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRoot.Location = New System.Drawing.Point(708, 3)
        Me.BtnRoot.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnRoot.Name = "BtnRoot"
        Me.BtnRoot.Size = New System.Drawing.Size(95, 40)
        Me.BtnRoot.TabIndex = 106
        Me.BtnRoot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnRoot.UseVisualStyleBackColor = False
        '
        'BtnNew
        '
        Me.BtnNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnNew.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNew.Location = New System.Drawing.Point(613, 3)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(95, 40)
        Me.BtnNew.TabIndex = 113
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
        Me.BtnEdit.Location = New System.Drawing.Point(518, 3)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(95, 40)
        Me.BtnEdit.TabIndex = 114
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
        Me.BtnDelete.Location = New System.Drawing.Point(423, 3)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(95, 40)
        Me.BtnDelete.TabIndex = 115
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(328, 3)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(95, 40)
        Me.BtnSave.TabIndex = 116
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnSearch
        '
        Me.BtnSearch.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnSearch.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSearch.Image = CType(resources.GetObject("BtnSearch.Image"), System.Drawing.Image)
        Me.BtnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSearch.Location = New System.Drawing.Point(233, 3)
        Me.BtnSearch.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(95, 40)
        Me.BtnSearch.TabIndex = 117
        Me.BtnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnSearch.UseVisualStyleBackColor = False
        '
        'BtnTree
        '
        Me.BtnTree.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnTree.AutoCheck = False
        Me.BtnTree.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnTree.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTree.Image = CType(resources.GetObject("BtnTree.Image"), System.Drawing.Image)
        Me.BtnTree.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTree.Location = New System.Drawing.Point(138, 3)
        Me.BtnTree.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnTree.Name = "BtnTree"
        Me.BtnTree.Size = New System.Drawing.Size(95, 40)
        Me.BtnTree.TabIndex = 118
        Me.BtnTree.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnTree.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnExit.AutoCheck = False
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnExit.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(43, 3)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(95, 40)
        Me.BtnExit.TabIndex = 119
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReDesWindow26TSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PopUpMenu.Size = New System.Drawing.Size(172, 26)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'ReDesWindow26TSM
        '
        Me.ReDesWindow26TSM.Checked = True
        Me.ReDesWindow26TSM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ReDesWindow26TSM.Name = "ReDesWindow26TSM"
        Me.ReDesWindow26TSM.Size = New System.Drawing.Size(171, 22)
        Me.ReDesWindow26TSM.Text = "اعادة تصميم النافذة"
        '
        'Form26
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(803, 536)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.TxtCrACC)
        Me.Controls.Add(Me.TxtDDACC)
        Me.Controls.Add(Me.TabCtrl1)
        Me.Controls.Add(Me.GBR3)
        Me.Controls.Add(Me.GBR2)
        Me.Controls.Add(Me.GBR1)
        Me.Name = "Form26"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form26"
        Me.GBR1.ResumeLayout(False)
        Me.GBR1.PerformLayout()
        Me.TabCtrl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GBR3.ResumeLayout(False)
        Me.GBR3.PerformLayout()
        CType(Me.ErrPrv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBR2.ResumeLayout(False)
        Me.GBR2.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        Me.PopUpMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
