Partial Class Form38
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form38))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.BtnCrSearch = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Txtdbaccno = New System.Windows.Forms.TextBox()
        Me.Combdbacc = New System.Windows.Forms.ComboBox()
        Me.Lbldb1 = New System.Windows.Forms.Label()
        Me.BtnImpData = New System.Windows.Forms.Button()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.BDN = New System.Windows.Forms.Button()
        Me.BUP = New System.Windows.Forms.Button()
        Me.CombNo = New System.Windows.Forms.ComboBox()
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TXTNO = New System.Windows.Forms.TextBox()
        Me.L1 = New System.Windows.Forms.Label()
        Me.NotesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChkNOMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChkDateMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvNoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CostCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.REFMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ACCNameMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideUnhideMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sermenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DbMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccNoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrName = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChargeMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurncyDbMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefNomenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText01Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText02Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText03Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText04Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GText05Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TGV = New System.Windows.Forms.TextBox()
        Me.SaveDsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReDesWindow38TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.CombNoCopy01 = New System.Windows.Forms.ComboBox()
        Me.TXT2 = New System.Windows.Forms.TextBox()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.DGVP = New System.Windows.Forms.DataGridView()
        Me.CmbCurrency = New System.Windows.Forms.ComboBox()
        Me.C1 = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TXTBLNC = New System.Windows.Forms.TextBox()
        Me.LblBLNC = New System.Windows.Forms.Label()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        Me.TXTDFRNT = New System.Windows.Forms.TextBox()
        Me.LblDFRNT = New System.Windows.Forms.Label()
        Me.GRB4 = New System.Windows.Forms.GroupBox()
        Me.TXTTOTCR = New System.Windows.Forms.TextBox()
        Me.LblTOTCR = New System.Windows.Forms.Label()
        Me.TXTTOTDB = New System.Windows.Forms.TextBox()
        Me.LblTOTDB = New System.Windows.Forms.Label()
        Me.GRB5 = New System.Windows.Forms.GroupBox()
        Me.LblCostNo = New System.Windows.Forms.Label()
        Me.CmbCostCenter = New System.Windows.Forms.ComboBox()
        Me.LblCostCenter = New System.Windows.Forms.Label()
        Me.TxtGregNo = New System.Windows.Forms.TextBox()
        Me.TxtGRef = New System.Windows.Forms.TextBox()
        Me.LblGRef = New System.Windows.Forms.Label()
        Me.TxtGNotes = New System.Windows.Forms.TextBox()
        Me.LblGNotes = New System.Windows.Forms.Label()
        Me.MskUDateA = New System.Windows.Forms.MaskedTextBox()
        Me.TxtEstUserName = New System.Windows.Forms.TextBox()
        Me.TxtEstUserNo = New System.Windows.Forms.TextBox()
        Me.MskUTimeA = New System.Windows.Forms.MaskedTextBox()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnReview = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.Btnprint = New System.Windows.Forms.RadioButton()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.ACCNameMenuEn = New System.Windows.Forms.ToolStripMenuItem()
        Me.GRB1.SuspendLayout()
        Me.PopUpMenu.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.GRB3.SuspendLayout()
        CType(Me.DGVP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB4.SuspendLayout()
        Me.GRB5.SuspendLayout()
        Me.FLP1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.BtnCrSearch)
        Me.GRB1.Controls.Add(Me.Txtdbaccno)
        Me.GRB1.Controls.Add(Me.Combdbacc)
        Me.GRB1.Controls.Add(Me.Lbldb1)
        Me.GRB1.Controls.Add(Me.BtnImpData)
        Me.GRB1.Controls.Add(Me.BtnSearch)
        Me.GRB1.Controls.Add(Me.BDN)
        Me.GRB1.Controls.Add(Me.BUP)
        Me.GRB1.Controls.Add(Me.CombNo)
        Me.GRB1.Controls.Add(Me.MskFDATE)
        Me.GRB1.Controls.Add(Me.Lbl2)
        Me.GRB1.Controls.Add(Me.TXTNO)
        Me.GRB1.Controls.Add(Me.L1)
        Me.GRB1.Location = New System.Drawing.Point(431, 58)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(570, 135)
        Me.GRB1.TabIndex = 92
        Me.GRB1.TabStop = False
        '
        'BtnCrSearch
        '
        Me.BtnCrSearch.ImageKey = "Hopstarter-Sleek-Xp-Basic-Windows-Magnifier.ico"
        Me.BtnCrSearch.ImageList = Me.ImageList1
        Me.BtnCrSearch.Location = New System.Drawing.Point(131, 44)
        Me.BtnCrSearch.Name = "BtnCrSearch"
        Me.BtnCrSearch.Size = New System.Drawing.Size(36, 34)
        Me.BtnCrSearch.TabIndex = 196
        Me.BtnCrSearch.TabStop = False
        Me.BtnCrSearch.UseVisualStyleBackColor = True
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
        Me.ImageList1.Images.SetKeyName(5, "Zerode-Plump-Search.ico")
        Me.ImageList1.Images.SetKeyName(6, "Oxygen-Icons.org-Oxygen-Actions-document-preview.ico")
        Me.ImageList1.Images.SetKeyName(7, "Hopstarter-Sleek-Xp-Basic-Windows-Magnifier.ico")
        '
        'Txtdbaccno
        '
        Me.Txtdbaccno.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtdbaccno.Location = New System.Drawing.Point(181, 72)
        Me.Txtdbaccno.Name = "Txtdbaccno"
        Me.Txtdbaccno.ReadOnly = True
        Me.Txtdbaccno.Size = New System.Drawing.Size(131, 24)
        Me.Txtdbaccno.TabIndex = 99
        Me.Txtdbaccno.TabStop = False
        '
        'Combdbacc
        '
        Me.Combdbacc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Combdbacc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Combdbacc.FormattingEnabled = True
        Me.Combdbacc.Location = New System.Drawing.Point(179, 48)
        Me.Combdbacc.Name = "Combdbacc"
        Me.Combdbacc.Size = New System.Drawing.Size(263, 21)
        Me.Combdbacc.TabIndex = 4
        '
        'Lbldb1
        '
        Me.Lbldb1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbldb1.Location = New System.Drawing.Point(449, 44)
        Me.Lbldb1.Name = "Lbldb1"
        Me.Lbldb1.Size = New System.Drawing.Size(92, 20)
        Me.Lbldb1.TabIndex = 193
        Me.Lbldb1.Text = "Label6"
        '
        'BtnImpData
        '
        Me.BtnImpData.ImageIndex = 2
        Me.BtnImpData.ImageList = Me.ImageList1
        Me.BtnImpData.Location = New System.Drawing.Point(210, 4)
        Me.BtnImpData.Name = "BtnImpData"
        Me.BtnImpData.Size = New System.Drawing.Size(48, 34)
        Me.BtnImpData.TabIndex = 192
        Me.BtnImpData.TabStop = False
        Me.BtnImpData.UseVisualStyleBackColor = True
        '
        'BtnSearch
        '
        Me.BtnSearch.ImageIndex = 5
        Me.BtnSearch.ImageList = Me.ImageList1
        Me.BtnSearch.Location = New System.Drawing.Point(244, 8)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnSearch.TabIndex = 191
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'BDN
        '
        Me.BDN.ImageIndex = 1
        Me.BDN.ImageList = Me.ImageList1
        Me.BDN.Location = New System.Drawing.Point(295, 5)
        Me.BDN.Name = "BDN"
        Me.BDN.Size = New System.Drawing.Size(29, 34)
        Me.BDN.TabIndex = 63
        Me.BDN.UseVisualStyleBackColor = True
        '
        'BUP
        '
        Me.BUP.ImageIndex = 0
        Me.BUP.ImageList = Me.ImageList1
        Me.BUP.Location = New System.Drawing.Point(323, 5)
        Me.BUP.Name = "BUP"
        Me.BUP.Size = New System.Drawing.Size(29, 34)
        Me.BUP.TabIndex = 62
        Me.BUP.UseVisualStyleBackColor = True
        '
        'CombNo
        '
        Me.CombNo.FormattingEnabled = True
        Me.CombNo.Location = New System.Drawing.Point(357, 12)
        Me.CombNo.Name = "CombNo"
        Me.CombNo.Size = New System.Drawing.Size(85, 21)
        Me.CombNo.TabIndex = 2
        '
        'MskFDATE
        '
        Me.MskFDATE.AllowDrop = True
        Me.MskFDATE.Location = New System.Drawing.Point(10, 12)
        Me.MskFDATE.Mask = "00 /00 /0000"
        Me.MskFDATE.Name = "MskFDATE"
        Me.MskFDATE.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskFDATE.Size = New System.Drawing.Size(104, 20)
        Me.MskFDATE.TabIndex = 3
        Me.MskFDATE.ValidatingType = GetType(Date)
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl2.Location = New System.Drawing.Point(120, 11)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(119, 24)
        Me.Lbl2.TabIndex = 2
        Me.Lbl2.Text = "Lbl2"
        '
        'TXTNO
        '
        Me.TXTNO.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXTNO.Location = New System.Drawing.Point(357, 11)
        Me.TXTNO.Name = "TXTNO"
        Me.TXTNO.Size = New System.Drawing.Size(85, 24)
        Me.TXTNO.TabIndex = 1
        '
        'L1
        '
        Me.L1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.L1.Location = New System.Drawing.Point(446, 11)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(119, 24)
        Me.L1.TabIndex = 0
        Me.L1.Text = "L1"
        '
        'NotesMenu
        '
        Me.NotesMenu.Name = "NotesMenu"
        Me.NotesMenu.Size = New System.Drawing.Size(174, 22)
        Me.NotesMenu.Text = "NotesMenu"
        '
        'ChkNOMenu
        '
        Me.ChkNOMenu.Name = "ChkNOMenu"
        Me.ChkNOMenu.Size = New System.Drawing.Size(174, 22)
        Me.ChkNOMenu.Text = "ChkNOMenu"
        '
        'ChkDateMenu
        '
        Me.ChkDateMenu.Name = "ChkDateMenu"
        Me.ChkDateMenu.Size = New System.Drawing.Size(174, 22)
        Me.ChkDateMenu.Text = "ChkDateMenu"
        '
        'InvNoMenu
        '
        Me.InvNoMenu.Name = "InvNoMenu"
        Me.InvNoMenu.Size = New System.Drawing.Size(174, 22)
        Me.InvNoMenu.Text = "InvNoMenu"
        '
        'CostCenter
        '
        Me.CostCenter.Name = "CostCenter"
        Me.CostCenter.Size = New System.Drawing.Size(174, 22)
        Me.CostCenter.Text = "CostCenter"
        '
        'REFMenu
        '
        Me.REFMenu.Name = "REFMenu"
        Me.REFMenu.Size = New System.Drawing.Size(174, 22)
        Me.REFMenu.Text = "REFMenu"
        '
        'ACCNameMenu
        '
        Me.ACCNameMenu.Name = "ACCNameMenu"
        Me.ACCNameMenu.Size = New System.Drawing.Size(174, 22)
        Me.ACCNameMenu.Text = "ACCNameMenu"
        '
        'HideUnhideMenu
        '
        Me.HideUnhideMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sermenu, Me.DbMenu, Me.AccNoMenu, Me.ACCNameMenu, Me.REFMenu, Me.ChkNOMenu, Me.ChkDateMenu, Me.InvNoMenu, Me.CostCenter, Me.CurrName, Me.ChargeMenu, Me.CurncyDbMenu, Me.NotesMenu, Me.RefNomenu, Me.GText01Menu, Me.GText02Menu, Me.GText03Menu, Me.GText04Menu, Me.GText05Menu, Me.ACCNameMenuEn})
        Me.HideUnhideMenu.Name = "HideUnhideMenu"
        Me.HideUnhideMenu.Size = New System.Drawing.Size(166, 22)
        Me.HideUnhideMenu.Text = "اخفاء واظهار الاعمدة"
        '
        'Sermenu
        '
        Me.Sermenu.Name = "Sermenu"
        Me.Sermenu.Size = New System.Drawing.Size(174, 22)
        Me.Sermenu.Text = "Sermenu"
        '
        'DbMenu
        '
        Me.DbMenu.Name = "DbMenu"
        Me.DbMenu.Size = New System.Drawing.Size(174, 22)
        Me.DbMenu.Text = "dbMenu"
        '
        'AccNoMenu
        '
        Me.AccNoMenu.Name = "AccNoMenu"
        Me.AccNoMenu.Size = New System.Drawing.Size(174, 22)
        Me.AccNoMenu.Text = "AccNoMrnu"
        '
        'CurrName
        '
        Me.CurrName.Name = "CurrName"
        Me.CurrName.Size = New System.Drawing.Size(174, 22)
        Me.CurrName.Text = "CurrName"
        '
        'ChargeMenu
        '
        Me.ChargeMenu.Name = "ChargeMenu"
        Me.ChargeMenu.Size = New System.Drawing.Size(174, 22)
        Me.ChargeMenu.Text = "ChargeMenu"
        '
        'CurncyDbMenu
        '
        Me.CurncyDbMenu.Name = "CurncyDbMenu"
        Me.CurncyDbMenu.Size = New System.Drawing.Size(174, 22)
        Me.CurncyDbMenu.Text = "CurncyDbMenu"
        '
        'RefNomenu
        '
        Me.RefNomenu.Name = "RefNomenu"
        Me.RefNomenu.Size = New System.Drawing.Size(174, 22)
        Me.RefNomenu.Text = "RefNomenu"
        '
        'GText01Menu
        '
        Me.GText01Menu.Name = "GText01Menu"
        Me.GText01Menu.Size = New System.Drawing.Size(174, 22)
        Me.GText01Menu.Text = "GText01Menu"
        '
        'GText02Menu
        '
        Me.GText02Menu.Name = "GText02Menu"
        Me.GText02Menu.Size = New System.Drawing.Size(174, 22)
        Me.GText02Menu.Text = "GText02Menu"
        '
        'GText03Menu
        '
        Me.GText03Menu.Name = "GText03Menu"
        Me.GText03Menu.Size = New System.Drawing.Size(174, 22)
        Me.GText03Menu.Text = "GText03Menu"
        '
        'GText04Menu
        '
        Me.GText04Menu.Name = "GText04Menu"
        Me.GText04Menu.Size = New System.Drawing.Size(174, 22)
        Me.GText04Menu.Text = "GText04Menu"
        '
        'GText05Menu
        '
        Me.GText05Menu.Name = "GText05Menu"
        Me.GText05Menu.Size = New System.Drawing.Size(174, 22)
        Me.GText05Menu.Text = "GText05Menu"
        '
        'TGV
        '
        Me.TGV.BackColor = System.Drawing.Color.Yellow
        Me.TGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGV.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TGV.Location = New System.Drawing.Point(109, 46)
        Me.TGV.Name = "TGV"
        Me.TGV.Size = New System.Drawing.Size(110, 17)
        Me.TGV.TabIndex = 96
        Me.TGV.TabStop = False
        Me.TGV.Visible = False
        '
        'SaveDsMenu
        '
        Me.SaveDsMenu.Name = "SaveDsMenu"
        Me.SaveDsMenu.Size = New System.Drawing.Size(166, 22)
        Me.SaveDsMenu.Text = "حفـظ تصميـم الجـدول"
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HideUnhideMenu, Me.SaveDsMenu, Me.ReDesWindow38TSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PopUpMenu.Size = New System.Drawing.Size(167, 70)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'ReDesWindow38TSM
        '
        Me.ReDesWindow38TSM.Checked = True
        Me.ReDesWindow38TSM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ReDesWindow38TSM.Name = "ReDesWindow38TSM"
        Me.ReDesWindow38TSM.Size = New System.Drawing.Size(166, 22)
        Me.ReDesWindow38TSM.Text = "اعادة تصميم النافذة"
        '
        'pdocCoreSample
        '
        '
        'CombNoCopy01
        '
        Me.CombNoCopy01.FormattingEnabled = True
        Me.CombNoCopy01.Location = New System.Drawing.Point(197, 13)
        Me.CombNoCopy01.Name = "CombNoCopy01"
        Me.CombNoCopy01.Size = New System.Drawing.Size(54, 21)
        Me.CombNoCopy01.TabIndex = 93
        '
        'TXT2
        '
        Me.TXT2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT2.Location = New System.Drawing.Point(7, 11)
        Me.TXT2.Name = "TXT2"
        Me.TXT2.Size = New System.Drawing.Size(260, 16)
        Me.TXT2.TabIndex = 1
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.CombNoCopy01)
        Me.GRB2.Controls.Add(Me.TXT2)
        Me.GRB2.Location = New System.Drawing.Point(104, 58)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(305, 40)
        Me.GRB2.TabIndex = 93
        Me.GRB2.TabStop = False
        '
        'GRB3
        '
        Me.GRB3.Controls.Add(Me.DGVP)
        Me.GRB3.Controls.Add(Me.CmbCurrency)
        Me.GRB3.Controls.Add(Me.C1)
        Me.GRB3.Controls.Add(Me.DGV1)
        Me.GRB3.Location = New System.Drawing.Point(14, 199)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.Size = New System.Drawing.Size(991, 340)
        Me.GRB3.TabIndex = 99
        Me.GRB3.TabStop = False
        Me.GRB3.Text = " "
        '
        'DGVP
        '
        Me.DGVP.AllowUserToOrderColumns = True
        Me.DGVP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGVP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVP.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVP.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGVP.EnableHeadersVisualStyles = False
        Me.DGVP.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGVP.Location = New System.Drawing.Point(6, 120)
        Me.DGVP.MultiSelect = False
        Me.DGVP.Name = "DGVP"
        Me.DGVP.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVP.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVP.RowHeadersWidth = 25
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGVP.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVP.Size = New System.Drawing.Size(535, 176)
        Me.DGVP.TabIndex = 10
        Me.DGVP.Visible = False
        '
        'CmbCurrency
        '
        Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrency.FormattingEnabled = True
        Me.CmbCurrency.Location = New System.Drawing.Point(465, 64)
        Me.CmbCurrency.Name = "CmbCurrency"
        Me.CmbCurrency.Size = New System.Drawing.Size(85, 21)
        Me.CmbCurrency.TabIndex = 5
        '
        'C1
        '
        Me.C1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.C1.Location = New System.Drawing.Point(465, 34)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(85, 24)
        Me.C1.TabIndex = 2
        '
        'DGV1
        '
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV1.ColumnHeadersHeight = 25
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle7
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(3, 16)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGV1.RowHeadersWidth = 25
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV1.Size = New System.Drawing.Size(985, 321)
        Me.DGV1.TabIndex = 5
        '
        'TXTBLNC
        '
        Me.TXTBLNC.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXTBLNC.Location = New System.Drawing.Point(13, 11)
        Me.TXTBLNC.Name = "TXTBLNC"
        Me.TXTBLNC.Size = New System.Drawing.Size(90, 24)
        Me.TXTBLNC.TabIndex = 9
        Me.TXTBLNC.TabStop = False
        '
        'LblBLNC
        '
        Me.LblBLNC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblBLNC.Location = New System.Drawing.Point(105, 11)
        Me.LblBLNC.Name = "LblBLNC"
        Me.LblBLNC.Size = New System.Drawing.Size(65, 24)
        Me.LblBLNC.TabIndex = 6
        Me.LblBLNC.Text = "Label4"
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
        'TXTDFRNT
        '
        Me.TXTDFRNT.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXTDFRNT.Location = New System.Drawing.Point(227, 11)
        Me.TXTDFRNT.Name = "TXTDFRNT"
        Me.TXTDFRNT.Size = New System.Drawing.Size(90, 24)
        Me.TXTDFRNT.TabIndex = 8
        Me.TXTDFRNT.TabStop = False
        '
        'LblDFRNT
        '
        Me.LblDFRNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDFRNT.Location = New System.Drawing.Point(319, 11)
        Me.LblDFRNT.Name = "LblDFRNT"
        Me.LblDFRNT.Size = New System.Drawing.Size(65, 24)
        Me.LblDFRNT.TabIndex = 4
        Me.LblDFRNT.Text = "Label3"
        '
        'GRB4
        '
        Me.GRB4.Controls.Add(Me.TXTBLNC)
        Me.GRB4.Controls.Add(Me.LblBLNC)
        Me.GRB4.Controls.Add(Me.TXTDFRNT)
        Me.GRB4.Controls.Add(Me.LblDFRNT)
        Me.GRB4.Controls.Add(Me.TXTTOTCR)
        Me.GRB4.Controls.Add(Me.LblTOTCR)
        Me.GRB4.Controls.Add(Me.TXTTOTDB)
        Me.GRB4.Controls.Add(Me.LblTOTDB)
        Me.GRB4.Location = New System.Drawing.Point(134, 534)
        Me.GRB4.Name = "GRB4"
        Me.GRB4.Size = New System.Drawing.Size(792, 40)
        Me.GRB4.TabIndex = 95
        Me.GRB4.TabStop = False
        '
        'TXTTOTCR
        '
        Me.TXTTOTCR.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXTTOTCR.Location = New System.Drawing.Point(428, 11)
        Me.TXTTOTCR.Name = "TXTTOTCR"
        Me.TXTTOTCR.Size = New System.Drawing.Size(90, 24)
        Me.TXTTOTCR.TabIndex = 7
        Me.TXTTOTCR.TabStop = False
        '
        'LblTOTCR
        '
        Me.LblTOTCR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblTOTCR.Location = New System.Drawing.Point(520, 11)
        Me.LblTOTCR.Name = "LblTOTCR"
        Me.LblTOTCR.Size = New System.Drawing.Size(65, 24)
        Me.LblTOTCR.TabIndex = 2
        Me.LblTOTCR.Text = "Label1"
        '
        'TXTTOTDB
        '
        Me.TXTTOTDB.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXTTOTDB.Location = New System.Drawing.Point(632, 11)
        Me.TXTTOTDB.Name = "TXTTOTDB"
        Me.TXTTOTDB.Size = New System.Drawing.Size(90, 24)
        Me.TXTTOTDB.TabIndex = 6
        Me.TXTTOTDB.TabStop = False
        '
        'LblTOTDB
        '
        Me.LblTOTDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblTOTDB.Location = New System.Drawing.Point(724, 11)
        Me.LblTOTDB.Name = "LblTOTDB"
        Me.LblTOTDB.Size = New System.Drawing.Size(65, 24)
        Me.LblTOTDB.TabIndex = 0
        Me.LblTOTDB.Text = "Label2"
        '
        'GRB5
        '
        Me.GRB5.Controls.Add(Me.LblCostNo)
        Me.GRB5.Controls.Add(Me.CmbCostCenter)
        Me.GRB5.Controls.Add(Me.LblCostCenter)
        Me.GRB5.Controls.Add(Me.TxtGregNo)
        Me.GRB5.Controls.Add(Me.TxtGRef)
        Me.GRB5.Controls.Add(Me.LblGRef)
        Me.GRB5.Controls.Add(Me.TxtGNotes)
        Me.GRB5.Controls.Add(Me.LblGNotes)
        Me.GRB5.Location = New System.Drawing.Point(12, 102)
        Me.GRB5.Name = "GRB5"
        Me.GRB5.Size = New System.Drawing.Size(414, 91)
        Me.GRB5.TabIndex = 93
        Me.GRB5.TabStop = False
        '
        'LblCostNo
        '
        Me.LblCostNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCostNo.Location = New System.Drawing.Point(92, 65)
        Me.LblCostNo.Name = "LblCostNo"
        Me.LblCostNo.Size = New System.Drawing.Size(74, 24)
        Me.LblCostNo.TabIndex = 102
        Me.LblCostNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbCostCenter
        '
        Me.CmbCostCenter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCostCenter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCostCenter.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbCostCenter.FormattingEnabled = True
        Me.CmbCostCenter.Location = New System.Drawing.Point(166, 66)
        Me.CmbCostCenter.Name = "CmbCostCenter"
        Me.CmbCostCenter.Size = New System.Drawing.Size(163, 24)
        Me.CmbCostCenter.TabIndex = 8
        '
        'LblCostCenter
        '
        Me.LblCostCenter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCostCenter.Location = New System.Drawing.Point(331, 66)
        Me.LblCostCenter.Name = "LblCostCenter"
        Me.LblCostCenter.Size = New System.Drawing.Size(74, 24)
        Me.LblCostCenter.TabIndex = 100
        Me.LblCostCenter.Text = "Label1"
        '
        'TxtGregNo
        '
        Me.TxtGregNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGregNo.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TxtGregNo.Location = New System.Drawing.Point(7, 63)
        Me.TxtGregNo.Name = "TxtGregNo"
        Me.TxtGregNo.ReadOnly = True
        Me.TxtGregNo.Size = New System.Drawing.Size(84, 27)
        Me.TxtGregNo.TabIndex = 99
        Me.TxtGregNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtGRef
        '
        Me.TxtGRef.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtGRef.Location = New System.Drawing.Point(7, 37)
        Me.TxtGRef.Name = "TxtGRef"
        Me.TxtGRef.Size = New System.Drawing.Size(322, 24)
        Me.TxtGRef.TabIndex = 7
        '
        'LblGRef
        '
        Me.LblGRef.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblGRef.Location = New System.Drawing.Point(332, 37)
        Me.LblGRef.Name = "LblGRef"
        Me.LblGRef.Size = New System.Drawing.Size(74, 24)
        Me.LblGRef.TabIndex = 2
        Me.LblGRef.Text = "Label1"
        '
        'TxtGNotes
        '
        Me.TxtGNotes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtGNotes.Location = New System.Drawing.Point(7, 11)
        Me.TxtGNotes.Name = "TxtGNotes"
        Me.TxtGNotes.Size = New System.Drawing.Size(322, 24)
        Me.TxtGNotes.TabIndex = 6
        '
        'LblGNotes
        '
        Me.LblGNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblGNotes.Location = New System.Drawing.Point(332, 11)
        Me.LblGNotes.Name = "LblGNotes"
        Me.LblGNotes.Size = New System.Drawing.Size(74, 24)
        Me.LblGNotes.TabIndex = 0
        Me.LblGNotes.Text = "Label3"
        '
        'MskUDateA
        '
        Me.MskUDateA.Location = New System.Drawing.Point(52, 559)
        Me.MskUDateA.Mask = "00 /00 /0000"
        Me.MskUDateA.Name = "MskUDateA"
        Me.MskUDateA.Size = New System.Drawing.Size(75, 20)
        Me.MskUDateA.TabIndex = 168
        Me.MskUDateA.Visible = False
        '
        'TxtEstUserName
        '
        Me.TxtEstUserName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserName.Location = New System.Drawing.Point(10, 565)
        Me.TxtEstUserName.Name = "TxtEstUserName"
        Me.TxtEstUserName.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserName.TabIndex = 171
        Me.TxtEstUserName.Visible = False
        '
        'TxtEstUserNo
        '
        Me.TxtEstUserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserNo.Location = New System.Drawing.Point(11, 545)
        Me.TxtEstUserNo.Name = "TxtEstUserNo"
        Me.TxtEstUserNo.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserNo.TabIndex = 170
        Me.TxtEstUserNo.Visible = False
        '
        'MskUTimeA
        '
        Me.MskUTimeA.Location = New System.Drawing.Point(52, 539)
        Me.MskUTimeA.Mask = "00:00:00"
        Me.MskUTimeA.Name = "MskUTimeA"
        Me.MskUTimeA.Size = New System.Drawing.Size(56, 20)
        Me.MskUTimeA.TabIndex = 169
        Me.MskUTimeA.ValidatingType = GetType(Date)
        Me.MskUTimeA.Visible = False
        '
        'FLP1
        '
        Me.FLP1.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.FLP1.Controls.Add(Me.BtnNew)
        Me.FLP1.Controls.Add(Me.BtnEdit)
        Me.FLP1.Controls.Add(Me.BtnDelete)
        Me.FLP1.Controls.Add(Me.BtnReview)
        Me.FLP1.Controls.Add(Me.BtnSave)
        Me.FLP1.Controls.Add(Me.Btnprint)
        Me.FLP1.Controls.Add(Me.BtnExit)
        Me.FLP1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FLP1.Location = New System.Drawing.Point(0, 0)
        Me.FLP1.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLP1.Size = New System.Drawing.Size(1003, 40)
        Me.FLP1.TabIndex = 199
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
        Me.BtnNew.Location = New System.Drawing.Point(861, 0)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnNew.Size = New System.Drawing.Size(139, 40)
        Me.BtnNew.TabIndex = 128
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
        Me.BtnEdit.Location = New System.Drawing.Point(719, 0)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnEdit.Size = New System.Drawing.Size(139, 40)
        Me.BtnEdit.TabIndex = 84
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
        Me.BtnDelete.Location = New System.Drawing.Point(577, 0)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnDelete.Size = New System.Drawing.Size(139, 40)
        Me.BtnDelete.TabIndex = 85
        Me.BtnDelete.TabStop = True
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnReview
        '
        Me.BtnReview.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnReview.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnReview.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnReview.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BtnReview.Image = CType(resources.GetObject("BtnReview.Image"), System.Drawing.Image)
        Me.BtnReview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReview.Location = New System.Drawing.Point(435, 0)
        Me.BtnReview.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.BtnReview.Name = "BtnReview"
        Me.BtnReview.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnReview.Size = New System.Drawing.Size(139, 40)
        Me.BtnReview.TabIndex = 86
        Me.BtnReview.TabStop = True
        Me.BtnReview.Text = "عرض"
        Me.BtnReview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnReview.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnSave.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(293, 0)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnSave.Size = New System.Drawing.Size(139, 40)
        Me.BtnSave.TabIndex = 87
        Me.BtnSave.TabStop = True
        Me.BtnSave.Text = "حفظ"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'Btnprint
        '
        Me.Btnprint.Appearance = System.Windows.Forms.Appearance.Button
        Me.Btnprint.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Btnprint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btnprint.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Btnprint.Image = CType(resources.GetObject("Btnprint.Image"), System.Drawing.Image)
        Me.Btnprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnprint.Location = New System.Drawing.Point(151, 0)
        Me.Btnprint.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Btnprint.Name = "Btnprint"
        Me.Btnprint.Padding = New System.Windows.Forms.Padding(1)
        Me.Btnprint.Size = New System.Drawing.Size(139, 40)
        Me.Btnprint.TabIndex = 88
        Me.Btnprint.TabStop = True
        Me.Btnprint.Text = "طباعة"
        Me.Btnprint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btnprint.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnExit.AutoCheck = False
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnExit.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(9, 0)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnExit.Size = New System.Drawing.Size(139, 40)
        Me.BtnExit.TabIndex = 89
        Me.BtnExit.TabStop = True
        Me.BtnExit.Text = "خروج"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'ACCNameMenuEn
        '
        Me.ACCNameMenuEn.Name = "ACCNameMenuEn"
        Me.ACCNameMenuEn.Size = New System.Drawing.Size(174, 22)
        Me.ACCNameMenuEn.Text = "ACCNameMenuEn"
        '
        'Form38
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1003, 586)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.MskUDateA)
        Me.Controls.Add(Me.TxtEstUserName)
        Me.Controls.Add(Me.TxtEstUserNo)
        Me.Controls.Add(Me.MskUTimeA)
        Me.Controls.Add(Me.GRB5)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.TGV)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.GRB4)
        Me.Name = "Form38"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form38"
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.PopUpMenu.ResumeLayout(False)
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.GRB3.ResumeLayout(False)
        Me.GRB3.PerformLayout()
        CType(Me.DGVP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB4.ResumeLayout(False)
        Me.GRB4.PerformLayout()
        Me.GRB5.ResumeLayout(False)
        Me.GRB5.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
