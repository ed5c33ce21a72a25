Partial Class Form20
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form20))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Lbl52 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.CombNoCopy01 = New System.Windows.Forms.ComboBox()
        Me.GRB5 = New System.Windows.Forms.GroupBox()
        Me.MskAuthDate = New System.Windows.Forms.MaskedTextBox()
        Me.TxtAuthRef = New System.Windows.Forms.TextBox()
        Me.TxtAuthAmount = New System.Windows.Forms.TextBox()
        Me.LblLand = New System.Windows.Forms.Label()
        Me.Lbl53 = New System.Windows.Forms.Label()
        Me.CmbAuthCity = New System.Windows.Forms.ComboBox()
        Me.Lbl51 = New System.Windows.Forms.Label()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.TxtCustNo = New System.Windows.Forms.TextBox()
        Me.Btnprint = New System.Windows.Forms.RadioButton()
        Me.TxtGregNo = New System.Windows.Forms.TextBox()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnReview = New System.Windows.Forms.RadioButton()
        Me.MskUDateA = New System.Windows.Forms.MaskedTextBox()
        Me.TxtOwnerName = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BtnCarSearch = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.MskDelegTo = New System.Windows.Forms.MaskedTextBox()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.CmbLicenseCity = New System.Windows.Forms.ComboBox()
        Me.MskDelegFrom = New System.Windows.Forms.MaskedTextBox()
        Me.TxtAuthDayes = New System.Windows.Forms.TextBox()
        Me.Lbl41 = New System.Windows.Forms.Label()
        Me.CmbInsufactory = New System.Windows.Forms.ComboBox()
        Me.TxtOwnerNo = New System.Windows.Forms.TextBox()
        Me.Lbl42 = New System.Windows.Forms.Label()
        Me.Lbldb3 = New System.Windows.Forms.Label()
        Me.TxtAuthNotes = New System.Windows.Forms.TextBox()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Lbl43 = New System.Windows.Forms.Label()
        Me.GRB4 = New System.Windows.Forms.GroupBox()
        Me.CmbEmp = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtEstUserName = New System.Windows.Forms.TextBox()
        Me.BUP = New System.Windows.Forms.Button()
        Me.CmbDocNo = New System.Windows.Forms.ComboBox()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.BtnImpData = New System.Windows.Forms.Button()
        Me.BDN = New System.Windows.Forms.Button()
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TxtDocNo = New System.Windows.Forms.TextBox()
        Me.L1 = New System.Windows.Forms.Label()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.TxtCustName = New System.Windows.Forms.ComboBox()
        Me.Lblcr1 = New System.Windows.Forms.Label()
        Me.Lbldb1 = New System.Windows.Forms.Label()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtVou = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtNxtFinMat = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtComPrd = New System.Windows.Forms.TextBox()
        Me.TxtComAmnt = New System.Windows.Forms.TextBox()
        Me.BtnOwnerSearch = New System.Windows.Forms.Button()
        Me.TxtLwhano = New System.Windows.Forms.TextBox()
        Me.TxtEstUserNo = New System.Windows.Forms.TextBox()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.ChkCancelDocEnd = New System.Windows.Forms.CheckBox()
        Me.MskUTimeA = New System.Windows.Forms.MaskedTextBox()
        Me.GRB6 = New System.Windows.Forms.GroupBox()
        Me.BtnDocEnd = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblDelegInfo = New System.Windows.Forms.Label()
        Me.BtnCnclExt = New System.Windows.Forms.Button()
        Me.MskLastDelegExt = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnDelExt = New System.Windows.Forms.Button()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnAddExt = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.MskDelegExt = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GRB5.SuspendLayout()
        Me.FLP1.SuspendLayout()
        Me.GRB4.SuspendLayout()
        Me.GRB1.SuspendLayout()
        Me.GRB3.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.GRB6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.Lbl52.Text = "مكتب التوثيق"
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
        'CombNoCopy01
        '
        Me.CombNoCopy01.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.CombNoCopy01.FormattingEnabled = True
        Me.CombNoCopy01.Location = New System.Drawing.Point(120, 65)
        Me.CombNoCopy01.Name = "CombNoCopy01"
        Me.CombNoCopy01.Size = New System.Drawing.Size(85, 21)
        Me.CombNoCopy01.TabIndex = 210
        '
        'GRB5
        '
        Me.GRB5.Controls.Add(Me.MskAuthDate)
        Me.GRB5.Controls.Add(Me.TxtAuthRef)
        Me.GRB5.Controls.Add(Me.TxtAuthAmount)
        Me.GRB5.Controls.Add(Me.LblLand)
        Me.GRB5.Controls.Add(Me.Lbl53)
        Me.GRB5.Controls.Add(Me.CmbAuthCity)
        Me.GRB5.Controls.Add(Me.Lbl52)
        Me.GRB5.Controls.Add(Me.Lbl51)
        Me.GRB5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GRB5.ForeColor = System.Drawing.Color.CadetBlue
        Me.GRB5.Location = New System.Drawing.Point(11, 226)
        Me.GRB5.Name = "GRB5"
        Me.GRB5.Size = New System.Drawing.Size(390, 128)
        Me.GRB5.TabIndex = 207
        Me.GRB5.TabStop = False
        Me.GRB5.Text = "معلومات التوثيق"
        '
        'MskAuthDate
        '
        Me.MskAuthDate.Location = New System.Drawing.Point(157, 74)
        Me.MskAuthDate.Mask = "00 /00 /0000"
        Me.MskAuthDate.Name = "MskAuthDate"
        Me.MskAuthDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskAuthDate.Size = New System.Drawing.Size(117, 22)
        Me.MskAuthDate.TabIndex = 82
        Me.MskAuthDate.ValidatingType = GetType(Date)
        '
        'TxtAuthRef
        '
        Me.TxtAuthRef.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtAuthRef.Location = New System.Drawing.Point(37, 22)
        Me.TxtAuthRef.Name = "TxtAuthRef"
        Me.TxtAuthRef.Size = New System.Drawing.Size(237, 24)
        Me.TxtAuthRef.TabIndex = 73
        '
        'TxtAuthAmount
        '
        Me.TxtAuthAmount.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtAuthAmount.Location = New System.Drawing.Point(157, 99)
        Me.TxtAuthAmount.Name = "TxtAuthAmount"
        Me.TxtAuthAmount.Size = New System.Drawing.Size(117, 24)
        Me.TxtAuthAmount.TabIndex = 80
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
        Me.LblLand.Text = "المبلغ / ريال"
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
        Me.Lbl53.Text = "تاريخ التوثيق"
        '
        'CmbAuthCity
        '
        Me.CmbAuthCity.FormattingEnabled = True
        Me.CmbAuthCity.Location = New System.Drawing.Point(37, 49)
        Me.CmbAuthCity.Name = "CmbAuthCity"
        Me.CmbAuthCity.Size = New System.Drawing.Size(237, 22)
        Me.CmbAuthCity.TabIndex = 76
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
        Me.Lbl51.Text = "مرجع التوثيق"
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
        'TxtCustNo
        '
        Me.TxtCustNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustNo.Location = New System.Drawing.Point(589, 23)
        Me.TxtCustNo.Name = "TxtCustNo"
        Me.TxtCustNo.Size = New System.Drawing.Size(78, 24)
        Me.TxtCustNo.TabIndex = 72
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
        'TxtGregNo
        '
        Me.TxtGregNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGregNo.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TxtGregNo.Location = New System.Drawing.Point(11, 62)
        Me.TxtGregNo.Name = "TxtGregNo"
        Me.TxtGregNo.ReadOnly = True
        Me.TxtGregNo.Size = New System.Drawing.Size(103, 27)
        Me.TxtGregNo.TabIndex = 209
        Me.TxtGregNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'MskUDateA
        '
        Me.MskUDateA.Location = New System.Drawing.Point(72, 12)
        Me.MskUDateA.Mask = "00 /00 /0000"
        Me.MskUDateA.Name = "MskUDateA"
        Me.MskUDateA.Size = New System.Drawing.Size(75, 20)
        Me.MskUDateA.TabIndex = 211
        Me.MskUDateA.Visible = False
        '
        'TxtOwnerName
        '
        Me.TxtOwnerName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtOwnerName.Location = New System.Drawing.Point(8, 18)
        Me.TxtOwnerName.Name = "TxtOwnerName"
        Me.TxtOwnerName.Size = New System.Drawing.Size(133, 24)
        Me.TxtOwnerName.TabIndex = 77
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Snow
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(152, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 20)
        Me.Label13.TabIndex = 76
        Me.Label13.Text = "المالك"
        '
        'BtnCarSearch
        '
        Me.BtnCarSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnCarSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCarSearch.ForeColor = System.Drawing.Color.DarkCyan
        Me.BtnCarSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCarSearch.ImageKey = "if_muscle_car_44797.ico"
        Me.BtnCarSearch.ImageList = Me.ImageList1
        Me.BtnCarSearch.Location = New System.Drawing.Point(476, 15)
        Me.BtnCarSearch.Name = "BtnCarSearch"
        Me.BtnCarSearch.Size = New System.Drawing.Size(200, 30)
        Me.BtnCarSearch.TabIndex = 75
        Me.BtnCarSearch.Text = "اضغط هنــا لاختيار السيارة"
        Me.BtnCarSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCarSearch.UseVisualStyleBackColor = False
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
        Me.ImageList1.Images.SetKeyName(6, "if_car_61829.ico")
        Me.ImageList1.Images.SetKeyName(7, "if_muscle_car_44797.ico")
        Me.ImageList1.Images.SetKeyName(8, "Icojam-Blue-Bits-User-search.ico")
        Me.ImageList1.Images.SetKeyName(9, "Double-J-Design-Origami-Colored-Pencil-Red-document-cross.ico")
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
        'MskDelegTo
        '
        Me.MskDelegTo.Location = New System.Drawing.Point(37, 44)
        Me.MskDelegTo.Mask = "00 /00 /0000"
        Me.MskDelegTo.Name = "MskDelegTo"
        Me.MskDelegTo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskDelegTo.Size = New System.Drawing.Size(117, 22)
        Me.MskDelegTo.TabIndex = 75
        Me.MskDelegTo.ValidatingType = GetType(Date)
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
        Me.FLP1.TabIndex = 208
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
        'CmbLicenseCity
        '
        Me.CmbLicenseCity.FormattingEnabled = True
        Me.CmbLicenseCity.Location = New System.Drawing.Point(12, 70)
        Me.CmbLicenseCity.Name = "CmbLicenseCity"
        Me.CmbLicenseCity.Size = New System.Drawing.Size(83, 21)
        Me.CmbLicenseCity.TabIndex = 201
        Me.CmbLicenseCity.Visible = False
        '
        'MskDelegFrom
        '
        Me.MskDelegFrom.Location = New System.Drawing.Point(157, 44)
        Me.MskDelegFrom.Mask = "00 /00 /0000"
        Me.MskDelegFrom.Name = "MskDelegFrom"
        Me.MskDelegFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskDelegFrom.Size = New System.Drawing.Size(117, 22)
        Me.MskDelegFrom.TabIndex = 74
        Me.MskDelegFrom.ValidatingType = GetType(Date)
        '
        'TxtAuthDayes
        '
        Me.TxtAuthDayes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtAuthDayes.Location = New System.Drawing.Point(157, 70)
        Me.TxtAuthDayes.Name = "TxtAuthDayes"
        Me.TxtAuthDayes.Size = New System.Drawing.Size(117, 24)
        Me.TxtAuthDayes.TabIndex = 70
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
        Me.Lbl41.Text = "الموظف"
        '
        'CmbInsufactory
        '
        Me.CmbInsufactory.FormattingEnabled = True
        Me.CmbInsufactory.Location = New System.Drawing.Point(37, 19)
        Me.CmbInsufactory.Name = "CmbInsufactory"
        Me.CmbInsufactory.Size = New System.Drawing.Size(237, 21)
        Me.CmbInsufactory.TabIndex = 198
        '
        'TxtOwnerNo
        '
        Me.TxtOwnerNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtOwnerNo.Location = New System.Drawing.Point(589, 23)
        Me.TxtOwnerNo.Name = "TxtOwnerNo"
        Me.TxtOwnerNo.Size = New System.Drawing.Size(78, 24)
        Me.TxtOwnerNo.TabIndex = 199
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
        Me.Lbl42.Text = "صلاحية التفويض"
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
        Me.Lbldb3.Text = "ملاحظات التفويض"
        '
        'TxtAuthNotes
        '
        Me.TxtAuthNotes.AcceptsTab = True
        Me.TxtAuthNotes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtAuthNotes.Location = New System.Drawing.Point(37, 96)
        Me.TxtAuthNotes.Name = "TxtAuthNotes"
        Me.TxtAuthNotes.Size = New System.Drawing.Size(237, 24)
        Me.TxtAuthNotes.TabIndex = 71
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "if_Magnifying-Glass_1120618.ico")
        Me.ImageList2.Images.SetKeyName(1, "sEARCH2.ico")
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
        Me.Lbl43.Text = "المدة / ايام"
        '
        'GRB4
        '
        Me.GRB4.Controls.Add(Me.MskDelegTo)
        Me.GRB4.Controls.Add(Me.MskDelegFrom)
        Me.GRB4.Controls.Add(Me.Lbldb3)
        Me.GRB4.Controls.Add(Me.TxtAuthNotes)
        Me.GRB4.Controls.Add(Me.Lbl43)
        Me.GRB4.Controls.Add(Me.CmbEmp)
        Me.GRB4.Controls.Add(Me.Lbl42)
        Me.GRB4.Controls.Add(Me.TxtAuthDayes)
        Me.GRB4.Controls.Add(Me.Lbl41)
        Me.GRB4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRB4.ForeColor = System.Drawing.Color.CadetBlue
        Me.GRB4.Location = New System.Drawing.Point(409, 225)
        Me.GRB4.Name = "GRB4"
        Me.GRB4.Size = New System.Drawing.Size(390, 128)
        Me.GRB4.TabIndex = 206
        Me.GRB4.TabStop = False
        Me.GRB4.Text = "بيانات التفويض"
        '
        'CmbEmp
        '
        Me.CmbEmp.FormattingEnabled = True
        Me.CmbEmp.Location = New System.Drawing.Point(37, 19)
        Me.CmbEmp.Name = "CmbEmp"
        Me.CmbEmp.Size = New System.Drawing.Size(237, 22)
        Me.CmbEmp.TabIndex = 72
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Snow
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(349, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "رقم اللوحة"
        '
        'TxtEstUserName
        '
        Me.TxtEstUserName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserName.Location = New System.Drawing.Point(13, 12)
        Me.TxtEstUserName.Name = "TxtEstUserName"
        Me.TxtEstUserName.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserName.TabIndex = 214
        Me.TxtEstUserName.Visible = False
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
        Me.CmbDocNo.Location = New System.Drawing.Point(358, 13)
        Me.CmbDocNo.Name = "CmbDocNo"
        Me.CmbDocNo.Size = New System.Drawing.Size(105, 21)
        Me.CmbDocNo.TabIndex = 58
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
        Me.GRB1.TabIndex = 203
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
        Me.L1.Text = "رقم التفويض"
        Me.L1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'TxtCustName
        '
        Me.TxtCustName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TxtCustName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.TxtCustName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustName.FormattingEnabled = True
        Me.TxtCustName.Location = New System.Drawing.Point(343, 23)
        Me.TxtCustName.Name = "TxtCustName"
        Me.TxtCustName.Size = New System.Drawing.Size(244, 24)
        Me.TxtCustName.TabIndex = 65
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
        Me.Lblcr1.Text = "اختر السيـارة"
        '
        'Lbldb1
        '
        Me.Lbldb1.BackColor = System.Drawing.Color.Snow
        Me.Lbldb1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Lbldb1.ForeColor = System.Drawing.Color.Black
        Me.Lbldb1.Location = New System.Drawing.Point(673, 24)
        Me.Lbldb1.Name = "Lbldb1"
        Me.Lbldb1.Size = New System.Drawing.Size(92, 20)
        Me.Lbldb1.TabIndex = 0
        Me.Lbldb1.Text = "رقم/اسم العميل"
        '
        'GRB3
        '
        Me.GRB3.Controls.Add(Me.Label9)
        Me.GRB3.Controls.Add(Me.TxtVou)
        Me.GRB3.Controls.Add(Me.Label8)
        Me.GRB3.Controls.Add(Me.TxtNxtFinMat)
        Me.GRB3.Controls.Add(Me.Label7)
        Me.GRB3.Controls.Add(Me.Label6)
        Me.GRB3.Controls.Add(Me.TxtComPrd)
        Me.GRB3.Controls.Add(Me.TxtComAmnt)
        Me.GRB3.Controls.Add(Me.BtnOwnerSearch)
        Me.GRB3.Controls.Add(Me.TxtCustNo)
        Me.GRB3.Controls.Add(Me.TxtCustName)
        Me.GRB3.Controls.Add(Me.Lbldb1)
        Me.GRB3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GRB3.ForeColor = System.Drawing.Color.CadetBlue
        Me.GRB3.Location = New System.Drawing.Point(10, 139)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.Size = New System.Drawing.Size(789, 86)
        Me.GRB3.TabIndex = 205
        Me.GRB3.TabStop = False
        Me.GRB3.Text = "معــلومات المفوض له"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Snow
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(87, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 20)
        Me.Label9.TabIndex = 198
        Me.Label9.Text = "القيــد"
        '
        'TxtVou
        '
        Me.TxtVou.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVou.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtVou.Location = New System.Drawing.Point(10, 55)
        Me.TxtVou.Name = "TxtVou"
        Me.TxtVou.ReadOnly = True
        Me.TxtVou.Size = New System.Drawing.Size(75, 22)
        Me.TxtVou.TabIndex = 197
        Me.TxtVou.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Snow
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(269, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 20)
        Me.Label8.TabIndex = 196
        Me.Label8.Text = "الاستحقاق التالي"
        '
        'TxtNxtFinMat
        '
        Me.TxtNxtFinMat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNxtFinMat.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtNxtFinMat.Location = New System.Drawing.Point(153, 55)
        Me.TxtNxtFinMat.Name = "TxtNxtFinMat"
        Me.TxtNxtFinMat.ReadOnly = True
        Me.TxtNxtFinMat.Size = New System.Drawing.Size(110, 22)
        Me.TxtNxtFinMat.TabIndex = 195
        Me.TxtNxtFinMat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Snow
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(466, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 20)
        Me.Label7.TabIndex = 194
        Me.Label7.Text = "مده/شهر"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Snow
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(613, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 20)
        Me.Label6.TabIndex = 193
        Me.Label6.Text = "المبلغ"
        '
        'TxtComPrd
        '
        Me.TxtComPrd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtComPrd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtComPrd.Location = New System.Drawing.Point(399, 55)
        Me.TxtComPrd.Name = "TxtComPrd"
        Me.TxtComPrd.ReadOnly = True
        Me.TxtComPrd.Size = New System.Drawing.Size(62, 22)
        Me.TxtComPrd.TabIndex = 192
        Me.TxtComPrd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtComAmnt
        '
        Me.TxtComAmnt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtComAmnt.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtComAmnt.Location = New System.Drawing.Point(545, 54)
        Me.TxtComAmnt.Name = "TxtComAmnt"
        Me.TxtComAmnt.ReadOnly = True
        Me.TxtComAmnt.Size = New System.Drawing.Size(62, 22)
        Me.TxtComAmnt.TabIndex = 191
        Me.TxtComAmnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnOwnerSearch
        '
        Me.BtnOwnerSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnOwnerSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnOwnerSearch.ForeColor = System.Drawing.Color.DarkCyan
        Me.BtnOwnerSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOwnerSearch.ImageKey = "Icojam-Blue-Bits-User-search.ico"
        Me.BtnOwnerSearch.ImageList = Me.ImageList1
        Me.BtnOwnerSearch.Location = New System.Drawing.Point(153, 21)
        Me.BtnOwnerSearch.Name = "BtnOwnerSearch"
        Me.BtnOwnerSearch.Size = New System.Drawing.Size(186, 30)
        Me.BtnOwnerSearch.TabIndex = 76
        Me.BtnOwnerSearch.Text = "اضغط لاختيار المفوض له"
        Me.BtnOwnerSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOwnerSearch.UseVisualStyleBackColor = False
        '
        'TxtLwhano
        '
        Me.TxtLwhano.AcceptsTab = True
        Me.TxtLwhano.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtLwhano.Location = New System.Drawing.Point(214, 18)
        Me.TxtLwhano.Name = "TxtLwhano"
        Me.TxtLwhano.Size = New System.Drawing.Size(133, 24)
        Me.TxtLwhano.TabIndex = 62
        '
        'TxtEstUserNo
        '
        Me.TxtEstUserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserNo.Location = New System.Drawing.Point(153, 12)
        Me.TxtEstUserNo.Name = "TxtEstUserNo"
        Me.TxtEstUserNo.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserNo.TabIndex = 213
        Me.TxtEstUserNo.Visible = False
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.TxtOwnerName)
        Me.GRB2.Controls.Add(Me.Label13)
        Me.GRB2.Controls.Add(Me.BtnCarSearch)
        Me.GRB2.Controls.Add(Me.Label2)
        Me.GRB2.Controls.Add(Me.TxtLwhano)
        Me.GRB2.Controls.Add(Me.Lblcr1)
        Me.GRB2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GRB2.ForeColor = System.Drawing.Color.CadetBlue
        Me.GRB2.Location = New System.Drawing.Point(11, 89)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(788, 47)
        Me.GRB2.TabIndex = 204
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "معلومــــات السيـــارة"
        '
        'ChkCancelDocEnd
        '
        Me.ChkCancelDocEnd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCancelDocEnd.Location = New System.Drawing.Point(800, 303)
        Me.ChkCancelDocEnd.Name = "ChkCancelDocEnd"
        Me.ChkCancelDocEnd.Size = New System.Drawing.Size(42, 18)
        Me.ChkCancelDocEnd.TabIndex = 216
        Me.ChkCancelDocEnd.Text = "التـراجع عن عميلية انهـــــاء التفويض"
        Me.ChkCancelDocEnd.UseVisualStyleBackColor = True
        '
        'MskUTimeA
        '
        Me.MskUTimeA.Location = New System.Drawing.Point(213, 12)
        Me.MskUTimeA.Mask = "00:00:00"
        Me.MskUTimeA.Name = "MskUTimeA"
        Me.MskUTimeA.Size = New System.Drawing.Size(56, 20)
        Me.MskUTimeA.TabIndex = 212
        Me.MskUTimeA.ValidatingType = GetType(Date)
        Me.MskUTimeA.Visible = False
        '
        'GRB6
        '
        Me.GRB6.Controls.Add(Me.MskUTimeA)
        Me.GRB6.Controls.Add(Me.TxtEstUserNo)
        Me.GRB6.Controls.Add(Me.MskUDateA)
        Me.GRB6.Controls.Add(Me.TxtEstUserName)
        Me.GRB6.Location = New System.Drawing.Point(800, 257)
        Me.GRB6.Name = "GRB6"
        Me.GRB6.Size = New System.Drawing.Size(34, 42)
        Me.GRB6.TabIndex = 217
        Me.GRB6.TabStop = False
        '
        'BtnDocEnd
        '
        Me.BtnDocEnd.BackColor = System.Drawing.Color.PapayaWhip
        Me.BtnDocEnd.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDocEnd.ForeColor = System.Drawing.Color.Crimson
        Me.BtnDocEnd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDocEnd.ImageKey = "Double-J-Design-Origami-Colored-Pencil-Red-document-cross.ico"
        Me.BtnDocEnd.ImageList = Me.ImageList1
        Me.BtnDocEnd.Location = New System.Drawing.Point(800, 322)
        Me.BtnDocEnd.Name = "BtnDocEnd"
        Me.BtnDocEnd.Size = New System.Drawing.Size(39, 30)
        Me.BtnDocEnd.TabIndex = 215
        Me.BtnDocEnd.Text = "انهـــــــــــاء التفويض الحــــــالي"
        Me.BtnDocEnd.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.LightBlue
        Me.GroupBox1.Controls.Add(Me.LblDelegInfo)
        Me.GroupBox1.Controls.Add(Me.BtnCnclExt)
        Me.GroupBox1.Controls.Add(Me.MskLastDelegExt)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.BtnDelExt)
        Me.GroupBox1.Controls.Add(Me.BtnAddExt)
        Me.GroupBox1.Controls.Add(Me.DGV1)
        Me.GroupBox1.Controls.Add(Me.MskDelegExt)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.CadetBlue
        Me.GroupBox1.Location = New System.Drawing.Point(10, 364)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(787, 219)
        Me.GroupBox1.TabIndex = 218
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "تمديد التفويض"
        '
        'LblDelegInfo
        '
        Me.LblDelegInfo.BackColor = System.Drawing.Color.Snow
        Me.LblDelegInfo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDelegInfo.ForeColor = System.Drawing.Color.Black
        Me.LblDelegInfo.Location = New System.Drawing.Point(10, 192)
        Me.LblDelegInfo.Name = "LblDelegInfo"
        Me.LblDelegInfo.Size = New System.Drawing.Size(228, 20)
        Me.LblDelegInfo.TabIndex = 234
        '
        'BtnCnclExt
        '
        Me.BtnCnclExt.BackColor = System.Drawing.Color.PapayaWhip
        Me.BtnCnclExt.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCnclExt.ForeColor = System.Drawing.Color.Crimson
        Me.BtnCnclExt.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCnclExt.ImageKey = "Double-J-Design-Origami-Colored-Pencil-Red-document-cross.ico"
        Me.BtnCnclExt.ImageList = Me.ImageList1
        Me.BtnCnclExt.Location = New System.Drawing.Point(10, 153)
        Me.BtnCnclExt.Name = "BtnCnclExt"
        Me.BtnCnclExt.Size = New System.Drawing.Size(225, 30)
        Me.BtnCnclExt.TabIndex = 233
        Me.BtnCnclExt.Text = "انهـــــــــــاء التفويض الحــــــالي"
        Me.BtnCnclExt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCnclExt.UseVisualStyleBackColor = False
        '
        'MskLastDelegExt
        '
        Me.MskLastDelegExt.Location = New System.Drawing.Point(5, 15)
        Me.MskLastDelegExt.Mask = "00 /00 /0000"
        Me.MskLastDelegExt.Name = "MskLastDelegExt"
        Me.MskLastDelegExt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskLastDelegExt.Size = New System.Drawing.Size(117, 22)
        Me.MskLastDelegExt.TabIndex = 214
        Me.MskLastDelegExt.ValidatingType = GetType(Date)
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Snow
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(126, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 20)
        Me.Label5.TabIndex = 213
        Me.Label5.Text = "تاريخ اخر تمديد"
        '
        'BtnDelExt
        '
        Me.BtnDelExt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnDelExt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelExt.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelExt.ImageKey = "Awicons-Vista-Artistic-Delete.ico"
        Me.BtnDelExt.ImageList = Me.ImageList3
        Me.BtnDelExt.Location = New System.Drawing.Point(128, 116)
        Me.BtnDelExt.Name = "BtnDelExt"
        Me.BtnDelExt.Size = New System.Drawing.Size(108, 30)
        Me.BtnDelExt.TabIndex = 212
        Me.BtnDelExt.TabStop = False
        Me.BtnDelExt.Text = "حـــذف"
        Me.BtnDelExt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelExt.UseVisualStyleBackColor = False
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "1498964720_arrow-down.ico")
        Me.ImageList3.Images.SetKeyName(1, "Awicons-Vista-Artistic-Delete.ico")
        Me.ImageList3.Images.SetKeyName(2, "1482544701_Log Out.ico")
        Me.ImageList3.Images.SetKeyName(3, "Designbolts-Seo-Search-Engine-Optimization.ico")
        Me.ImageList3.Images.SetKeyName(4, ChrW(&H202B) & "Aha-Soft-Large-Business-Card-file - نسخة.ico")
        '
        'BtnAddExt
        '
        Me.BtnAddExt.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnAddExt.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddExt.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddExt.ImageKey = "1498964720_arrow-down.ico"
        Me.BtnAddExt.ImageList = Me.ImageList3
        Me.BtnAddExt.Location = New System.Drawing.Point(38, 76)
        Me.BtnAddExt.Name = "BtnAddExt"
        Me.BtnAddExt.Size = New System.Drawing.Size(198, 34)
        Me.BtnAddExt.TabIndex = 211
        Me.BtnAddExt.TabStop = False
        Me.BtnAddExt.Text = "اضافة تمديد"
        Me.BtnAddExt.UseVisualStyleBackColor = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.ColumnHeadersHeight = 25
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Right
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(243, 18)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.RowHeadersWidth = 25
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(541, 198)
        Me.DGV1.TabIndex = 196
        '
        'MskDelegExt
        '
        Me.MskDelegExt.Location = New System.Drawing.Point(5, 43)
        Me.MskDelegExt.Mask = "00 /00 /0000"
        Me.MskDelegExt.Name = "MskDelegExt"
        Me.MskDelegExt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskDelegExt.Size = New System.Drawing.Size(117, 22)
        Me.MskDelegExt.TabIndex = 76
        Me.MskDelegExt.ValidatingType = GetType(Date)
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Snow
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(126, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 20)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "تمديد الي تاريخ "
        '
        'Form20
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(801, 588)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GRB6)
        Me.Controls.Add(Me.CombNoCopy01)
        Me.Controls.Add(Me.GRB5)
        Me.Controls.Add(Me.TxtGregNo)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.CmbLicenseCity)
        Me.Controls.Add(Me.CmbInsufactory)
        Me.Controls.Add(Me.BtnDocEnd)
        Me.Controls.Add(Me.TxtOwnerNo)
        Me.Controls.Add(Me.GRB4)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.ChkCancelDocEnd)
        Me.Name = "Form20"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form20"
        Me.GRB5.ResumeLayout(False)
        Me.GRB5.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        Me.GRB4.ResumeLayout(False)
        Me.GRB4.PerformLayout()
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB3.ResumeLayout(False)
        Me.GRB3.PerformLayout()
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.GRB6.ResumeLayout(False)
        Me.GRB6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
