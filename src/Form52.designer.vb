Partial Class Form52
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form52))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LblLwhaNo = New System.Windows.Forms.Label()
        Me.LblShasiNo = New System.Windows.Forms.Label()
        Me.CombNo = New System.Windows.Forms.ComboBox()
        Me.TXTNO = New System.Windows.Forms.TextBox()
        Me.LblDocNo = New System.Windows.Forms.Label()
        Me.TxtCarNotes = New System.Windows.Forms.TextBox()
        Me.LblNotes = New System.Windows.Forms.Label()
        Me.DTPFTime = New System.Windows.Forms.DateTimePicker()
        Me.LblDocDate = New System.Windows.Forms.Label()
        Me.CombNoCopy01 = New System.Windows.Forms.ComboBox()
        Me.LblDocTime = New System.Windows.Forms.Label()
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GRB9 = New System.Windows.Forms.GroupBox()
        Me.MskUDateA = New System.Windows.Forms.MaskedTextBox()
        Me.TxtEstUserNo = New System.Windows.Forms.TextBox()
        Me.TxtEstUserName = New System.Windows.Forms.TextBox()
        Me.MskUTimeA = New System.Windows.Forms.MaskedTextBox()
        Me.TxtItmPrice = New System.Windows.Forms.TextBox()
        Me.LblCustNotes = New System.Windows.Forms.Label()
        Me.GRB5 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.BtnAddPhoto = New System.Windows.Forms.Button()
        Me.TxtCarProblem = New System.Windows.Forms.TextBox()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnReview = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.Btnprint = New System.Windows.Forms.RadioButton()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.TxtCustNotes = New System.Windows.Forms.TextBox()
        Me.TxtCustAccName = New System.Windows.Forms.TextBox()
        Me.LblCustMObile = New System.Windows.Forms.Label()
        Me.LblCustInfo = New System.Windows.Forms.Label()
        Me.TxtCustAccNo = New System.Windows.Forms.TextBox()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.TxtCustMobile = New System.Windows.Forms.TextBox()
        Me.BtnItmSearch = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.BtnImpData = New System.Windows.Forms.Button()
        Me.BDN = New System.Windows.Forms.Button()
        Me.BUP = New System.Windows.Forms.Button()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.TxtLwhaNo = New System.Windows.Forms.TextBox()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.ReDesWindow52TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.TxtShasiNo = New System.Windows.Forms.TextBox()
        Me.CmbOwnerType = New System.Windows.Forms.ComboBox()
        Me.LblOwnerType = New System.Windows.Forms.Label()
        Me.LblserNo = New System.Windows.Forms.Label()
        Me.TxtserNo = New System.Windows.Forms.TextBox()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.BtnCarSearch = New System.Windows.Forms.Button()
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GRB4 = New System.Windows.Forms.GroupBox()
        Me.CmbFuelType = New System.Windows.Forms.ComboBox()
        Me.CmbMaintKind = New System.Windows.Forms.ComboBox()
        Me.LblMaintKind = New System.Windows.Forms.Label()
        Me.LblFuelType = New System.Windows.Forms.Label()
        Me.ChkCarOkRec = New System.Windows.Forms.CheckBox()
        Me.LblEmpRecName = New System.Windows.Forms.Label()
        Me.TxtEmpRecName = New System.Windows.Forms.TextBox()
        Me.LblEmpRecDate = New System.Windows.Forms.Label()
        Me.MskEmpRecDate = New System.Windows.Forms.MaskedTextBox()
        Me.LblEmpRecTime = New System.Windows.Forms.Label()
        Me.DTPEmpRecTime = New System.Windows.Forms.DateTimePicker()
        Me.GRB6 = New System.Windows.Forms.GroupBox()
        Me.OpenD1 = New System.Windows.Forms.OpenFileDialog()
        Me.GRB9.SuspendLayout()
        Me.GRB5.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FLP1.SuspendLayout()
        Me.GRB3.SuspendLayout()
        Me.GRB1.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.PopUpMenu.SuspendLayout()
        Me.GRB4.SuspendLayout()
        Me.GRB6.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblLwhaNo
        '
        Me.LblLwhaNo.BackColor = System.Drawing.Color.Snow
        Me.LblLwhaNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblLwhaNo.ForeColor = System.Drawing.Color.Black
        Me.LblLwhaNo.Location = New System.Drawing.Point(489, 48)
        Me.LblLwhaNo.Name = "LblLwhaNo"
        Me.LblLwhaNo.Size = New System.Drawing.Size(95, 20)
        Me.LblLwhaNo.TabIndex = 130
        Me.LblLwhaNo.Text = "رقم اللوحة  *"
        '
        'LblShasiNo
        '
        Me.LblShasiNo.BackColor = System.Drawing.Color.Snow
        Me.LblShasiNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblShasiNo.ForeColor = System.Drawing.Color.Black
        Me.LblShasiNo.Location = New System.Drawing.Point(262, 48)
        Me.LblShasiNo.Name = "LblShasiNo"
        Me.LblShasiNo.Size = New System.Drawing.Size(95, 20)
        Me.LblShasiNo.TabIndex = 129
        Me.LblShasiNo.Text = "رقم الهيكل *"
        '
        'CombNo
        '
        Me.CombNo.FormattingEnabled = True
        Me.CombNo.Location = New System.Drawing.Point(382, 18)
        Me.CombNo.Name = "CombNo"
        Me.CombNo.Size = New System.Drawing.Size(85, 21)
        Me.CombNo.TabIndex = 14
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
        'TxtCarNotes
        '
        Me.TxtCarNotes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCarNotes.Location = New System.Drawing.Point(10, 76)
        Me.TxtCarNotes.Name = "TxtCarNotes"
        Me.TxtCarNotes.Size = New System.Drawing.Size(474, 24)
        Me.TxtCarNotes.TabIndex = 25
        '
        'LblNotes
        '
        Me.LblNotes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblNotes.Location = New System.Drawing.Point(493, 76)
        Me.LblNotes.Name = "LblNotes"
        Me.LblNotes.Size = New System.Drawing.Size(95, 20)
        Me.LblNotes.TabIndex = 123
        Me.LblNotes.Text = "ملاحظات/عداد كم"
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
        'LblDocDate
        '
        Me.LblDocDate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblDocDate.Location = New System.Drawing.Point(202, 11)
        Me.LblDocDate.Name = "LblDocDate"
        Me.LblDocDate.Size = New System.Drawing.Size(64, 24)
        Me.LblDocDate.TabIndex = 105
        Me.LblDocDate.Text = "تاريخ السند"
        '
        'CombNoCopy01
        '
        Me.CombNoCopy01.FormattingEnabled = True
        Me.CombNoCopy01.Location = New System.Drawing.Point(104, 11)
        Me.CombNoCopy01.Name = "CombNoCopy01"
        Me.CombNoCopy01.Size = New System.Drawing.Size(54, 21)
        Me.CombNoCopy01.TabIndex = 106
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
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Kyo-Tux-Phuzion-Sign-Select.ico")
        Me.ImageList1.Images.SetKeyName(1, "ico_compstui0004.ico")
        Me.ImageList1.Images.SetKeyName(2, "Down01.bmp")
        Me.ImageList1.Images.SetKeyName(3, "ErrorPic01.jpg")
        '
        'GRB9
        '
        Me.GRB9.Controls.Add(Me.MskUDateA)
        Me.GRB9.Controls.Add(Me.TxtEstUserNo)
        Me.GRB9.Controls.Add(Me.TxtEstUserName)
        Me.GRB9.Controls.Add(Me.MskUTimeA)
        Me.GRB9.Location = New System.Drawing.Point(335, 555)
        Me.GRB9.Name = "GRB9"
        Me.GRB9.Size = New System.Drawing.Size(282, 23)
        Me.GRB9.TabIndex = 250
        Me.GRB9.TabStop = False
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
        'TxtEstUserName
        '
        Me.TxtEstUserName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserName.Location = New System.Drawing.Point(75, 9)
        Me.TxtEstUserName.Name = "TxtEstUserName"
        Me.TxtEstUserName.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserName.TabIndex = 241
        Me.TxtEstUserName.Visible = False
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
        'TxtItmPrice
        '
        Me.TxtItmPrice.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtItmPrice.Location = New System.Drawing.Point(59, 21)
        Me.TxtItmPrice.Name = "TxtItmPrice"
        Me.TxtItmPrice.Size = New System.Drawing.Size(64, 24)
        Me.TxtItmPrice.TabIndex = 135
        '
        'LblCustNotes
        '
        Me.LblCustNotes.BackColor = System.Drawing.Color.Snow
        Me.LblCustNotes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblCustNotes.ForeColor = System.Drawing.Color.Black
        Me.LblCustNotes.Location = New System.Drawing.Point(274, 50)
        Me.LblCustNotes.Name = "LblCustNotes"
        Me.LblCustNotes.Size = New System.Drawing.Size(95, 20)
        Me.LblCustNotes.TabIndex = 134
        Me.LblCustNotes.Text = "ملاحظات "
        '
        'GRB5
        '
        Me.GRB5.Controls.Add(Me.DGV1)
        Me.GRB5.Controls.Add(Me.BtnAddPhoto)
        Me.GRB5.Controls.Add(Me.TxtCarProblem)
        Me.GRB5.Location = New System.Drawing.Point(3, 338)
        Me.GRB5.Name = "GRB5"
        Me.GRB5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB5.Size = New System.Drawing.Size(590, 151)
        Me.GRB5.TabIndex = 247
        Me.GRB5.TabStop = False
        Me.GRB5.Text = " شكاوي عن حالة السيارة "
        '
        'DGV1
        '
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.ColumnHeadersHeight = 25
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV1.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(6, 45)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.RowHeadersWidth = 25
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(180, 99)
        Me.DGV1.TabIndex = 415
        '
        'BtnAddPhoto
        '
        Me.BtnAddPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnAddPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAddPhoto.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.BtnAddPhoto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddPhoto.ImageKey = "Down01.bmp"
        Me.BtnAddPhoto.ImageList = Me.ImageList1
        Me.BtnAddPhoto.Location = New System.Drawing.Point(6, 11)
        Me.BtnAddPhoto.Name = "BtnAddPhoto"
        Me.BtnAddPhoto.Size = New System.Drawing.Size(180, 32)
        Me.BtnAddPhoto.TabIndex = 414
        Me.BtnAddPhoto.Text = "اضافة صورة"
        Me.BtnAddPhoto.UseVisualStyleBackColor = False
        '
        'TxtCarProblem
        '
        Me.TxtCarProblem.AcceptsTab = True
        Me.TxtCarProblem.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCarProblem.Location = New System.Drawing.Point(190, 18)
        Me.TxtCarProblem.MaxLength = 1850
        Me.TxtCarProblem.Multiline = True
        Me.TxtCarProblem.Name = "TxtCarProblem"
        Me.TxtCarProblem.Size = New System.Drawing.Size(396, 126)
        Me.TxtCarProblem.TabIndex = 124
        Me.TxtCarProblem.TabStop = False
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
        Me.FLP1.Size = New System.Drawing.Size(594, 49)
        Me.FLP1.TabIndex = 249
        '
        'BtnNew
        '
        Me.BtnNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnNew.BackColor = System.Drawing.Color.LightBlue
        Me.BtnNew.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNew.Location = New System.Drawing.Point(511, 3)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(80, 40)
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
        Me.BtnEdit.Location = New System.Drawing.Point(431, 3)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(80, 40)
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
        Me.BtnDelete.Location = New System.Drawing.Point(351, 3)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(80, 40)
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
        Me.BtnReview.Location = New System.Drawing.Point(271, 3)
        Me.BtnReview.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnReview.Name = "BtnReview"
        Me.BtnReview.Size = New System.Drawing.Size(80, 40)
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
        Me.BtnSave.Location = New System.Drawing.Point(191, 3)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(80, 40)
        Me.BtnSave.TabIndex = 87
        Me.BtnSave.TabStop = True
        Me.BtnSave.Text = "حفظ"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'Btnprint
        '
        Me.Btnprint.Appearance = System.Windows.Forms.Appearance.Button
        Me.Btnprint.BackColor = System.Drawing.Color.LightBlue
        Me.Btnprint.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Btnprint.Image = CType(resources.GetObject("Btnprint.Image"), System.Drawing.Image)
        Me.Btnprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnprint.Location = New System.Drawing.Point(111, 3)
        Me.Btnprint.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Btnprint.Name = "Btnprint"
        Me.Btnprint.Size = New System.Drawing.Size(80, 40)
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
        Me.BtnExit.BackColor = System.Drawing.Color.LightBlue
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(7, 3)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(104, 40)
        Me.BtnExit.TabIndex = 89
        Me.BtnExit.TabStop = True
        Me.BtnExit.Text = "خــروج"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'TxtCustNotes
        '
        Me.TxtCustNotes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustNotes.Location = New System.Drawing.Point(9, 48)
        Me.TxtCustNotes.Name = "TxtCustNotes"
        Me.TxtCustNotes.Size = New System.Drawing.Size(263, 24)
        Me.TxtCustNotes.TabIndex = 133
        '
        'TxtCustAccName
        '
        Me.TxtCustAccName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustAccName.Location = New System.Drawing.Point(124, 21)
        Me.TxtCustAccName.Name = "TxtCustAccName"
        Me.TxtCustAccName.Size = New System.Drawing.Size(246, 24)
        Me.TxtCustAccName.TabIndex = 132
        '
        'LblCustMObile
        '
        Me.LblCustMObile.BackColor = System.Drawing.Color.Snow
        Me.LblCustMObile.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblCustMObile.ForeColor = System.Drawing.Color.Black
        Me.LblCustMObile.Location = New System.Drawing.Point(489, 50)
        Me.LblCustMObile.Name = "LblCustMObile"
        Me.LblCustMObile.Size = New System.Drawing.Size(95, 20)
        Me.LblCustMObile.TabIndex = 130
        Me.LblCustMObile.Text = "جوال"
        '
        'LblCustInfo
        '
        Me.LblCustInfo.BackColor = System.Drawing.Color.Snow
        Me.LblCustInfo.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LblCustInfo.ForeColor = System.Drawing.Color.Black
        Me.LblCustInfo.Location = New System.Drawing.Point(489, 23)
        Me.LblCustInfo.Name = "LblCustInfo"
        Me.LblCustInfo.Size = New System.Drawing.Size(95, 20)
        Me.LblCustInfo.TabIndex = 124
        Me.LblCustInfo.Text = "رقم/اسم العميل"
        '
        'TxtCustAccNo
        '
        Me.TxtCustAccNo.AcceptsTab = True
        Me.TxtCustAccNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustAccNo.Location = New System.Drawing.Point(371, 21)
        Me.TxtCustAccNo.Name = "TxtCustAccNo"
        Me.TxtCustAccNo.Size = New System.Drawing.Size(115, 24)
        Me.TxtCustAccNo.TabIndex = 123
        '
        'GRB3
        '
        Me.GRB3.Controls.Add(Me.TxtCustMobile)
        Me.GRB3.Controls.Add(Me.TxtItmPrice)
        Me.GRB3.Controls.Add(Me.LblCustNotes)
        Me.GRB3.Controls.Add(Me.TxtCustNotes)
        Me.GRB3.Controls.Add(Me.TxtCustAccName)
        Me.GRB3.Controls.Add(Me.LblCustMObile)
        Me.GRB3.Controls.Add(Me.LblCustInfo)
        Me.GRB3.Controls.Add(Me.TxtCustAccNo)
        Me.GRB3.Controls.Add(Me.BtnItmSearch)
        Me.GRB3.Location = New System.Drawing.Point(3, 209)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB3.Size = New System.Drawing.Size(590, 80)
        Me.GRB3.TabIndex = 251
        Me.GRB3.TabStop = False
        Me.GRB3.Text = "اختر العميل "
        '
        'TxtCustMobile
        '
        Me.TxtCustMobile.AcceptsTab = True
        Me.TxtCustMobile.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustMobile.Location = New System.Drawing.Point(371, 48)
        Me.TxtCustMobile.Name = "TxtCustMobile"
        Me.TxtCustMobile.Size = New System.Drawing.Size(115, 24)
        Me.TxtCustMobile.TabIndex = 136
        '
        'BtnItmSearch
        '
        Me.BtnItmSearch.ImageIndex = 5
        Me.BtnItmSearch.ImageList = Me.ImageList2
        Me.BtnItmSearch.Location = New System.Drawing.Point(9, 9)
        Me.BtnItmSearch.Name = "BtnItmSearch"
        Me.BtnItmSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnItmSearch.TabIndex = 121
        Me.BtnItmSearch.TabStop = False
        Me.BtnItmSearch.UseVisualStyleBackColor = True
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
        Me.GRB1.Location = New System.Drawing.Point(3, 57)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(590, 40)
        Me.GRB1.TabIndex = 245
        Me.GRB1.TabStop = False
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
        'TxtLwhaNo
        '
        Me.TxtLwhaNo.AcceptsTab = True
        Me.TxtLwhaNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtLwhaNo.Location = New System.Drawing.Point(368, 48)
        Me.TxtLwhaNo.Name = "TxtLwhaNo"
        Me.TxtLwhaNo.Size = New System.Drawing.Size(115, 24)
        Me.TxtLwhaNo.TabIndex = 127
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
        'ReDesWindow52TSM
        '
        Me.ReDesWindow52TSM.Name = "ReDesWindow52TSM"
        Me.ReDesWindow52TSM.Size = New System.Drawing.Size(171, 22)
        Me.ReDesWindow52TSM.Text = "اعادة تصميم النافذة"
        '
        'TxtShasiNo
        '
        Me.TxtShasiNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtShasiNo.Location = New System.Drawing.Point(10, 48)
        Me.TxtShasiNo.Name = "TxtShasiNo"
        Me.TxtShasiNo.Size = New System.Drawing.Size(246, 24)
        Me.TxtShasiNo.TabIndex = 126
        '
        'CmbOwnerType
        '
        Me.CmbOwnerType.FormattingEnabled = True
        Me.CmbOwnerType.Location = New System.Drawing.Point(124, 23)
        Me.CmbOwnerType.Name = "CmbOwnerType"
        Me.CmbOwnerType.Size = New System.Drawing.Size(132, 21)
        Me.CmbOwnerType.TabIndex = 132
        '
        'LblOwnerType
        '
        Me.LblOwnerType.BackColor = System.Drawing.Color.Snow
        Me.LblOwnerType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblOwnerType.ForeColor = System.Drawing.Color.Black
        Me.LblOwnerType.Location = New System.Drawing.Point(261, 23)
        Me.LblOwnerType.Name = "LblOwnerType"
        Me.LblOwnerType.Size = New System.Drawing.Size(92, 20)
        Me.LblOwnerType.TabIndex = 125
        Me.LblOwnerType.Text = "نوع الملكية *"
        '
        'LblserNo
        '
        Me.LblserNo.BackColor = System.Drawing.Color.Snow
        Me.LblserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblserNo.ForeColor = System.Drawing.Color.Black
        Me.LblserNo.Location = New System.Drawing.Point(489, 23)
        Me.LblserNo.Name = "LblserNo"
        Me.LblserNo.Size = New System.Drawing.Size(95, 20)
        Me.LblserNo.TabIndex = 124
        Me.LblserNo.Text = "تسلسل"
        '
        'TxtserNo
        '
        Me.TxtserNo.AcceptsTab = True
        Me.TxtserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtserNo.Location = New System.Drawing.Point(368, 23)
        Me.TxtserNo.Name = "TxtserNo"
        Me.TxtserNo.Size = New System.Drawing.Size(115, 24)
        Me.TxtserNo.TabIndex = 123
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.LblLwhaNo)
        Me.GRB2.Controls.Add(Me.TxtCarNotes)
        Me.GRB2.Controls.Add(Me.LblShasiNo)
        Me.GRB2.Controls.Add(Me.LblNotes)
        Me.GRB2.Controls.Add(Me.TxtLwhaNo)
        Me.GRB2.Controls.Add(Me.TxtShasiNo)
        Me.GRB2.Controls.Add(Me.CmbOwnerType)
        Me.GRB2.Controls.Add(Me.LblOwnerType)
        Me.GRB2.Controls.Add(Me.LblserNo)
        Me.GRB2.Controls.Add(Me.TxtserNo)
        Me.GRB2.Controls.Add(Me.BtnCarSearch)
        Me.GRB2.Location = New System.Drawing.Point(3, 103)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB2.Size = New System.Drawing.Size(590, 104)
        Me.GRB2.TabIndex = 246
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "اختر السيارة"
        '
        'BtnCarSearch
        '
        Me.BtnCarSearch.ImageIndex = 5
        Me.BtnCarSearch.ImageList = Me.ImageList2
        Me.BtnCarSearch.Location = New System.Drawing.Point(9, 9)
        Me.BtnCarSearch.Name = "BtnCarSearch"
        Me.BtnCarSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnCarSearch.TabIndex = 121
        Me.BtnCarSearch.TabStop = False
        Me.BtnCarSearch.UseVisualStyleBackColor = True
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReDesWindow52TSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.Size = New System.Drawing.Size(172, 26)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'GRB4
        '
        Me.GRB4.Controls.Add(Me.CmbFuelType)
        Me.GRB4.Controls.Add(Me.CmbMaintKind)
        Me.GRB4.Controls.Add(Me.LblMaintKind)
        Me.GRB4.Controls.Add(Me.LblFuelType)
        Me.GRB4.Location = New System.Drawing.Point(3, 290)
        Me.GRB4.Name = "GRB4"
        Me.GRB4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB4.Size = New System.Drawing.Size(590, 46)
        Me.GRB4.TabIndex = 252
        Me.GRB4.TabStop = False
        Me.GRB4.Text = "بيانات اضافية "
        '
        'CmbFuelType
        '
        Me.CmbFuelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFuelType.FormattingEnabled = True
        Me.CmbFuelType.Location = New System.Drawing.Point(288, 17)
        Me.CmbFuelType.Name = "CmbFuelType"
        Me.CmbFuelType.Size = New System.Drawing.Size(132, 21)
        Me.CmbFuelType.TabIndex = 133
        '
        'CmbMaintKind
        '
        Me.CmbMaintKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMaintKind.FormattingEnabled = True
        Me.CmbMaintKind.Location = New System.Drawing.Point(53, 17)
        Me.CmbMaintKind.Name = "CmbMaintKind"
        Me.CmbMaintKind.Size = New System.Drawing.Size(132, 21)
        Me.CmbMaintKind.TabIndex = 132
        '
        'LblMaintKind
        '
        Me.LblMaintKind.BackColor = System.Drawing.Color.Snow
        Me.LblMaintKind.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblMaintKind.ForeColor = System.Drawing.Color.Black
        Me.LblMaintKind.Location = New System.Drawing.Point(190, 17)
        Me.LblMaintKind.Name = "LblMaintKind"
        Me.LblMaintKind.Size = New System.Drawing.Size(92, 20)
        Me.LblMaintKind.TabIndex = 125
        Me.LblMaintKind.Text = "نوع الصيانة "
        '
        'LblFuelType
        '
        Me.LblFuelType.BackColor = System.Drawing.Color.Snow
        Me.LblFuelType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblFuelType.ForeColor = System.Drawing.Color.Black
        Me.LblFuelType.Location = New System.Drawing.Point(423, 17)
        Me.LblFuelType.Name = "LblFuelType"
        Me.LblFuelType.Size = New System.Drawing.Size(95, 20)
        Me.LblFuelType.TabIndex = 124
        Me.LblFuelType.Text = "نوع المحروقات "
        '
        'ChkCarOkRec
        '
        Me.ChkCarOkRec.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ChkCarOkRec.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.ChkCarOkRec.Location = New System.Drawing.Point(7, 19)
        Me.ChkCarOkRec.Name = "ChkCarOkRec"
        Me.ChkCarOkRec.Size = New System.Drawing.Size(503, 20)
        Me.ChkCarOkRec.TabIndex = 397
        Me.ChkCarOkRec.Text = "تم استلام السيارة فعليا"
        Me.ChkCarOkRec.UseVisualStyleBackColor = False
        '
        'LblEmpRecName
        '
        Me.LblEmpRecName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblEmpRecName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEmpRecName.Location = New System.Drawing.Point(489, 44)
        Me.LblEmpRecName.Name = "LblEmpRecName"
        Me.LblEmpRecName.Size = New System.Drawing.Size(90, 24)
        Me.LblEmpRecName.TabIndex = 400
        Me.LblEmpRecName.Text = "المستلم"
        '
        'TxtEmpRecName
        '
        Me.TxtEmpRecName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEmpRecName.Location = New System.Drawing.Point(275, 44)
        Me.TxtEmpRecName.Name = "TxtEmpRecName"
        Me.TxtEmpRecName.Size = New System.Drawing.Size(211, 24)
        Me.TxtEmpRecName.TabIndex = 398
        '
        'LblEmpRecDate
        '
        Me.LblEmpRecDate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblEmpRecDate.Location = New System.Drawing.Point(205, 44)
        Me.LblEmpRecDate.Name = "LblEmpRecDate"
        Me.LblEmpRecDate.Size = New System.Drawing.Size(64, 24)
        Me.LblEmpRecDate.TabIndex = 401
        Me.LblEmpRecDate.Text = "تاريخ استلام"
        '
        'MskEmpRecDate
        '
        Me.MskEmpRecDate.AllowDrop = True
        Me.MskEmpRecDate.Location = New System.Drawing.Point(133, 44)
        Me.MskEmpRecDate.Mask = "00 /00 /0000"
        Me.MskEmpRecDate.Name = "MskEmpRecDate"
        Me.MskEmpRecDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskEmpRecDate.Size = New System.Drawing.Size(67, 20)
        Me.MskEmpRecDate.TabIndex = 399
        Me.MskEmpRecDate.ValidatingType = GetType(Date)
        '
        'LblEmpRecTime
        '
        Me.LblEmpRecTime.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblEmpRecTime.Location = New System.Drawing.Point(81, 44)
        Me.LblEmpRecTime.Name = "LblEmpRecTime"
        Me.LblEmpRecTime.Size = New System.Drawing.Size(40, 24)
        Me.LblEmpRecTime.TabIndex = 402
        Me.LblEmpRecTime.Text = "الوقت"
        '
        'DTPEmpRecTime
        '
        Me.DTPEmpRecTime.CalendarFont = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPEmpRecTime.CustomFormat = "HH:mm"
        Me.DTPEmpRecTime.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.DTPEmpRecTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPEmpRecTime.Location = New System.Drawing.Point(10, 42)
        Me.DTPEmpRecTime.Name = "DTPEmpRecTime"
        Me.DTPEmpRecTime.ShowUpDown = True
        Me.DTPEmpRecTime.Size = New System.Drawing.Size(65, 24)
        Me.DTPEmpRecTime.TabIndex = 403
        '
        'GRB6
        '
        Me.GRB6.Controls.Add(Me.DTPEmpRecTime)
        Me.GRB6.Controls.Add(Me.LblEmpRecTime)
        Me.GRB6.Controls.Add(Me.MskEmpRecDate)
        Me.GRB6.Controls.Add(Me.LblEmpRecDate)
        Me.GRB6.Controls.Add(Me.TxtEmpRecName)
        Me.GRB6.Controls.Add(Me.LblEmpRecName)
        Me.GRB6.Controls.Add(Me.ChkCarOkRec)
        Me.GRB6.Location = New System.Drawing.Point(3, 490)
        Me.GRB6.Name = "GRB6"
        Me.GRB6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB6.Size = New System.Drawing.Size(590, 75)
        Me.GRB6.TabIndex = 254
        Me.GRB6.TabStop = False
        Me.GRB6.Text = "استلام السيارة "
        '
        'OpenD1
        '
        Me.OpenD1.FileName = "OpenFileDialog1"
        '
        'Form52
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(597, 568)
        Me.Controls.Add(Me.GRB6)
        Me.Controls.Add(Me.GRB4)
        Me.Controls.Add(Me.GRB5)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GRB9)
        Me.Name = "Form52"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form52"
        Me.GRB9.ResumeLayout(False)
        Me.GRB9.PerformLayout()
        Me.GRB5.ResumeLayout(False)
        Me.GRB5.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FLP1.ResumeLayout(False)
        Me.GRB3.ResumeLayout(False)
        Me.GRB3.PerformLayout()
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.PopUpMenu.ResumeLayout(False)
        Me.GRB4.ResumeLayout(False)
        Me.GRB6.ResumeLayout(False)
        Me.GRB6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
