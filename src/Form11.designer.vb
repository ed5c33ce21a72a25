Partial Class Form11
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form11))
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnSave1 = New System.Windows.Forms.Button()
        Me.Btnprint = New System.Windows.Forms.RadioButton()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.TPrg11 = New System.Windows.Forms.ProgressBar()
        Me.GBR1 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.GBR2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblCashAco = New System.Windows.Forms.Label()
        Me.TxtLevel = New System.Windows.Forms.TextBox()
        Me.TxtparaccNo = New System.Windows.Forms.TextBox()
        Me.CmbParAccName = New System.Windows.Forms.ComboBox()
        Me.Txtaccen = New System.Windows.Forms.TextBox()
        Me.Txtaccar = New System.Windows.Forms.TextBox()
        Me.Txtaccno = New System.Windows.Forms.TextBox()
        Me.GBR3 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtOther = New System.Windows.Forms.TextBox()
        Me.TxtFax = New System.Windows.Forms.TextBox()
        Me.TxtEmp = New System.Windows.Forms.TextBox()
        Me.TxtMobile = New System.Windows.Forms.TextBox()
        Me.TxtTel = New System.Windows.Forms.TextBox()
        Me.TxtAdress2 = New System.Windows.Forms.TextBox()
        Me.TxtAdress1 = New System.Windows.Forms.TextBox()
        Me.GRB4 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtOpBDb = New System.Windows.Forms.TextBox()
        Me.TxtOpBCr = New System.Windows.Forms.TextBox()
        Me.TxtVatNo = New System.Windows.Forms.TextBox()
        Me.TxtAccDate = New System.Windows.Forms.MaskedTextBox()
        Me.CombSales = New System.Windows.Forms.ComboBox()
        Me.TxtEmail = New System.Windows.Forms.TextBox()
        Me.GRB5 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtDedInterval = New System.Windows.Forms.TextBox()
        Me.MskNextDedDate = New System.Windows.Forms.MaskedTextBox()
        Me.MskMonDedStart = New System.Windows.Forms.MaskedTextBox()
        Me.MskIqamaExp = New System.Windows.Forms.MaskedTextBox()
        Me.TxtIqamaNo = New System.Windows.Forms.TextBox()
        Me.TxtMonDedction = New System.Windows.Forms.TextBox()
        Me.Chkgranted = New System.Windows.Forms.CheckBox()
        Me.GRB6 = New System.Windows.Forms.GroupBox()
        Me.BtnRefSearch = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.RdStart = New System.Windows.Forms.RadioButton()
        Me.RdInd = New System.Windows.Forms.RadioButton()
        Me.RdAll = New System.Windows.Forms.RadioButton()
        Me.RdEnd = New System.Windows.Forms.RadioButton()
        Me.BtnSDn = New System.Windows.Forms.Button()
        Me.BtnSUp = New System.Windows.Forms.Button()
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.CmbSrch01 = New System.Windows.Forms.ComboBox()
        Me.CmbSelectCase = New System.Windows.Forms.ComboBox()
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReDesWindow11TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.FLP1.SuspendLayout()
        Me.GBR1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBR2.SuspendLayout()
        Me.GBR3.SuspendLayout()
        Me.GRB4.SuspendLayout()
        Me.GRB5.SuspendLayout()
        Me.GRB6.SuspendLayout()
        Me.PopUpMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'FLP1
        '
        Me.FLP1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FLP1.Controls.Add(Me.BtnNew)
        Me.FLP1.Controls.Add(Me.BtnEdit)
        Me.FLP1.Controls.Add(Me.BtnDelete)
        Me.FLP1.Controls.Add(Me.BtnSave1)
        Me.FLP1.Controls.Add(Me.Btnprint)
        Me.FLP1.Controls.Add(Me.BtnExit)
        Me.FLP1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FLP1.Location = New System.Drawing.Point(0, 0)
        Me.FLP1.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLP1.Size = New System.Drawing.Size(882, 40)
        Me.FLP1.TabIndex = 200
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
        Me.BtnNew.Location = New System.Drawing.Point(769, 0)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnNew.Size = New System.Drawing.Size(110, 40)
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
        Me.BtnEdit.Location = New System.Drawing.Point(656, 0)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnEdit.Size = New System.Drawing.Size(110, 40)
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
        Me.BtnDelete.Location = New System.Drawing.Point(543, 0)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Padding = New System.Windows.Forms.Padding(1)
        Me.BtnDelete.Size = New System.Drawing.Size(110, 40)
        Me.BtnDelete.TabIndex = 85
        Me.BtnDelete.TabStop = True
        Me.BtnDelete.Text = "حذف"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnSave1
        '
        Me.BtnSave1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnSave1.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave1.Location = New System.Drawing.Point(430, 0)
        Me.BtnSave1.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.BtnSave1.Name = "BtnSave1"
        Me.BtnSave1.Size = New System.Drawing.Size(110, 40)
        Me.BtnSave1.TabIndex = 129
        Me.BtnSave1.Text = "حفــظ"
        Me.BtnSave1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave1.UseVisualStyleBackColor = False
        '
        'Btnprint
        '
        Me.Btnprint.Appearance = System.Windows.Forms.Appearance.Button
        Me.Btnprint.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Btnprint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btnprint.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Btnprint.Image = CType(resources.GetObject("Btnprint.Image"), System.Drawing.Image)
        Me.Btnprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnprint.Location = New System.Drawing.Point(317, 0)
        Me.Btnprint.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Btnprint.Name = "Btnprint"
        Me.Btnprint.Padding = New System.Windows.Forms.Padding(1)
        Me.Btnprint.Size = New System.Drawing.Size(110, 40)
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
        Me.BtnExit.Location = New System.Drawing.Point(175, 0)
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
        'TPrg11
        '
        Me.TPrg11.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TPrg11.Location = New System.Drawing.Point(0, 339)
        Me.TPrg11.Name = "TPrg11"
        Me.TPrg11.Size = New System.Drawing.Size(882, 18)
        Me.TPrg11.TabIndex = 302
        '
        'GBR1
        '
        Me.GBR1.Controls.Add(Me.DGV1)
        Me.GBR1.Location = New System.Drawing.Point(0, 357)
        Me.GBR1.Name = "GBR1"
        Me.GBR1.Size = New System.Drawing.Size(882, 286)
        Me.GBR1.TabIndex = 295
        Me.GBR1.TabStop = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle44
        Me.DGV1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.DGV1.ColumnHeadersHeight = 25
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle46.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle46
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(3, 16)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(876, 267)
        Me.DGV1.TabIndex = 0
        '
        'GBR2
        '
        Me.GBR2.Controls.Add(Me.Label3)
        Me.GBR2.Controls.Add(Me.Label2)
        Me.GBR2.Controls.Add(Me.Label1)
        Me.GBR2.Controls.Add(Me.LblCashAco)
        Me.GBR2.Controls.Add(Me.TxtLevel)
        Me.GBR2.Controls.Add(Me.TxtparaccNo)
        Me.GBR2.Controls.Add(Me.CmbParAccName)
        Me.GBR2.Controls.Add(Me.Txtaccen)
        Me.GBR2.Controls.Add(Me.Txtaccar)
        Me.GBR2.Controls.Add(Me.Txtaccno)
        Me.GBR2.Location = New System.Drawing.Point(430, 41)
        Me.GBR2.Name = "GBR2"
        Me.GBR2.Size = New System.Drawing.Size(446, 120)
        Me.GBR2.TabIndex = 297
        Me.GBR2.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(315, 90)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 22)
        Me.Label3.TabIndex = 113
        Me.Label3.Text = "الحساب الرئيسي"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(315, 64)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 22)
        Me.Label2.TabIndex = 112
        Me.Label2.Text = "EN / اسم العميل"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(315, 12)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 22)
        Me.Label1.TabIndex = 111
        Me.Label1.Text = "رقم العميل"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCashAco
        '
        Me.LblCashAco.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblCashAco.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblCashAco.Location = New System.Drawing.Point(315, 38)
        Me.LblCashAco.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.LblCashAco.Name = "LblCashAco"
        Me.LblCashAco.Size = New System.Drawing.Size(125, 22)
        Me.LblCashAco.TabIndex = 110
        Me.LblCashAco.Text = "اسم العميل / ع"
        Me.LblCashAco.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtLevel
        '
        Me.TxtLevel.BackColor = System.Drawing.Color.White
        Me.TxtLevel.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtLevel.Location = New System.Drawing.Point(9, 13)
        Me.TxtLevel.Name = "TxtLevel"
        Me.TxtLevel.Size = New System.Drawing.Size(44, 24)
        Me.TxtLevel.TabIndex = 57
        '
        'TxtparaccNo
        '
        Me.TxtparaccNo.BackColor = System.Drawing.Color.White
        Me.TxtparaccNo.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtparaccNo.Location = New System.Drawing.Point(9, 89)
        Me.TxtparaccNo.Name = "TxtparaccNo"
        Me.TxtparaccNo.Size = New System.Drawing.Size(127, 24)
        Me.TxtparaccNo.TabIndex = 56
        '
        'CmbParAccName
        '
        Me.CmbParAccName.BackColor = System.Drawing.Color.White
        Me.CmbParAccName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbParAccName.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.CmbParAccName.FormattingEnabled = True
        Me.CmbParAccName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CmbParAccName.Location = New System.Drawing.Point(142, 90)
        Me.CmbParAccName.Name = "CmbParAccName"
        Me.CmbParAccName.Size = New System.Drawing.Size(171, 25)
        Me.CmbParAccName.TabIndex = 7
        '
        'Txtaccen
        '
        Me.Txtaccen.BackColor = System.Drawing.Color.White
        Me.Txtaccen.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Txtaccen.Location = New System.Drawing.Point(9, 64)
        Me.Txtaccen.Name = "Txtaccen"
        Me.Txtaccen.Size = New System.Drawing.Size(304, 24)
        Me.Txtaccen.TabIndex = 6
        '
        'Txtaccar
        '
        Me.Txtaccar.BackColor = System.Drawing.Color.White
        Me.Txtaccar.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Txtaccar.Location = New System.Drawing.Point(9, 38)
        Me.Txtaccar.Name = "Txtaccar"
        Me.Txtaccar.Size = New System.Drawing.Size(304, 24)
        Me.Txtaccar.TabIndex = 5
        '
        'Txtaccno
        '
        Me.Txtaccno.BackColor = System.Drawing.Color.White
        Me.Txtaccno.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Txtaccno.Location = New System.Drawing.Point(61, 12)
        Me.Txtaccno.Name = "Txtaccno"
        Me.Txtaccno.Size = New System.Drawing.Size(252, 24)
        Me.Txtaccno.TabIndex = 4
        '
        'GBR3
        '
        Me.GBR3.Controls.Add(Me.Label8)
        Me.GBR3.Controls.Add(Me.Label7)
        Me.GBR3.Controls.Add(Me.Label6)
        Me.GBR3.Controls.Add(Me.Label5)
        Me.GBR3.Controls.Add(Me.Label4)
        Me.GBR3.Controls.Add(Me.TxtOther)
        Me.GBR3.Controls.Add(Me.TxtFax)
        Me.GBR3.Controls.Add(Me.TxtEmp)
        Me.GBR3.Controls.Add(Me.TxtMobile)
        Me.GBR3.Controls.Add(Me.TxtTel)
        Me.GBR3.Controls.Add(Me.TxtAdress2)
        Me.GBR3.Controls.Add(Me.TxtAdress1)
        Me.GBR3.Location = New System.Drawing.Point(430, 160)
        Me.GBR3.Name = "GBR3"
        Me.GBR3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GBR3.Size = New System.Drawing.Size(446, 146)
        Me.GBR3.TabIndex = 298
        Me.GBR3.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(315, 116)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 22)
        Me.Label8.TabIndex = 116
        Me.Label8.Text = "الموظف المسئول"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(315, 90)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 22)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "جوال / اخري"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(315, 64)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 22)
        Me.Label6.TabIndex = 114
        Me.Label6.Text = "هاتف / فاكس"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(315, 39)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 22)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "العنوان / 2"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(315, 13)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 22)
        Me.Label4.TabIndex = 112
        Me.Label4.Text = "العنوان / 1 "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtOther
        '
        Me.TxtOther.BackColor = System.Drawing.Color.White
        Me.TxtOther.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtOther.Location = New System.Drawing.Point(7, 90)
        Me.TxtOther.Name = "TxtOther"
        Me.TxtOther.Size = New System.Drawing.Size(124, 24)
        Me.TxtOther.TabIndex = 97
        '
        'TxtFax
        '
        Me.TxtFax.BackColor = System.Drawing.Color.White
        Me.TxtFax.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtFax.Location = New System.Drawing.Point(7, 64)
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(124, 24)
        Me.TxtFax.TabIndex = 95
        '
        'TxtEmp
        '
        Me.TxtEmp.BackColor = System.Drawing.Color.White
        Me.TxtEmp.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtEmp.Location = New System.Drawing.Point(7, 116)
        Me.TxtEmp.Name = "TxtEmp"
        Me.TxtEmp.Size = New System.Drawing.Size(304, 24)
        Me.TxtEmp.TabIndex = 98
        '
        'TxtMobile
        '
        Me.TxtMobile.BackColor = System.Drawing.Color.White
        Me.TxtMobile.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtMobile.Location = New System.Drawing.Point(137, 90)
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Size = New System.Drawing.Size(174, 24)
        Me.TxtMobile.TabIndex = 96
        '
        'TxtTel
        '
        Me.TxtTel.BackColor = System.Drawing.Color.White
        Me.TxtTel.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtTel.Location = New System.Drawing.Point(137, 64)
        Me.TxtTel.Name = "TxtTel"
        Me.TxtTel.Size = New System.Drawing.Size(174, 24)
        Me.TxtTel.TabIndex = 94
        '
        'TxtAdress2
        '
        Me.TxtAdress2.BackColor = System.Drawing.Color.White
        Me.TxtAdress2.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtAdress2.Location = New System.Drawing.Point(7, 39)
        Me.TxtAdress2.Name = "TxtAdress2"
        Me.TxtAdress2.Size = New System.Drawing.Size(304, 24)
        Me.TxtAdress2.TabIndex = 93
        '
        'TxtAdress1
        '
        Me.TxtAdress1.BackColor = System.Drawing.Color.White
        Me.TxtAdress1.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtAdress1.Location = New System.Drawing.Point(7, 13)
        Me.TxtAdress1.Name = "TxtAdress1"
        Me.TxtAdress1.Size = New System.Drawing.Size(304, 24)
        Me.TxtAdress1.TabIndex = 92
        '
        'GRB4
        '
        Me.GRB4.Controls.Add(Me.Label14)
        Me.GRB4.Controls.Add(Me.Label13)
        Me.GRB4.Controls.Add(Me.Label12)
        Me.GRB4.Controls.Add(Me.Label11)
        Me.GRB4.Controls.Add(Me.Label10)
        Me.GRB4.Controls.Add(Me.Label9)
        Me.GRB4.Controls.Add(Me.TxtOpBDb)
        Me.GRB4.Controls.Add(Me.TxtOpBCr)
        Me.GRB4.Controls.Add(Me.TxtVatNo)
        Me.GRB4.Controls.Add(Me.TxtAccDate)
        Me.GRB4.Controls.Add(Me.CombSales)
        Me.GRB4.Controls.Add(Me.TxtEmail)
        Me.GRB4.Location = New System.Drawing.Point(3, 41)
        Me.GRB4.Name = "GRB4"
        Me.GRB4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB4.Size = New System.Drawing.Size(424, 120)
        Me.GRB4.TabIndex = 299
        Me.GRB4.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(128, 89)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(82, 22)
        Me.Label14.TabIndex = 126
        Me.Label14.Text = "دائن"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(128, 64)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 22)
        Me.Label13.TabIndex = 125
        Me.Label13.Text = "الرقم الضريبي "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(307, 89)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(109, 22)
        Me.Label12.TabIndex = 124
        Me.Label12.Text = "رصيد افتتاحي مدين"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(307, 64)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 22)
        Me.Label11.TabIndex = 123
        Me.Label11.Text = "تاريخ الحساب"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(307, 39)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 22)
        Me.Label10.TabIndex = 122
        Me.Label10.Text = "البريد الالكتروني"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(307, 15)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 22)
        Me.Label9.TabIndex = 121
        Me.Label9.Text = "المندوب"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtOpBDb
        '
        Me.TxtOpBDb.BackColor = System.Drawing.Color.White
        Me.TxtOpBDb.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtOpBDb.Location = New System.Drawing.Point(215, 89)
        Me.TxtOpBDb.Name = "TxtOpBDb"
        Me.TxtOpBDb.Size = New System.Drawing.Size(89, 24)
        Me.TxtOpBDb.TabIndex = 120
        '
        'TxtOpBCr
        '
        Me.TxtOpBCr.BackColor = System.Drawing.Color.White
        Me.TxtOpBCr.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtOpBCr.Location = New System.Drawing.Point(10, 89)
        Me.TxtOpBCr.Name = "TxtOpBCr"
        Me.TxtOpBCr.Size = New System.Drawing.Size(116, 24)
        Me.TxtOpBCr.TabIndex = 119
        '
        'TxtVatNo
        '
        Me.TxtVatNo.BackColor = System.Drawing.Color.White
        Me.TxtVatNo.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtVatNo.Location = New System.Drawing.Point(9, 64)
        Me.TxtVatNo.Name = "TxtVatNo"
        Me.TxtVatNo.Size = New System.Drawing.Size(117, 24)
        Me.TxtVatNo.TabIndex = 117
        '
        'TxtAccDate
        '
        Me.TxtAccDate.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtAccDate.Location = New System.Drawing.Point(215, 64)
        Me.TxtAccDate.Mask = "## /## /####"
        Me.TxtAccDate.Name = "TxtAccDate"
        Me.TxtAccDate.Size = New System.Drawing.Size(89, 24)
        Me.TxtAccDate.TabIndex = 113
        '
        'CombSales
        '
        Me.CombSales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CombSales.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CombSales.FormattingEnabled = True
        Me.CombSales.Location = New System.Drawing.Point(10, 13)
        Me.CombSales.Name = "CombSales"
        Me.CombSales.Size = New System.Drawing.Size(294, 24)
        Me.CombSales.TabIndex = 111
        '
        'TxtEmail
        '
        Me.TxtEmail.BackColor = System.Drawing.Color.White
        Me.TxtEmail.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtEmail.Location = New System.Drawing.Point(9, 39)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(295, 24)
        Me.TxtEmail.TabIndex = 112
        '
        'GRB5
        '
        Me.GRB5.Controls.Add(Me.Label20)
        Me.GRB5.Controls.Add(Me.Label19)
        Me.GRB5.Controls.Add(Me.Label18)
        Me.GRB5.Controls.Add(Me.Label17)
        Me.GRB5.Controls.Add(Me.Label16)
        Me.GRB5.Controls.Add(Me.Label15)
        Me.GRB5.Controls.Add(Me.TxtDedInterval)
        Me.GRB5.Controls.Add(Me.MskNextDedDate)
        Me.GRB5.Controls.Add(Me.MskMonDedStart)
        Me.GRB5.Controls.Add(Me.MskIqamaExp)
        Me.GRB5.Controls.Add(Me.TxtIqamaNo)
        Me.GRB5.Controls.Add(Me.TxtMonDedction)
        Me.GRB5.Controls.Add(Me.Chkgranted)
        Me.GRB5.Location = New System.Drawing.Point(3, 160)
        Me.GRB5.Name = "GRB5"
        Me.GRB5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB5.Size = New System.Drawing.Size(424, 119)
        Me.GRB5.TabIndex = 300
        Me.GRB5.TabStop = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(108, 92)
        Me.Label20.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(90, 22)
        Me.Label20.TabIndex = 154
        Me.Label20.Text = "الاستحقاق القادم"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label19.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(108, 67)
        Me.Label19.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 22)
        Me.Label19.TabIndex = 153
        Me.Label19.Text = "بداية الاستقطاع"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(108, 42)
        Me.Label18.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 22)
        Me.Label18.TabIndex = 152
        Me.Label18.Text = "ت انتهاء الاقامه"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(309, 67)
        Me.Label17.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(109, 22)
        Me.Label17.TabIndex = 151
        Me.Label17.Text = "مبلغ الاستقطاع"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(309, 92)
        Me.Label16.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(109, 22)
        Me.Label16.TabIndex = 150
        Me.Label16.Text = "فتره الاستقطاع/شهر"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(309, 41)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(109, 22)
        Me.Label15.TabIndex = 149
        Me.Label15.Text = "رقم الاقامه"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtDedInterval
        '
        Me.TxtDedInterval.BackColor = System.Drawing.Color.White
        Me.TxtDedInterval.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtDedInterval.Location = New System.Drawing.Point(206, 91)
        Me.TxtDedInterval.Name = "TxtDedInterval"
        Me.TxtDedInterval.Size = New System.Drawing.Size(98, 24)
        Me.TxtDedInterval.TabIndex = 148
        '
        'MskNextDedDate
        '
        Me.MskNextDedDate.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.MskNextDedDate.Location = New System.Drawing.Point(7, 91)
        Me.MskNextDedDate.Mask = "## /## /####"
        Me.MskNextDedDate.Name = "MskNextDedDate"
        Me.MskNextDedDate.Size = New System.Drawing.Size(98, 24)
        Me.MskNextDedDate.TabIndex = 147
        '
        'MskMonDedStart
        '
        Me.MskMonDedStart.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.MskMonDedStart.Location = New System.Drawing.Point(7, 66)
        Me.MskMonDedStart.Mask = "## /## /####"
        Me.MskMonDedStart.Name = "MskMonDedStart"
        Me.MskMonDedStart.Size = New System.Drawing.Size(98, 24)
        Me.MskMonDedStart.TabIndex = 145
        '
        'MskIqamaExp
        '
        Me.MskIqamaExp.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.MskIqamaExp.Location = New System.Drawing.Point(7, 41)
        Me.MskIqamaExp.Mask = "## /## /####"
        Me.MskIqamaExp.Name = "MskIqamaExp"
        Me.MskIqamaExp.Size = New System.Drawing.Size(98, 24)
        Me.MskIqamaExp.TabIndex = 143
        '
        'TxtIqamaNo
        '
        Me.TxtIqamaNo.BackColor = System.Drawing.Color.White
        Me.TxtIqamaNo.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtIqamaNo.Location = New System.Drawing.Point(206, 41)
        Me.TxtIqamaNo.Name = "TxtIqamaNo"
        Me.TxtIqamaNo.Size = New System.Drawing.Size(98, 24)
        Me.TxtIqamaNo.TabIndex = 140
        '
        'TxtMonDedction
        '
        Me.TxtMonDedction.BackColor = System.Drawing.Color.White
        Me.TxtMonDedction.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.TxtMonDedction.Location = New System.Drawing.Point(206, 66)
        Me.TxtMonDedction.Name = "TxtMonDedction"
        Me.TxtMonDedction.Size = New System.Drawing.Size(98, 24)
        Me.TxtMonDedction.TabIndex = 138
        '
        'Chkgranted
        '
        Me.Chkgranted.BackColor = System.Drawing.Color.White
        Me.Chkgranted.Dock = System.Windows.Forms.DockStyle.Top
        Me.Chkgranted.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkgranted.Location = New System.Drawing.Point(3, 16)
        Me.Chkgranted.Name = "Chkgranted"
        Me.Chkgranted.Size = New System.Drawing.Size(418, 22)
        Me.Chkgranted.TabIndex = 137
        Me.Chkgranted.Text = "مكفــول"
        Me.Chkgranted.UseVisualStyleBackColor = False
        '
        'GRB6
        '
        Me.GRB6.Controls.Add(Me.BtnRefSearch)
        Me.GRB6.Controls.Add(Me.RdStart)
        Me.GRB6.Controls.Add(Me.RdInd)
        Me.GRB6.Controls.Add(Me.RdAll)
        Me.GRB6.Controls.Add(Me.RdEnd)
        Me.GRB6.Controls.Add(Me.BtnSDn)
        Me.GRB6.Controls.Add(Me.BtnSUp)
        Me.GRB6.Controls.Add(Me.TxtSearch)
        Me.GRB6.Controls.Add(Me.CmbSrch01)
        Me.GRB6.Location = New System.Drawing.Point(0, 305)
        Me.GRB6.Name = "GRB6"
        Me.GRB6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB6.Size = New System.Drawing.Size(882, 34)
        Me.GRB6.TabIndex = 301
        Me.GRB6.TabStop = False
        '
        'BtnRefSearch
        '
        Me.BtnRefSearch.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BtnRefSearch.ImageKey = "Search03.ico"
        Me.BtnRefSearch.ImageList = Me.ImageList2
        Me.BtnRefSearch.Location = New System.Drawing.Point(475, 7)
        Me.BtnRefSearch.Margin = New System.Windows.Forms.Padding(0, 5, 0, 3)
        Me.BtnRefSearch.Name = "BtnRefSearch"
        Me.BtnRefSearch.Size = New System.Drawing.Size(28, 28)
        Me.BtnRefSearch.TabIndex = 243
        Me.BtnRefSearch.UseVisualStyleBackColor = True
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
        Me.ImageList2.Images.SetKeyName(13, "Zerode-Plump-Search.ico")
        Me.ImageList2.Images.SetKeyName(14, "Iconshock-Real-Vista-Text-Search-b.ico")
        Me.ImageList2.Images.SetKeyName(15, "Search03.ico")
        '
        'RdStart
        '
        Me.RdStart.BackColor = System.Drawing.SystemColors.Control
        Me.RdStart.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdStart.Location = New System.Drawing.Point(233, 11)
        Me.RdStart.Margin = New System.Windows.Forms.Padding(3, 15, 15, 3)
        Me.RdStart.Name = "RdStart"
        Me.RdStart.Size = New System.Drawing.Size(75, 22)
        Me.RdStart.TabIndex = 239
        Me.RdStart.TabStop = True
        Me.RdStart.Text = "من البدايه"
        Me.RdStart.UseVisualStyleBackColor = False
        '
        'RdInd
        '
        Me.RdInd.BackColor = System.Drawing.SystemColors.Control
        Me.RdInd.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RdInd.Location = New System.Drawing.Point(166, 11)
        Me.RdInd.Margin = New System.Windows.Forms.Padding(3, 15, 15, 3)
        Me.RdInd.Name = "RdInd"
        Me.RdInd.Size = New System.Drawing.Size(53, 22)
        Me.RdInd.TabIndex = 240
        Me.RdInd.TabStop = True
        Me.RdInd.Text = "جزئي"
        Me.RdInd.UseVisualStyleBackColor = False
        '
        'RdAll
        '
        Me.RdAll.BackColor = System.Drawing.SystemColors.Control
        Me.RdAll.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RdAll.Location = New System.Drawing.Point(93, 11)
        Me.RdAll.Margin = New System.Windows.Forms.Padding(3, 15, 15, 3)
        Me.RdAll.Name = "RdAll"
        Me.RdAll.Size = New System.Drawing.Size(57, 22)
        Me.RdAll.TabIndex = 241
        Me.RdAll.TabStop = True
        Me.RdAll.Text = "مطايق"
        Me.RdAll.UseVisualStyleBackColor = False
        '
        'RdEnd
        '
        Me.RdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.RdEnd.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.RdEnd.Location = New System.Drawing.Point(5, 11)
        Me.RdEnd.Margin = New System.Windows.Forms.Padding(3, 15, 15, 3)
        Me.RdEnd.Name = "RdEnd"
        Me.RdEnd.Size = New System.Drawing.Size(77, 22)
        Me.RdEnd.TabIndex = 242
        Me.RdEnd.TabStop = True
        Me.RdEnd.Text = "من النهاية"
        Me.RdEnd.UseVisualStyleBackColor = False
        '
        'BtnSDn
        '
        Me.BtnSDn.ImageKey = "Arrow01.ico"
        Me.BtnSDn.ImageList = Me.ImageList2
        Me.BtnSDn.Location = New System.Drawing.Point(421, 7)
        Me.BtnSDn.Name = "BtnSDn"
        Me.BtnSDn.Size = New System.Drawing.Size(28, 28)
        Me.BtnSDn.TabIndex = 111
        Me.BtnSDn.UseVisualStyleBackColor = True
        '
        'BtnSUp
        '
        Me.BtnSUp.ImageKey = "Arrow02.ico"
        Me.BtnSUp.ImageList = Me.ImageList2
        Me.BtnSUp.Location = New System.Drawing.Point(448, 7)
        Me.BtnSUp.Name = "BtnSUp"
        Me.BtnSUp.Size = New System.Drawing.Size(28, 28)
        Me.BtnSUp.TabIndex = 110
        Me.BtnSUp.UseVisualStyleBackColor = True
        '
        'TxtSearch
        '
        Me.TxtSearch.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtSearch.Location = New System.Drawing.Point(504, 10)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(230, 22)
        Me.TxtSearch.TabIndex = 109
        '
        'CmbSrch01
        '
        Me.CmbSrch01.BackColor = System.Drawing.Color.PaleTurquoise
        Me.CmbSrch01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSrch01.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmbSrch01.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbSrch01.FormattingEnabled = True
        Me.CmbSrch01.Location = New System.Drawing.Point(735, 10)
        Me.CmbSrch01.Name = "CmbSrch01"
        Me.CmbSrch01.Size = New System.Drawing.Size(142, 22)
        Me.CmbSrch01.TabIndex = 108
        '
        'CmbSelectCase
        '
        Me.CmbSelectCase.BackColor = System.Drawing.Color.PaleTurquoise
        Me.CmbSelectCase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSelectCase.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmbSelectCase.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbSelectCase.FormattingEnabled = True
        Me.CmbSelectCase.Location = New System.Drawing.Point(735, 10)
        Me.CmbSelectCase.Name = "CmbSelectCase"
        Me.CmbSelectCase.Size = New System.Drawing.Size(142, 22)
        Me.CmbSelectCase.TabIndex = 108
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReDesWindow11TSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PopUpMenu.Size = New System.Drawing.Size(172, 26)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'ReDesWindow11TSM
        '
        Me.ReDesWindow11TSM.Checked = True
        Me.ReDesWindow11TSM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ReDesWindow11TSM.Name = "ReDesWindow11TSM"
        Me.ReDesWindow11TSM.Size = New System.Drawing.Size(171, 22)
        Me.ReDesWindow11TSM.Text = "اعادة تصميم النافذة"
        '
        'Form11
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(882, 643)
        Me.Controls.Add(Me.GRB6)
        Me.Controls.Add(Me.GRB5)
        Me.Controls.Add(Me.GRB4)
        Me.Controls.Add(Me.GBR3)
        Me.Controls.Add(Me.GBR2)
        Me.Controls.Add(Me.TPrg11)
        Me.Controls.Add(Me.GBR1)
        Me.Controls.Add(Me.FLP1)
        Me.Name = "Form11"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form11"
        Me.FLP1.ResumeLayout(False)
        Me.GBR1.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBR2.ResumeLayout(False)
        Me.GBR2.PerformLayout()
        Me.GBR3.ResumeLayout(False)
        Me.GBR3.PerformLayout()
        Me.GRB4.ResumeLayout(False)
        Me.GRB4.PerformLayout()
        Me.GRB5.ResumeLayout(False)
        Me.GRB5.PerformLayout()
        Me.GRB6.ResumeLayout(False)
        Me.GRB6.PerformLayout()
        Me.PopUpMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
