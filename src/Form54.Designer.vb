Partial Class Form54
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form54))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReDesWindow54TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideUnhideMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sermenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Itmno = New System.Windows.Forms.ToolStripMenuItem()
        Me.Desc1Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Desc2Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.QtyMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PriceMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmountMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TechName = New System.Windows.Forms.ToolStripMenuItem()
        Me.TechNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.Notes = New System.Windows.Forms.ToolStripMenuItem()
        Me.GNotes5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveDsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenD1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.CmbReqCase = New System.Windows.Forms.ComboBox()
        Me.LblReqCase = New System.Windows.Forms.Label()
        Me.LblLwhaNo = New System.Windows.Forms.Label()
        Me.TxtLwhaNo = New System.Windows.Forms.TextBox()
        Me.LblserNo = New System.Windows.Forms.Label()
        Me.TxtserNo = New System.Windows.Forms.TextBox()
        Me.BtnCarSearch = New System.Windows.Forms.Button()
        Me.BtnCustSearch = New System.Windows.Forms.Button()
        Me.BtnImpData = New System.Windows.Forms.Button()
        Me.Btnprint = New System.Windows.Forms.RadioButton()
        Me.BDN = New System.Windows.Forms.Button()
        Me.BUP = New System.Windows.Forms.Button()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnReview = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.MskUDateA = New System.Windows.Forms.MaskedTextBox()
        Me.TxtEstUserNo = New System.Windows.Forms.TextBox()
        Me.MskUTimeA = New System.Windows.Forms.MaskedTextBox()
        Me.GRB9 = New System.Windows.Forms.GroupBox()
        Me.TxtEstUserName = New System.Windows.Forms.TextBox()
        Me.DTPFTime = New System.Windows.Forms.DateTimePicker()
        Me.LblDocTime = New System.Windows.Forms.Label()
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox()
        Me.LblDocDate = New System.Windows.Forms.Label()
        Me.TXTNO = New System.Windows.Forms.TextBox()
        Me.LblDocNo = New System.Windows.Forms.Label()
        Me.CombNoCopy01 = New System.Windows.Forms.ComboBox()
        Me.CombNo = New System.Windows.Forms.ComboBox()
        Me.TxtCustMobile = New System.Windows.Forms.TextBox()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.LblCustMObile = New System.Windows.Forms.Label()
        Me.TxtCustAccName = New System.Windows.Forms.TextBox()
        Me.LblCustInfo = New System.Windows.Forms.Label()
        Me.TxtCustAccNo = New System.Windows.Forms.TextBox()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GRB4 = New System.Windows.Forms.GroupBox()
        Me.ChkImpRecCar = New System.Windows.Forms.CheckBox()
        Me.CmbRecImp = New System.Windows.Forms.ComboBox()
        Me.BtnRecImp = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP1 = New System.Windows.Forms.TabPage()
        Me.TxtItmQnt = New System.Windows.Forms.TextBox()
        Me.LblTOTDB = New System.Windows.Forms.Label()
        Me.LblAmWithoutDisc = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1 = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TP2 = New System.Windows.Forms.TabPage()
        Me.GRB31 = New System.Windows.Forms.GroupBox()
        Me.CmbFuelType = New System.Windows.Forms.ComboBox()
        Me.CmbMaintKind = New System.Windows.Forms.ComboBox()
        Me.LblMaintKind = New System.Windows.Forms.Label()
        Me.LblFuelType = New System.Windows.Forms.Label()
        Me.CmbTechName = New System.Windows.Forms.ComboBox()
        Me.LblTech = New System.Windows.Forms.Label()
        Me.CmbEngName = New System.Windows.Forms.ComboBox()
        Me.LblEng = New System.Windows.Forms.Label()
        Me.TxtKmRead = New System.Windows.Forms.TextBox()
        Me.LblKmRead = New System.Windows.Forms.Label()
        Me.DTPEmpRecTime = New System.Windows.Forms.DateTimePicker()
        Me.LblEmpRecTime = New System.Windows.Forms.Label()
        Me.MskEmpRecDate = New System.Windows.Forms.MaskedTextBox()
        Me.LblEmpRecDate = New System.Windows.Forms.Label()
        Me.TxtEmpRecName = New System.Windows.Forms.TextBox()
        Me.LblEmpRecName = New System.Windows.Forms.Label()
        Me.ChkCarOkRec = New System.Windows.Forms.CheckBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.BtnAddPhoto = New System.Windows.Forms.Button()
        Me.GRB21 = New System.Windows.Forms.GroupBox()
        Me.TxtCarProblem = New System.Windows.Forms.TextBox()
        Me.TP4 = New System.Windows.Forms.TabPage()
        Me.DGV4 = New System.Windows.Forms.DataGridView()
        Me.GRB41 = New System.Windows.Forms.GroupBox()
        Me.PopUp02 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuItms = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PopUpMenu.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.GRB9.SuspendLayout()
        Me.GRB1.SuspendLayout()
        Me.GRB3.SuspendLayout()
        Me.FLP1.SuspendLayout()
        Me.GRB4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TP1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP2.SuspendLayout()
        Me.GRB31.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB21.SuspendLayout()
        Me.TP4.SuspendLayout()
        CType(Me.DGV4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopUp02.SuspendLayout()
        Me.SuspendLayout()
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReDesWindow54TSM, Me.HideUnhideMenu, Me.SaveDsMenu})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.Size = New System.Drawing.Size(178, 70)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'ReDesWindow54TSM
        '
        Me.ReDesWindow54TSM.Name = "ReDesWindow54TSM"
        Me.ReDesWindow54TSM.Size = New System.Drawing.Size(177, 22)
        Me.ReDesWindow54TSM.Text = "اعادة تصميم النافذة"
        '
        'HideUnhideMenu
        '
        Me.HideUnhideMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sermenu, Me.Itmno, Me.Desc1Menu, Me.Desc2Menu, Me.QtyMenu, Me.PriceMenu, Me.AmountMenu, Me.TechName, Me.TechNotes, Me.Notes, Me.GNotes5})
        Me.HideUnhideMenu.Name = "HideUnhideMenu"
        Me.HideUnhideMenu.Size = New System.Drawing.Size(177, 22)
        Me.HideUnhideMenu.Text = "اخفاء واظهار الاعمدة"
        '
        'Sermenu
        '
        Me.Sermenu.Name = "Sermenu"
        Me.Sermenu.Size = New System.Drawing.Size(149, 22)
        Me.Sermenu.Text = "Sermenu"
        '
        'Itmno
        '
        Me.Itmno.Name = "Itmno"
        Me.Itmno.Size = New System.Drawing.Size(149, 22)
        Me.Itmno.Text = "Itmno"
        '
        'Desc1Menu
        '
        Me.Desc1Menu.Name = "Desc1Menu"
        Me.Desc1Menu.Size = New System.Drawing.Size(149, 22)
        Me.Desc1Menu.Text = "Desc1Menu"
        '
        'Desc2Menu
        '
        Me.Desc2Menu.Name = "Desc2Menu"
        Me.Desc2Menu.Size = New System.Drawing.Size(149, 22)
        Me.Desc2Menu.Text = "Desc2Menu"
        '
        'QtyMenu
        '
        Me.QtyMenu.Name = "QtyMenu"
        Me.QtyMenu.Size = New System.Drawing.Size(149, 22)
        Me.QtyMenu.Text = "QtyMenu"
        '
        'PriceMenu
        '
        Me.PriceMenu.Name = "PriceMenu"
        Me.PriceMenu.Size = New System.Drawing.Size(149, 22)
        Me.PriceMenu.Text = "PriceMenu"
        '
        'AmountMenu
        '
        Me.AmountMenu.Name = "AmountMenu"
        Me.AmountMenu.Size = New System.Drawing.Size(149, 22)
        Me.AmountMenu.Text = "AmountMenu"
        '
        'TechName
        '
        Me.TechName.Name = "TechName"
        Me.TechName.Size = New System.Drawing.Size(149, 22)
        Me.TechName.Text = "TechName"
        '
        'TechNotes
        '
        Me.TechNotes.Name = "TechNotes"
        Me.TechNotes.Size = New System.Drawing.Size(149, 22)
        Me.TechNotes.Text = "TechNotes"
        '
        'Notes
        '
        Me.Notes.Name = "Notes"
        Me.Notes.Size = New System.Drawing.Size(149, 22)
        Me.Notes.Text = "Notes"
        '
        'GNotes5
        '
        Me.GNotes5.Name = "GNotes5"
        Me.GNotes5.Size = New System.Drawing.Size(149, 22)
        Me.GNotes5.Text = "GNotes5"
        '
        'SaveDsMenu
        '
        Me.SaveDsMenu.Name = "SaveDsMenu"
        Me.SaveDsMenu.Size = New System.Drawing.Size(177, 22)
        Me.SaveDsMenu.Text = "حفـظ تصميـم الجـدول"
        '
        'OpenD1
        '
        Me.OpenD1.FileName = "OpenFileDialog1"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "up1.jpg")
        Me.ImageList2.Images.SetKeyName(1, "down.ico")
        Me.ImageList2.Images.SetKeyName(2, "ImpExp.ico")
        Me.ImageList2.Images.SetKeyName(3, "Search.ico")
        Me.ImageList2.Images.SetKeyName(4, "old_edit_find_replace.ico")
        Me.ImageList2.Images.SetKeyName(5, "Zerode-Plump-Search.ico")
        Me.ImageList2.Images.SetKeyName(6, "Uriy1966-Steel-System-Search.ico")
        Me.ImageList2.Images.SetKeyName(7, "Maintenance01.ico")
        Me.ImageList2.Images.SetKeyName(8, "Down01.bmp")
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.CmbReqCase)
        Me.GRB2.Controls.Add(Me.LblReqCase)
        Me.GRB2.Controls.Add(Me.LblLwhaNo)
        Me.GRB2.Controls.Add(Me.TxtLwhaNo)
        Me.GRB2.Controls.Add(Me.LblserNo)
        Me.GRB2.Controls.Add(Me.TxtserNo)
        Me.GRB2.Controls.Add(Me.BtnCarSearch)
        Me.GRB2.Location = New System.Drawing.Point(464, 95)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB2.Size = New System.Drawing.Size(453, 70)
        Me.GRB2.TabIndex = 256
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "اختر السيارة"
        '
        'CmbReqCase
        '
        Me.CmbReqCase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbReqCase.FormattingEnabled = True
        Me.CmbReqCase.Location = New System.Drawing.Point(254, 43)
        Me.CmbReqCase.Name = "CmbReqCase"
        Me.CmbReqCase.Size = New System.Drawing.Size(115, 21)
        Me.CmbReqCase.TabIndex = 427
        '
        'LblReqCase
        '
        Me.LblReqCase.BackColor = System.Drawing.Color.Snow
        Me.LblReqCase.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblReqCase.ForeColor = System.Drawing.Color.Black
        Me.LblReqCase.Location = New System.Drawing.Point(372, 43)
        Me.LblReqCase.Name = "LblReqCase"
        Me.LblReqCase.Size = New System.Drawing.Size(74, 20)
        Me.LblReqCase.TabIndex = 426
        Me.LblReqCase.Text = "نوع الصيانة "
        '
        'LblLwhaNo
        '
        Me.LblLwhaNo.BackColor = System.Drawing.Color.Snow
        Me.LblLwhaNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblLwhaNo.ForeColor = System.Drawing.Color.Black
        Me.LblLwhaNo.Location = New System.Drawing.Point(173, 17)
        Me.LblLwhaNo.Name = "LblLwhaNo"
        Me.LblLwhaNo.Size = New System.Drawing.Size(74, 20)
        Me.LblLwhaNo.TabIndex = 130
        Me.LblLwhaNo.Text = "لوحة "
        '
        'TxtLwhaNo
        '
        Me.TxtLwhaNo.AcceptsTab = True
        Me.TxtLwhaNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtLwhaNo.Location = New System.Drawing.Point(55, 15)
        Me.TxtLwhaNo.Name = "TxtLwhaNo"
        Me.TxtLwhaNo.Size = New System.Drawing.Size(115, 24)
        Me.TxtLwhaNo.TabIndex = 127
        '
        'LblserNo
        '
        Me.LblserNo.BackColor = System.Drawing.Color.Snow
        Me.LblserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblserNo.ForeColor = System.Drawing.Color.Black
        Me.LblserNo.Location = New System.Drawing.Point(372, 18)
        Me.LblserNo.Name = "LblserNo"
        Me.LblserNo.Size = New System.Drawing.Size(74, 20)
        Me.LblserNo.TabIndex = 124
        Me.LblserNo.Text = "تسلسل"
        '
        'TxtserNo
        '
        Me.TxtserNo.AcceptsTab = True
        Me.TxtserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtserNo.Location = New System.Drawing.Point(254, 16)
        Me.TxtserNo.Name = "TxtserNo"
        Me.TxtserNo.Size = New System.Drawing.Size(115, 24)
        Me.TxtserNo.TabIndex = 123
        '
        'BtnCarSearch
        '
        Me.BtnCarSearch.ImageIndex = 5
        Me.BtnCarSearch.ImageList = Me.ImageList2
        Me.BtnCarSearch.Location = New System.Drawing.Point(4, 12)
        Me.BtnCarSearch.Name = "BtnCarSearch"
        Me.BtnCarSearch.Size = New System.Drawing.Size(48, 28)
        Me.BtnCarSearch.TabIndex = 121
        Me.BtnCarSearch.TabStop = False
        Me.BtnCarSearch.UseVisualStyleBackColor = True
        '
        'BtnCustSearch
        '
        Me.BtnCustSearch.ImageIndex = 5
        Me.BtnCustSearch.ImageList = Me.ImageList2
        Me.BtnCustSearch.Location = New System.Drawing.Point(4, 13)
        Me.BtnCustSearch.Name = "BtnCustSearch"
        Me.BtnCustSearch.Size = New System.Drawing.Size(48, 28)
        Me.BtnCustSearch.TabIndex = 121
        Me.BtnCustSearch.TabStop = False
        Me.BtnCustSearch.UseVisualStyleBackColor = True
        '
        'BtnImpData
        '
        Me.BtnImpData.ImageIndex = 2
        Me.BtnImpData.ImageList = Me.ImageList2
        Me.BtnImpData.Location = New System.Drawing.Point(253, 8)
        Me.BtnImpData.Name = "BtnImpData"
        Me.BtnImpData.Size = New System.Drawing.Size(48, 34)
        Me.BtnImpData.TabIndex = 192
        Me.BtnImpData.TabStop = False
        Me.BtnImpData.UseVisualStyleBackColor = True
        '
        'Btnprint
        '
        Me.Btnprint.Appearance = System.Windows.Forms.Appearance.Button
        Me.Btnprint.BackColor = System.Drawing.Color.LightBlue
        Me.Btnprint.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Btnprint.Image = CType(resources.GetObject("Btnprint.Image"), System.Drawing.Image)
        Me.Btnprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnprint.Location = New System.Drawing.Point(138, 3)
        Me.Btnprint.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Btnprint.Name = "Btnprint"
        Me.Btnprint.Size = New System.Drawing.Size(129, 40)
        Me.Btnprint.TabIndex = 88
        Me.Btnprint.TabStop = True
        Me.Btnprint.Text = "طباعة"
        Me.Btnprint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btnprint.UseVisualStyleBackColor = False
        '
        'BDN
        '
        Me.BDN.ImageIndex = 1
        Me.BDN.ImageList = Me.ImageList2
        Me.BDN.Location = New System.Drawing.Point(320, 8)
        Me.BDN.Name = "BDN"
        Me.BDN.Size = New System.Drawing.Size(29, 34)
        Me.BDN.TabIndex = 103
        Me.BDN.UseVisualStyleBackColor = True
        '
        'BUP
        '
        Me.BUP.ImageIndex = 0
        Me.BUP.ImageList = Me.ImageList2
        Me.BUP.Location = New System.Drawing.Point(350, 8)
        Me.BUP.Name = "BUP"
        Me.BUP.Size = New System.Drawing.Size(29, 34)
        Me.BUP.TabIndex = 102
        Me.BUP.UseVisualStyleBackColor = True
        '
        'BtnSearch
        '
        Me.BtnSearch.ImageIndex = 5
        Me.BtnSearch.ImageList = Me.ImageList2
        Me.BtnSearch.Location = New System.Drawing.Point(271, 8)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnSearch.TabIndex = 104
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'BtnNew
        '
        Me.BtnNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnNew.BackColor = System.Drawing.Color.LightBlue
        Me.BtnNew.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNew.Location = New System.Drawing.Point(783, 3)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(129, 40)
        Me.BtnNew.TabIndex = 128
        Me.BtnNew.TabStop = True
        Me.BtnNew.Text = "انشاء"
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
        Me.BtnEdit.Location = New System.Drawing.Point(654, 3)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(129, 40)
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
        Me.BtnDelete.BackColor = System.Drawing.Color.LightBlue
        Me.BtnDelete.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.Image = CType(resources.GetObject("BtnDelete.Image"), System.Drawing.Image)
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelete.Location = New System.Drawing.Point(525, 3)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(129, 40)
        Me.BtnDelete.TabIndex = 85
        Me.BtnDelete.TabStop = True
        Me.BtnDelete.Text = "الغاء"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnReview
        '
        Me.BtnReview.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnReview.BackColor = System.Drawing.Color.LightBlue
        Me.BtnReview.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnReview.Image = CType(resources.GetObject("BtnReview.Image"), System.Drawing.Image)
        Me.BtnReview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReview.Location = New System.Drawing.Point(396, 3)
        Me.BtnReview.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnReview.Name = "BtnReview"
        Me.BtnReview.Size = New System.Drawing.Size(129, 40)
        Me.BtnReview.TabIndex = 86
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
        Me.BtnSave.Location = New System.Drawing.Point(267, 3)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(129, 40)
        Me.BtnSave.TabIndex = 87
        Me.BtnSave.TabStop = True
        Me.BtnSave.Text = "حفظ"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnExit.AutoCheck = False
        Me.BtnExit.BackColor = System.Drawing.Color.LightBlue
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(3, 3)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(135, 40)
        Me.BtnExit.TabIndex = 89
        Me.BtnExit.TabStop = True
        Me.BtnExit.Text = "خــروج"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'MskUDateA
        '
        Me.MskUDateA.Location = New System.Drawing.Point(195, 9)
        Me.MskUDateA.Mask = "00 /00 /0000"
        Me.MskUDateA.Name = "MskUDateA"
        Me.MskUDateA.Size = New System.Drawing.Size(75, 20)
        Me.MskUDateA.TabIndex = 238
        Me.MskUDateA.Visible = False
        '
        'TxtEstUserNo
        '
        Me.TxtEstUserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserNo.Location = New System.Drawing.Point(135, 9)
        Me.TxtEstUserNo.Name = "TxtEstUserNo"
        Me.TxtEstUserNo.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserNo.TabIndex = 240
        Me.TxtEstUserNo.Visible = False
        '
        'MskUTimeA
        '
        Me.MskUTimeA.Location = New System.Drawing.Point(13, 11)
        Me.MskUTimeA.Mask = "00:00:00"
        Me.MskUTimeA.Name = "MskUTimeA"
        Me.MskUTimeA.Size = New System.Drawing.Size(56, 20)
        Me.MskUTimeA.TabIndex = 239
        Me.MskUTimeA.ValidatingType = GetType(Date)
        Me.MskUTimeA.Visible = False
        '
        'GRB9
        '
        Me.GRB9.Controls.Add(Me.MskUDateA)
        Me.GRB9.Controls.Add(Me.TxtEstUserNo)
        Me.GRB9.Controls.Add(Me.TxtEstUserName)
        Me.GRB9.Controls.Add(Me.MskUTimeA)
        Me.GRB9.Location = New System.Drawing.Point(550, 591)
        Me.GRB9.Name = "GRB9"
        Me.GRB9.Size = New System.Drawing.Size(367, 23)
        Me.GRB9.TabIndex = 259
        Me.GRB9.TabStop = False
        '
        'TxtEstUserName
        '
        Me.TxtEstUserName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserName.Location = New System.Drawing.Point(75, 9)
        Me.TxtEstUserName.Name = "TxtEstUserName"
        Me.TxtEstUserName.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserName.TabIndex = 241
        Me.TxtEstUserName.Visible = False
        '
        'DTPFTime
        '
        Me.DTPFTime.CalendarFont = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPFTime.CustomFormat = "HH:mm"
        Me.DTPFTime.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPFTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFTime.Location = New System.Drawing.Point(7, 10)
        Me.DTPFTime.Name = "DTPFTime"
        Me.DTPFTime.ShowUpDown = True
        Me.DTPFTime.Size = New System.Drawing.Size(65, 27)
        Me.DTPFTime.TabIndex = 229
        '
        'LblDocTime
        '
        Me.LblDocTime.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblDocTime.Location = New System.Drawing.Point(78, 10)
        Me.LblDocTime.Name = "LblDocTime"
        Me.LblDocTime.Size = New System.Drawing.Size(40, 24)
        Me.LblDocTime.TabIndex = 228
        Me.LblDocTime.Text = "الوقت"
        '
        'MskFDATE
        '
        Me.MskFDATE.AllowDrop = True
        Me.MskFDATE.Location = New System.Drawing.Point(130, 12)
        Me.MskFDATE.Mask = "00 /00 /0000"
        Me.MskFDATE.Name = "MskFDATE"
        Me.MskFDATE.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskFDATE.Size = New System.Drawing.Size(67, 20)
        Me.MskFDATE.TabIndex = 15
        Me.MskFDATE.ValidatingType = GetType(Date)
        '
        'LblDocDate
        '
        Me.LblDocDate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblDocDate.Location = New System.Drawing.Point(202, 11)
        Me.LblDocDate.Name = "LblDocDate"
        Me.LblDocDate.Size = New System.Drawing.Size(64, 24)
        Me.LblDocDate.TabIndex = 105
        Me.LblDocDate.Text = "تاريخ السند"
        '
        'TXTNO
        '
        Me.TXTNO.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXTNO.Location = New System.Drawing.Point(382, 10)
        Me.TXTNO.Name = "TXTNO"
        Me.TXTNO.Size = New System.Drawing.Size(85, 24)
        Me.TXTNO.TabIndex = 13
        '
        'LblDocNo
        '
        Me.LblDocNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDocNo.Location = New System.Drawing.Point(468, 10)
        Me.LblDocNo.Name = "LblDocNo"
        Me.LblDocNo.Size = New System.Drawing.Size(117, 24)
        Me.LblDocNo.TabIndex = 101
        Me.LblDocNo.Text = "رقم السند"
        '
        'CombNoCopy01
        '
        Me.CombNoCopy01.FormattingEnabled = True
        Me.CombNoCopy01.Location = New System.Drawing.Point(104, 11)
        Me.CombNoCopy01.Name = "CombNoCopy01"
        Me.CombNoCopy01.Size = New System.Drawing.Size(54, 21)
        Me.CombNoCopy01.TabIndex = 106
        '
        'CombNo
        '
        Me.CombNo.FormattingEnabled = True
        Me.CombNo.Location = New System.Drawing.Point(382, 18)
        Me.CombNo.Name = "CombNo"
        Me.CombNo.Size = New System.Drawing.Size(85, 21)
        Me.CombNo.TabIndex = 14
        '
        'TxtCustMobile
        '
        Me.TxtCustMobile.AcceptsTab = True
        Me.TxtCustMobile.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustMobile.Location = New System.Drawing.Point(265, 41)
        Me.TxtCustMobile.Name = "TxtCustMobile"
        Me.TxtCustMobile.Size = New System.Drawing.Size(97, 24)
        Me.TxtCustMobile.TabIndex = 136
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.DTPFTime)
        Me.GRB1.Controls.Add(Me.BtnImpData)
        Me.GRB1.Controls.Add(Me.LblDocTime)
        Me.GRB1.Controls.Add(Me.BDN)
        Me.GRB1.Controls.Add(Me.BUP)
        Me.GRB1.Controls.Add(Me.CombNo)
        Me.GRB1.Controls.Add(Me.MskFDATE)
        Me.GRB1.Controls.Add(Me.LblDocDate)
        Me.GRB1.Controls.Add(Me.TXTNO)
        Me.GRB1.Controls.Add(Me.LblDocNo)
        Me.GRB1.Controls.Add(Me.BtnSearch)
        Me.GRB1.Controls.Add(Me.CombNoCopy01)
        Me.GRB1.Location = New System.Drawing.Point(327, 52)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(590, 42)
        Me.GRB1.TabIndex = 255
        Me.GRB1.TabStop = False
        '
        'GRB3
        '
        Me.GRB3.Controls.Add(Me.LblCustMObile)
        Me.GRB3.Controls.Add(Me.TxtCustMobile)
        Me.GRB3.Controls.Add(Me.TxtCustAccName)
        Me.GRB3.Controls.Add(Me.LblCustInfo)
        Me.GRB3.Controls.Add(Me.TxtCustAccNo)
        Me.GRB3.Controls.Add(Me.BtnCustSearch)
        Me.GRB3.Location = New System.Drawing.Point(2, 96)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB3.Size = New System.Drawing.Size(453, 70)
        Me.GRB3.TabIndex = 260
        Me.GRB3.TabStop = False
        Me.GRB3.Text = "اختر العميل "
        '
        'LblCustMObile
        '
        Me.LblCustMObile.BackColor = System.Drawing.Color.Snow
        Me.LblCustMObile.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblCustMObile.ForeColor = System.Drawing.Color.Black
        Me.LblCustMObile.Location = New System.Drawing.Point(367, 43)
        Me.LblCustMObile.Name = "LblCustMObile"
        Me.LblCustMObile.Size = New System.Drawing.Size(79, 20)
        Me.LblCustMObile.TabIndex = 137
        Me.LblCustMObile.Text = "جوال"
        '
        'TxtCustAccName
        '
        Me.TxtCustAccName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustAccName.Location = New System.Drawing.Point(55, 15)
        Me.TxtCustAccName.Name = "TxtCustAccName"
        Me.TxtCustAccName.Size = New System.Drawing.Size(207, 24)
        Me.TxtCustAccName.TabIndex = 132
        '
        'LblCustInfo
        '
        Me.LblCustInfo.BackColor = System.Drawing.Color.Snow
        Me.LblCustInfo.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LblCustInfo.ForeColor = System.Drawing.Color.Black
        Me.LblCustInfo.Location = New System.Drawing.Point(367, 17)
        Me.LblCustInfo.Name = "LblCustInfo"
        Me.LblCustInfo.Size = New System.Drawing.Size(79, 20)
        Me.LblCustInfo.TabIndex = 124
        Me.LblCustInfo.Text = "بيانات العميل"
        '
        'TxtCustAccNo
        '
        Me.TxtCustAccNo.AcceptsTab = True
        Me.TxtCustAccNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustAccNo.Location = New System.Drawing.Point(265, 15)
        Me.TxtCustAccNo.Name = "TxtCustAccNo"
        Me.TxtCustAccNo.Size = New System.Drawing.Size(97, 24)
        Me.TxtCustAccNo.TabIndex = 123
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
        Me.FLP1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FLP1.Controls.Add(Me.BtnNew)
        Me.FLP1.Controls.Add(Me.BtnEdit)
        Me.FLP1.Controls.Add(Me.BtnDelete)
        Me.FLP1.Controls.Add(Me.BtnReview)
        Me.FLP1.Controls.Add(Me.BtnSave)
        Me.FLP1.Controls.Add(Me.Btnprint)
        Me.FLP1.Controls.Add(Me.BtnExit)
        Me.FLP1.Location = New System.Drawing.Point(2, 2)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLP1.Size = New System.Drawing.Size(915, 49)
        Me.FLP1.TabIndex = 258
        '
        'GRB4
        '
        Me.GRB4.Controls.Add(Me.ChkImpRecCar)
        Me.GRB4.Controls.Add(Me.CmbRecImp)
        Me.GRB4.Controls.Add(Me.BtnRecImp)
        Me.GRB4.Location = New System.Drawing.Point(2, 52)
        Me.GRB4.Name = "GRB4"
        Me.GRB4.Size = New System.Drawing.Size(320, 42)
        Me.GRB4.TabIndex = 263
        Me.GRB4.TabStop = False
        '
        'ChkImpRecCar
        '
        Me.ChkImpRecCar.AutoSize = True
        Me.ChkImpRecCar.Location = New System.Drawing.Point(143, 15)
        Me.ChkImpRecCar.Name = "ChkImpRecCar"
        Me.ChkImpRecCar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkImpRecCar.Size = New System.Drawing.Size(130, 17)
        Me.ChkImpRecCar.TabIndex = 105
        Me.ChkImpRecCar.Text = "استيراد بيانات استقبال"
        Me.ChkImpRecCar.UseVisualStyleBackColor = True
        '
        'CmbRecImp
        '
        Me.CmbRecImp.FormattingEnabled = True
        Me.CmbRecImp.Location = New System.Drawing.Point(52, 13)
        Me.CmbRecImp.Name = "CmbRecImp"
        Me.CmbRecImp.Size = New System.Drawing.Size(85, 21)
        Me.CmbRecImp.TabIndex = 14
        '
        'BtnRecImp
        '
        Me.BtnRecImp.ImageIndex = 8
        Me.BtnRecImp.ImageList = Me.ImageList2
        Me.BtnRecImp.Location = New System.Drawing.Point(4, 9)
        Me.BtnRecImp.Name = "BtnRecImp"
        Me.BtnRecImp.Size = New System.Drawing.Size(44, 29)
        Me.BtnRecImp.TabIndex = 104
        Me.BtnRecImp.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TP1)
        Me.TabControl1.Controls.Add(Me.TP2)
        Me.TabControl1.Controls.Add(Me.TP4)
        Me.TabControl1.Location = New System.Drawing.Point(2, 167)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(915, 441)
        Me.TabControl1.TabIndex = 267
        '
        'TP1
        '
        Me.TP1.Controls.Add(Me.TxtItmQnt)
        Me.TP1.Controls.Add(Me.LblTOTDB)
        Me.TP1.Controls.Add(Me.LblAmWithoutDisc)
        Me.TP1.Controls.Add(Me.Label1)
        Me.TP1.Controls.Add(Me.C1)
        Me.TP1.Controls.Add(Me.DGV1)
        Me.TP1.Location = New System.Drawing.Point(4, 22)
        Me.TP1.Name = "TP1"
        Me.TP1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP1.Size = New System.Drawing.Size(907, 415)
        Me.TP1.TabIndex = 0
        Me.TP1.Text = "الصيانة"
        Me.TP1.UseVisualStyleBackColor = True
        '
        'TxtItmQnt
        '
        Me.TxtItmQnt.BackColor = System.Drawing.Color.LightBlue
        Me.TxtItmQnt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItmQnt.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtItmQnt.Location = New System.Drawing.Point(694, 387)
        Me.TxtItmQnt.Name = "TxtItmQnt"
        Me.TxtItmQnt.Size = New System.Drawing.Size(118, 24)
        Me.TxtItmQnt.TabIndex = 210
        Me.TxtItmQnt.TabStop = False
        '
        'LblTOTDB
        '
        Me.LblTOTDB.BackColor = System.Drawing.Color.LightGray
        Me.LblTOTDB.Location = New System.Drawing.Point(814, 387)
        Me.LblTOTDB.Name = "LblTOTDB"
        Me.LblTOTDB.Size = New System.Drawing.Size(90, 24)
        Me.LblTOTDB.TabIndex = 209
        Me.LblTOTDB.Text = "اجمالي الكميات "
        '
        'LblAmWithoutDisc
        '
        Me.LblAmWithoutDisc.BackColor = System.Drawing.Color.DarkGray
        Me.LblAmWithoutDisc.Location = New System.Drawing.Point(3, 387)
        Me.LblAmWithoutDisc.Name = "LblAmWithoutDisc"
        Me.LblAmWithoutDisc.Size = New System.Drawing.Size(130, 24)
        Me.LblAmWithoutDisc.TabIndex = 208
        Me.LblAmWithoutDisc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(136, 387)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 24)
        Me.Label1.TabIndex = 207
        Me.Label1.Text = "المبلغ قبل الخصم"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1
        '
        Me.C1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.C1.Location = New System.Drawing.Point(328, 140)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(85, 24)
        Me.C1.TabIndex = 206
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
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.ColumnHeadersHeight = 25
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(3, 3)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV1.RowHeadersWidth = 25
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV1.Size = New System.Drawing.Size(901, 381)
        Me.DGV1.TabIndex = 211
        '
        'TP2
        '
        Me.TP2.Controls.Add(Me.GRB31)
        Me.TP2.Controls.Add(Me.DGV2)
        Me.TP2.Controls.Add(Me.BtnAddPhoto)
        Me.TP2.Controls.Add(Me.GRB21)
        Me.TP2.Location = New System.Drawing.Point(4, 22)
        Me.TP2.Name = "TP2"
        Me.TP2.Padding = New System.Windows.Forms.Padding(3)
        Me.TP2.Size = New System.Drawing.Size(907, 415)
        Me.TP2.TabIndex = 1
        Me.TP2.Text = "الفحص"
        Me.TP2.UseVisualStyleBackColor = True
        '
        'GRB31
        '
        Me.GRB31.Controls.Add(Me.CmbFuelType)
        Me.GRB31.Controls.Add(Me.CmbMaintKind)
        Me.GRB31.Controls.Add(Me.LblMaintKind)
        Me.GRB31.Controls.Add(Me.LblFuelType)
        Me.GRB31.Controls.Add(Me.CmbTechName)
        Me.GRB31.Controls.Add(Me.LblTech)
        Me.GRB31.Controls.Add(Me.CmbEngName)
        Me.GRB31.Controls.Add(Me.LblEng)
        Me.GRB31.Controls.Add(Me.TxtKmRead)
        Me.GRB31.Controls.Add(Me.LblKmRead)
        Me.GRB31.Controls.Add(Me.DTPEmpRecTime)
        Me.GRB31.Controls.Add(Me.LblEmpRecTime)
        Me.GRB31.Controls.Add(Me.MskEmpRecDate)
        Me.GRB31.Controls.Add(Me.LblEmpRecDate)
        Me.GRB31.Controls.Add(Me.TxtEmpRecName)
        Me.GRB31.Controls.Add(Me.LblEmpRecName)
        Me.GRB31.Controls.Add(Me.ChkCarOkRec)
        Me.GRB31.Location = New System.Drawing.Point(189, 82)
        Me.GRB31.Name = "GRB31"
        Me.GRB31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB31.Size = New System.Drawing.Size(712, 148)
        Me.GRB31.TabIndex = 418
        Me.GRB31.TabStop = False
        Me.GRB31.Text = "استلام السيارة "
        '
        'CmbFuelType
        '
        Me.CmbFuelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFuelType.FormattingEnabled = True
        Me.CmbFuelType.Location = New System.Drawing.Point(134, 71)
        Me.CmbFuelType.Name = "CmbFuelType"
        Me.CmbFuelType.Size = New System.Drawing.Size(132, 21)
        Me.CmbFuelType.TabIndex = 426
        '
        'CmbMaintKind
        '
        Me.CmbMaintKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMaintKind.FormattingEnabled = True
        Me.CmbMaintKind.Location = New System.Drawing.Point(133, 96)
        Me.CmbMaintKind.Name = "CmbMaintKind"
        Me.CmbMaintKind.Size = New System.Drawing.Size(132, 21)
        Me.CmbMaintKind.TabIndex = 425
        '
        'LblMaintKind
        '
        Me.LblMaintKind.BackColor = System.Drawing.Color.Snow
        Me.LblMaintKind.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblMaintKind.ForeColor = System.Drawing.Color.Black
        Me.LblMaintKind.Location = New System.Drawing.Point(270, 96)
        Me.LblMaintKind.Name = "LblMaintKind"
        Me.LblMaintKind.Size = New System.Drawing.Size(92, 20)
        Me.LblMaintKind.TabIndex = 424
        Me.LblMaintKind.Text = "نوع الصيانة "
        '
        'LblFuelType
        '
        Me.LblFuelType.BackColor = System.Drawing.Color.Snow
        Me.LblFuelType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblFuelType.ForeColor = System.Drawing.Color.Black
        Me.LblFuelType.Location = New System.Drawing.Point(269, 71)
        Me.LblFuelType.Name = "LblFuelType"
        Me.LblFuelType.Size = New System.Drawing.Size(95, 20)
        Me.LblFuelType.TabIndex = 423
        Me.LblFuelType.Text = "نوع المحروقات "
        '
        'CmbTechName
        '
        Me.CmbTechName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTechName.FormattingEnabled = True
        Me.CmbTechName.Location = New System.Drawing.Point(473, 120)
        Me.CmbTechName.Name = "CmbTechName"
        Me.CmbTechName.Size = New System.Drawing.Size(137, 21)
        Me.CmbTechName.TabIndex = 422
        '
        'LblTech
        '
        Me.LblTech.BackColor = System.Drawing.Color.Silver
        Me.LblTech.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.LblTech.Location = New System.Drawing.Point(613, 120)
        Me.LblTech.Name = "LblTech"
        Me.LblTech.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblTech.Size = New System.Drawing.Size(90, 20)
        Me.LblTech.TabIndex = 419
        Me.LblTech.Text = "فني "
        '
        'CmbEngName
        '
        Me.CmbEngName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEngName.FormattingEnabled = True
        Me.CmbEngName.Location = New System.Drawing.Point(473, 96)
        Me.CmbEngName.Name = "CmbEngName"
        Me.CmbEngName.Size = New System.Drawing.Size(137, 21)
        Me.CmbEngName.TabIndex = 421
        '
        'LblEng
        '
        Me.LblEng.BackColor = System.Drawing.Color.Silver
        Me.LblEng.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.LblEng.Location = New System.Drawing.Point(613, 96)
        Me.LblEng.Name = "LblEng"
        Me.LblEng.Size = New System.Drawing.Size(90, 20)
        Me.LblEng.TabIndex = 420
        Me.LblEng.Text = "مهندس"
        '
        'TxtKmRead
        '
        Me.TxtKmRead.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtKmRead.Location = New System.Drawing.Point(492, 71)
        Me.TxtKmRead.Name = "TxtKmRead"
        Me.TxtKmRead.Size = New System.Drawing.Size(118, 22)
        Me.TxtKmRead.TabIndex = 414
        '
        'LblKmRead
        '
        Me.LblKmRead.BackColor = System.Drawing.Color.Silver
        Me.LblKmRead.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.LblKmRead.Location = New System.Drawing.Point(613, 72)
        Me.LblKmRead.Name = "LblKmRead"
        Me.LblKmRead.Size = New System.Drawing.Size(90, 20)
        Me.LblKmRead.TabIndex = 413
        Me.LblKmRead.Text = "عداد كم "
        '
        'DTPEmpRecTime
        '
        Me.DTPEmpRecTime.CalendarFont = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPEmpRecTime.CustomFormat = "HH:mm"
        Me.DTPEmpRecTime.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.DTPEmpRecTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPEmpRecTime.Location = New System.Drawing.Point(134, 42)
        Me.DTPEmpRecTime.Name = "DTPEmpRecTime"
        Me.DTPEmpRecTime.ShowUpDown = True
        Me.DTPEmpRecTime.Size = New System.Drawing.Size(65, 24)
        Me.DTPEmpRecTime.TabIndex = 403
        '
        'LblEmpRecTime
        '
        Me.LblEmpRecTime.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblEmpRecTime.Location = New System.Drawing.Point(205, 44)
        Me.LblEmpRecTime.Name = "LblEmpRecTime"
        Me.LblEmpRecTime.Size = New System.Drawing.Size(40, 24)
        Me.LblEmpRecTime.TabIndex = 402
        Me.LblEmpRecTime.Text = "الوقت"
        '
        'MskEmpRecDate
        '
        Me.MskEmpRecDate.AllowDrop = True
        Me.MskEmpRecDate.Location = New System.Drawing.Point(257, 44)
        Me.MskEmpRecDate.Mask = "00 /00 /0000"
        Me.MskEmpRecDate.Name = "MskEmpRecDate"
        Me.MskEmpRecDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskEmpRecDate.Size = New System.Drawing.Size(67, 20)
        Me.MskEmpRecDate.TabIndex = 399
        Me.MskEmpRecDate.ValidatingType = GetType(Date)
        '
        'LblEmpRecDate
        '
        Me.LblEmpRecDate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblEmpRecDate.Location = New System.Drawing.Point(329, 44)
        Me.LblEmpRecDate.Name = "LblEmpRecDate"
        Me.LblEmpRecDate.Size = New System.Drawing.Size(64, 24)
        Me.LblEmpRecDate.TabIndex = 401
        Me.LblEmpRecDate.Text = "تاريخ استلام"
        '
        'TxtEmpRecName
        '
        Me.TxtEmpRecName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEmpRecName.Location = New System.Drawing.Point(399, 44)
        Me.TxtEmpRecName.Name = "TxtEmpRecName"
        Me.TxtEmpRecName.Size = New System.Drawing.Size(211, 24)
        Me.TxtEmpRecName.TabIndex = 398
        '
        'LblEmpRecName
        '
        Me.LblEmpRecName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblEmpRecName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEmpRecName.Location = New System.Drawing.Point(613, 45)
        Me.LblEmpRecName.Name = "LblEmpRecName"
        Me.LblEmpRecName.Size = New System.Drawing.Size(90, 20)
        Me.LblEmpRecName.TabIndex = 400
        Me.LblEmpRecName.Text = "المستلم"
        '
        'ChkCarOkRec
        '
        Me.ChkCarOkRec.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ChkCarOkRec.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.ChkCarOkRec.Location = New System.Drawing.Point(6, 19)
        Me.ChkCarOkRec.Name = "ChkCarOkRec"
        Me.ChkCarOkRec.Size = New System.Drawing.Size(697, 20)
        Me.ChkCarOkRec.TabIndex = 397
        Me.ChkCarOkRec.Text = "تم استلام السيارة فعليا"
        Me.ChkCarOkRec.UseVisualStyleBackColor = False
        '
        'DGV2
        '
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToOrderColumns = True
        Me.DGV2.AllowUserToResizeColumns = False
        Me.DGV2.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DGV2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV2.ColumnHeadersHeight = 25
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV2.ColumnHeadersVisible = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV2.DefaultCellStyle = DataGridViewCellStyle8
        Me.DGV2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV2.EnableHeadersVisualStyles = False
        Me.DGV2.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV2.Location = New System.Drawing.Point(3, 37)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.RowHeadersWidth = 25
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV2.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(180, 373)
        Me.DGV2.TabIndex = 417
        '
        'BtnAddPhoto
        '
        Me.BtnAddPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnAddPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAddPhoto.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.BtnAddPhoto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddPhoto.ImageKey = "Down01.bmp"
        Me.BtnAddPhoto.Location = New System.Drawing.Point(3, 3)
        Me.BtnAddPhoto.Name = "BtnAddPhoto"
        Me.BtnAddPhoto.Size = New System.Drawing.Size(180, 32)
        Me.BtnAddPhoto.TabIndex = 416
        Me.BtnAddPhoto.Text = "اضافة صورة"
        Me.BtnAddPhoto.UseVisualStyleBackColor = False
        '
        'GRB21
        '
        Me.GRB21.Controls.Add(Me.TxtCarProblem)
        Me.GRB21.Location = New System.Drawing.Point(189, 2)
        Me.GRB21.Name = "GRB21"
        Me.GRB21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB21.Size = New System.Drawing.Size(713, 74)
        Me.GRB21.TabIndex = 264
        Me.GRB21.TabStop = False
        Me.GRB21.Text = " شكاوي عن حالة السيارة "
        '
        'TxtCarProblem
        '
        Me.TxtCarProblem.AcceptsTab = True
        Me.TxtCarProblem.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCarProblem.Location = New System.Drawing.Point(6, 18)
        Me.TxtCarProblem.MaxLength = 1850
        Me.TxtCarProblem.Multiline = True
        Me.TxtCarProblem.Name = "TxtCarProblem"
        Me.TxtCarProblem.Size = New System.Drawing.Size(701, 49)
        Me.TxtCarProblem.TabIndex = 124
        Me.TxtCarProblem.TabStop = False
        '
        'TP4
        '
        Me.TP4.Controls.Add(Me.DGV4)
        Me.TP4.Controls.Add(Me.GRB41)
        Me.TP4.Location = New System.Drawing.Point(4, 22)
        Me.TP4.Name = "TP4"
        Me.TP4.Padding = New System.Windows.Forms.Padding(3)
        Me.TP4.Size = New System.Drawing.Size(907, 415)
        Me.TP4.TabIndex = 3
        Me.TP4.Text = "المعاينة"
        Me.TP4.UseVisualStyleBackColor = True
        '
        'DGV4
        '
        Me.DGV4.AllowUserToDeleteRows = False
        Me.DGV4.AllowUserToOrderColumns = True
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGV4.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV4.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGV4.ColumnHeadersHeight = 25
        Me.DGV4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV4.DefaultCellStyle = DataGridViewCellStyle13
        Me.DGV4.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV4.EnableHeadersVisualStyles = False
        Me.DGV4.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV4.Location = New System.Drawing.Point(688, 6)
        Me.DGV4.MultiSelect = False
        Me.DGV4.Name = "DGV4"
        Me.DGV4.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV4.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DGV4.RowHeadersVisible = False
        Me.DGV4.RowHeadersWidth = 25
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV4.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DGV4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV4.Size = New System.Drawing.Size(216, 404)
        Me.DGV4.TabIndex = 203
        '
        'GRB41
        '
        Me.GRB41.Location = New System.Drawing.Point(3, 3)
        Me.GRB41.Name = "GRB41"
        Me.GRB41.Size = New System.Drawing.Size(683, 409)
        Me.GRB41.TabIndex = 0
        Me.GRB41.TabStop = False
        '
        'PopUp02
        '
        Me.PopUp02.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuItms})
        Me.PopUp02.Name = "ContextMenuStrip1"
        Me.PopUp02.Size = New System.Drawing.Size(144, 26)
        Me.PopUp02.Text = "القائمة المنسدلة"
        '
        'MnuItms
        '
        Me.MnuItms.Name = "MnuItms"
        Me.MnuItms.Size = New System.Drawing.Size(143, 22)
        Me.MnuItms.Text = "عناصر الصيانة"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem3.Text = "Sermenu"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem4.Text = "Itmno"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem5.Text = "Desc1Menu"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem6.Text = "Desc2Menu"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem7.Text = "QtyMenu"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem8.Text = "PriceMenu"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem9.Text = "AmountMenu"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem10.Text = "TechName"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem11.Text = "TechNotes"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem12.Text = "Notes"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(149, 22)
        Me.ToolStripMenuItem13.Text = "GNotes5"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Kyo-Tux-Phuzion-Sign-Select.ico")
        Me.ImageList1.Images.SetKeyName(1, "ico_compstui0004.ico")
        '
        'Form54
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(922, 611)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GRB4)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GRB9)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.FLP1)
        Me.Name = "Form54"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form54"
        Me.PopUpMenu.ResumeLayout(False)
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.GRB9.ResumeLayout(False)
        Me.GRB9.PerformLayout()
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB3.ResumeLayout(False)
        Me.GRB3.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        Me.GRB4.ResumeLayout(False)
        Me.GRB4.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TP1.ResumeLayout(False)
        Me.TP1.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP2.ResumeLayout(False)
        Me.GRB31.ResumeLayout(False)
        Me.GRB31.PerformLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB21.ResumeLayout(False)
        Me.GRB21.PerformLayout()
        Me.TP4.ResumeLayout(False)
        CType(Me.DGV4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopUp02.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
