Partial Class Form84
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()


        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form84))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Btn8AddWay.UseVisualStyleBackColor = False
        Me.GRB01.BackColor = System.Drawing.Color.FloralWhite
        Me.GRB01.Controls.Add(Me.Lbl08VatPer)
        Me.GRB01.Controls.Add(Me.Txt08CommNo)
        Me.GRB01.Controls.Add(Me.Btn08CommSearch)
        Me.GRB01.Controls.Add(Me.Cmb08CommName)
        Me.GRB01.Controls.Add(Me.LblCommAcc)
        Me.GRB01.Controls.Add(Me.Lbl08VatAccName)
        Me.GRB01.Controls.Add(Me.Lbl08VatAccNo)
        Me.GRB01.Controls.Add(Me.Label55)
        Me.GRB01.Controls.Add(Me.Cmb08VatClass)
        Me.GRB01.Controls.Add(Me.Chk08Vatrelate)
        Me.GRB01.Controls.Add(Me.Txt08CommMax)
        Me.GRB01.Controls.Add(Me.LblTP805)
        Me.GRB01.Controls.Add(Me.CmbPayType)
        Me.GRB01.Controls.Add(Me.LblTP807)
        Me.GRB01.Controls.Add(Me.Txt08Notes)
        Me.GRB01.Controls.Add(Me.LblTP808)
        Me.GRB01.Controls.Add(Me.Txt08CommPer)
        Me.GRB01.Controls.Add(Me.LblTP804)
        Me.GRB01.Controls.Add(Me.Txt08PayEnName)
        Me.GRB01.Controls.Add(Me.LblTP806)
        Me.GRB01.Controls.Add(Me.Txt08PayArName)
        Me.GRB01.Controls.Add(Me.LblTP803)
        Me.GRB01.Controls.Add(Me.Txt08CustNo)
        Me.GRB01.Controls.Add(Me.Button14)
        Me.GRB01.Controls.Add(Me.Cmb08CustName)
        Me.GRB01.Controls.Add(Me.LblTP801)
        Me.GRB01.Dock = System.Windows.Forms.DockStyle.Top
        Me.GRB01.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB01.Location = New System.Drawing.Point(3, 3)
        Me.GRB01.Name = "GRB01"
        Me.GRB01.Size = New System.Drawing.Size(744, 198)
        Me.GRB01.TabIndex = 206
        Me.GRB01.TabStop = False
        Me.GRB01.Text = "اضف بيانات حساب اسلوب الدفع النقدي"
        '
        'Lbl08VatPer
        '
        Me.Lbl08VatPer.BackColor = System.Drawing.Color.FloralWhite
        Me.Lbl08VatPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl08VatPer.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Lbl08VatPer.Location = New System.Drawing.Point(8, 161)
        Me.Lbl08VatPer.Name = "Lbl08VatPer"
        Me.Lbl08VatPer.Size = New System.Drawing.Size(27, 24)
        Me.Lbl08VatPer.TabIndex = 340
        Me.Lbl08VatPer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt08CommNo
        '
        Me.Txt08CommNo.Enabled = False
        Me.Txt08CommNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt08CommNo.Location = New System.Drawing.Point(63, 104)
        Me.Txt08CommNo.Name = "Txt08CommNo"
        Me.Txt08CommNo.Size = New System.Drawing.Size(169, 24)
        Me.Txt08CommNo.TabIndex = 339
        '
        'Btn08CommSearch
        '
        Me.Btn08CommSearch.ImageIndex = 3
        Me.Btn08CommSearch.ImageList = Me.ImageList1
        Me.Btn08CommSearch.Location = New System.Drawing.Point(8, 99)
        Me.Btn08CommSearch.Name = "Btn08CommSearch"
        Me.Btn08CommSearch.Size = New System.Drawing.Size(48, 34)
        Me.Btn08CommSearch.TabIndex = 338
        Me.Btn08CommSearch.TabStop = False
        Me.Btn08CommSearch.UseVisualStyleBackColor = True
        '
        'Cmb08CommName
        '
        Me.Cmb08CommName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmb08CommName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmb08CommName.Enabled = False
        Me.Cmb08CommName.FormattingEnabled = True
        Me.Cmb08CommName.Location = New System.Drawing.Point(233, 105)
        Me.Cmb08CommName.Name = "Cmb08CommName"
        Me.Cmb08CommName.Size = New System.Drawing.Size(400, 22)
        Me.Cmb08CommName.TabIndex = 336
        '
        'LblCommAcc
        '
        Me.LblCommAcc.BackColor = System.Drawing.Color.FloralWhite
        Me.LblCommAcc.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LblCommAcc.Location = New System.Drawing.Point(634, 104)
        Me.LblCommAcc.Name = "LblCommAcc"
        Me.LblCommAcc.Size = New System.Drawing.Size(103, 24)
        Me.LblCommAcc.TabIndex = 337
        Me.LblCommAcc.Text = "حساب العمولة"
        Me.LblCommAcc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl08VatAccName
        '
        Me.Lbl08VatAccName.BackColor = System.Drawing.Color.FloralWhite
        Me.Lbl08VatAccName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl08VatAccName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Lbl08VatAccName.Location = New System.Drawing.Point(36, 161)
        Me.Lbl08VatAccName.Name = "Lbl08VatAccName"
        Me.Lbl08VatAccName.Size = New System.Drawing.Size(195, 24)
        Me.Lbl08VatAccName.TabIndex = 335
        Me.Lbl08VatAccName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl08VatAccNo
        '
        Me.Lbl08VatAccNo.BackColor = System.Drawing.Color.FloralWhite
        Me.Lbl08VatAccNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl08VatAccNo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Lbl08VatAccNo.Location = New System.Drawing.Point(232, 161)
        Me.Lbl08VatAccNo.Name = "Lbl08VatAccNo"
        Me.Lbl08VatAccNo.Size = New System.Drawing.Size(111, 24)
        Me.Lbl08VatAccNo.TabIndex = 334
        Me.Lbl08VatAccNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.FloralWhite
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label55.Location = New System.Drawing.Point(347, 164)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(91, 24)
        Me.Label55.TabIndex = 333
        Me.Label55.Text = "حساب الضريبة"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb08VatClass
        '
        Me.Cmb08VatClass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmb08VatClass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmb08VatClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb08VatClass.FormattingEnabled = True
        Me.Cmb08VatClass.Location = New System.Drawing.Point(467, 164)
        Me.Cmb08VatClass.Name = "Cmb08VatClass"
        Me.Cmb08VatClass.Size = New System.Drawing.Size(171, 22)
        Me.Cmb08VatClass.TabIndex = 332
        '
        'Chk08Vatrelate
        '
        Me.Chk08Vatrelate.BackColor = System.Drawing.Color.Transparent
        Me.Chk08Vatrelate.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk08Vatrelate.Location = New System.Drawing.Point(642, 166)
        Me.Chk08Vatrelate.Name = "Chk08Vatrelate"
        Me.Chk08Vatrelate.Size = New System.Drawing.Size(92, 22)
        Me.Chk08Vatrelate.TabIndex = 331
        Me.Chk08Vatrelate.Text = "الضريبة"
        Me.Chk08Vatrelate.UseVisualStyleBackColor = False
        '
        'Txt08CommMax
        '
        Me.Txt08CommMax.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt08CommMax.Location = New System.Drawing.Point(547, 136)
        Me.Txt08CommMax.Name = "Txt08CommMax"
        Me.Txt08CommMax.Size = New System.Drawing.Size(91, 24)
        Me.Txt08CommMax.TabIndex = 129
        '
        'LblTP805
        '
        Me.LblTP805.BackColor = System.Drawing.Color.FloralWhite
        Me.LblTP805.Location = New System.Drawing.Point(642, 137)
        Me.LblTP805.Name = "LblTP805"
        Me.LblTP805.Size = New System.Drawing.Size(95, 24)
        Me.LblTP805.TabIndex = 128
        Me.LblTP805.Text = "حد اقصي/مبلغ"
        Me.LblTP805.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbPayType
        '
        Me.CmbPayType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbPayType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbPayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPayType.FormattingEnabled = True
        Me.CmbPayType.Location = New System.Drawing.Point(7, 78)
        Me.CmbPayType.Name = "CmbPayType"
        Me.CmbPayType.Size = New System.Drawing.Size(190, 22)
        Me.CmbPayType.TabIndex = 126
        '
        'LblTP807
        '
        Me.LblTP807.BackColor = System.Drawing.Color.FloralWhite
        Me.LblTP807.Location = New System.Drawing.Point(203, 76)
        Me.LblTP807.Name = "LblTP807"
        Me.LblTP807.Size = New System.Drawing.Size(137, 24)
        Me.LblTP807.TabIndex = 127
        Me.LblTP807.Text = "نوع العملية"
        Me.LblTP807.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt08Notes
        '
        Me.Txt08Notes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt08Notes.Location = New System.Drawing.Point(7, 134)
        Me.Txt08Notes.MaxLength = 70
        Me.Txt08Notes.Name = "Txt08Notes"
        Me.Txt08Notes.Size = New System.Drawing.Size(336, 24)
        Me.Txt08Notes.TabIndex = 125
        '
        'LblTP808
        '
        Me.LblTP808.BackColor = System.Drawing.Color.FloralWhite
        Me.LblTP808.Location = New System.Drawing.Point(347, 134)
        Me.LblTP808.Name = "LblTP808"
        Me.LblTP808.Size = New System.Drawing.Size(91, 24)
        Me.LblTP808.TabIndex = 124
        Me.LblTP808.Text = "ملاحظات "
        Me.LblTP808.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt08CommPer
        '
        Me.Txt08CommPer.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt08CommPer.Location = New System.Drawing.Point(542, 78)
        Me.Txt08CommPer.Name = "Txt08CommPer"
        Me.Txt08CommPer.Size = New System.Drawing.Size(91, 24)
        Me.Txt08CommPer.TabIndex = 123
        '
        'LblTP804
        '
        Me.LblTP804.BackColor = System.Drawing.Color.FloralWhite
        Me.LblTP804.Location = New System.Drawing.Point(642, 80)
        Me.LblTP804.Name = "LblTP804"
        Me.LblTP804.Size = New System.Drawing.Size(95, 24)
        Me.LblTP804.TabIndex = 122
        Me.LblTP804.Text = "نسبة العمولة %"
        Me.LblTP804.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt08PayEnName
        '
        Me.Txt08PayEnName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt08PayEnName.Location = New System.Drawing.Point(8, 51)
        Me.Txt08PayEnName.MaxLength = 25
        Me.Txt08PayEnName.Name = "Txt08PayEnName"
        Me.Txt08PayEnName.Size = New System.Drawing.Size(189, 24)
        Me.Txt08PayEnName.TabIndex = 121
        '
        'LblTP806
        '
        Me.LblTP806.BackColor = System.Drawing.Color.FloralWhite
        Me.LblTP806.Location = New System.Drawing.Point(203, 51)
        Me.LblTP806.Name = "LblTP806"
        Me.LblTP806.Size = New System.Drawing.Size(137, 24)
        Me.LblTP806.TabIndex = 120
        Me.LblTP806.Text = "المسمي بالانجليزية"
        Me.LblTP806.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt08PayArName
        '
        Me.Txt08PayArName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt08PayArName.Location = New System.Drawing.Point(444, 51)
        Me.Txt08PayArName.MaxLength = 25
        Me.Txt08PayArName.Name = "Txt08PayArName"
        Me.Txt08PayArName.Size = New System.Drawing.Size(189, 24)
        Me.Txt08PayArName.TabIndex = 119
        '
        'LblTP803
        '
        Me.LblTP803.BackColor = System.Drawing.Color.FloralWhite
        Me.LblTP803.Location = New System.Drawing.Point(642, 53)
        Me.LblTP803.Name = "LblTP803"
        Me.LblTP803.Size = New System.Drawing.Size(95, 24)
        Me.LblTP803.TabIndex = 118
        Me.LblTP803.Text = "مسمي بالعربية"
        Me.LblTP803.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt08CustNo
        '
        Me.Txt08CustNo.Enabled = False
        Me.Txt08CustNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt08CustNo.Location = New System.Drawing.Point(63, 25)
        Me.Txt08CustNo.Name = "Txt08CustNo"
        Me.Txt08CustNo.Size = New System.Drawing.Size(169, 24)
        Me.Txt08CustNo.TabIndex = 117
        '
        'Button14
        '
        Me.Button14.ImageIndex = 3
        Me.Button14.ImageList = Me.ImageList1
        Me.Button14.Location = New System.Drawing.Point(8, 20)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(48, 34)
        Me.Button14.TabIndex = 116
        Me.Button14.TabStop = False
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Cmb08CustName
        '
        Me.Cmb08CustName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmb08CustName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmb08CustName.Enabled = False
        Me.Cmb08CustName.FormattingEnabled = True
        Me.Cmb08CustName.Location = New System.Drawing.Point(233, 26)
        Me.Cmb08CustName.Name = "Cmb08CustName"
        Me.Cmb08CustName.Size = New System.Drawing.Size(400, 22)
        Me.Cmb08CustName.TabIndex = 113
        '
        'LblTP801
        '
        Me.LblTP801.BackColor = System.Drawing.Color.FloralWhite
        Me.LblTP801.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LblTP801.Location = New System.Drawing.Point(634, 25)
        Me.LblTP801.Name = "LblTP801"
        Me.LblTP801.Size = New System.Drawing.Size(103, 24)
        Me.LblTP801.TabIndex = 114
        Me.LblTP801.Text = "رقم/اسم الحساب"
        Me.LblTP801.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TP9
        '
        Me.TP9.Controls.Add(Me.Lbl9Info)
        Me.TP9.Controls.Add(Me.Btn9Exit)
        Me.TP9.Controls.Add(Me.Btn9Exe)
        Me.TP9.Controls.Add(Me.PRG9)
        Me.TP9.Controls.Add(Me.DGV901)
        Me.TP9.Controls.Add(Me.LblInfo09)
        Me.TP9.Location = New System.Drawing.Point(4, 22)
        Me.TP9.Name = "TP9"
        Me.TP9.Padding = New System.Windows.Forms.Padding(3)
        Me.TP9.Size = New System.Drawing.Size(750, 461)
        Me.TP9.TabIndex = 8
        Me.TP9.Text = "تقرير تطبيق الجرد"
        Me.TP9.UseVisualStyleBackColor = True
        '
        'Lbl9Info
        '
        Me.Lbl9Info.BackColor = System.Drawing.Color.FloralWhite
        Me.Lbl9Info.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl9Info.Location = New System.Drawing.Point(3, 3)
        Me.Lbl9Info.Name = "Lbl9Info"
        Me.Lbl9Info.Size = New System.Drawing.Size(744, 24)
        Me.Lbl9Info.TabIndex = 409
        Me.Lbl9Info.Text = "L1"
        Me.Lbl9Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn9Exit
        '
        Me.Btn9Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn9Exit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Btn9Exit.Image = CType(resources.GetObject("Btn9Exit.Image"), System.Drawing.Image)
        Me.Btn9Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn9Exit.Location = New System.Drawing.Point(3, 427)
        Me.Btn9Exit.Name = "Btn9Exit"
        Me.Btn9Exit.Size = New System.Drawing.Size(126, 30)
        Me.Btn9Exit.TabIndex = 408
        Me.Btn9Exit.Text = "الغاء الامر"
        Me.Btn9Exit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn9Exit.UseVisualStyleBackColor = False
        '
        'Btn9Exe
        '
        Me.Btn9Exe.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn9Exe.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Btn9Exe.Image = CType(resources.GetObject("Btn9Exe.Image"), System.Drawing.Image)
        Me.Btn9Exe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn9Exe.Location = New System.Drawing.Point(135, 427)
        Me.Btn9Exe.Name = "Btn9Exe"
        Me.Btn9Exe.Size = New System.Drawing.Size(172, 30)
        Me.Btn9Exe.TabIndex = 407
        Me.Btn9Exe.Text = "تطبيق الجرد"
        Me.Btn9Exe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn9Exe.UseVisualStyleBackColor = False
        '
        'PRG9
        '
        Me.PRG9.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.PRG9.Location = New System.Drawing.Point(311, 432)
        Me.PRG9.Name = "PRG9"
        Me.PRG9.Size = New System.Drawing.Size(434, 19)
        Me.PRG9.TabIndex = 406
        '
        'DGV901
        '
        Me.DGV901.AllowUserToAddRows = False
        Me.DGV901.AllowUserToDeleteRows = False
        Me.DGV901.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV901.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGV901.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV901.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV901.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGV901.ColumnHeadersHeight = 25
        Me.DGV901.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV901.DefaultCellStyle = DataGridViewCellStyle13
        Me.DGV901.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV901.EnableHeadersVisualStyles = False
        Me.DGV901.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV901.Location = New System.Drawing.Point(3, 30)
        Me.DGV901.MultiSelect = False
        Me.DGV901.Name = "DGV901"
        Me.DGV901.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV901.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV901.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DGV901.RowHeadersVisible = False
        Me.DGV901.RowHeadersWidth = 25
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV901.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DGV901.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV901.Size = New System.Drawing.Size(743, 391)
        Me.DGV901.TabIndex = 212
        '
        'LblInfo09
        '
        Me.LblInfo09.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInfo09.Location = New System.Drawing.Point(309, 430)
        Me.LblInfo09.Name = "LblInfo09"
        Me.LblInfo09.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInfo09.Size = New System.Drawing.Size(438, 24)
        Me.LblInfo09.TabIndex = 410
        Me.LblInfo09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TP10
        '
        Me.TP10.BackColor = System.Drawing.Color.FloralWhite
        Me.TP10.Controls.Add(Me.Button10)
        Me.TP10.Controls.Add(Me.FLP10Cont)
        Me.TP10.Controls.Add(Me.Txt10GroupDesc)
        Me.TP10.Controls.Add(Me.Txt10)
        Me.TP10.Controls.Add(Me.Btn10Del)
        Me.TP10.Controls.Add(Me.Btn10Add)
        Me.TP10.Controls.Add(Me.Label17)
        Me.TP10.Controls.Add(Me.PIC10Photo)
        Me.TP10.Controls.Add(Me.Txt10GroupNameEn)
        Me.TP10.Controls.Add(Me.Label16)
        Me.TP10.Controls.Add(Me.Txt10GroupNameAr)
        Me.TP10.Controls.Add(Me.Label15)
        Me.TP10.Controls.Add(Me.Lbl10Info)
        Me.TP10.Controls.Add(Me.Btn10Exit)
        Me.TP10.Controls.Add(Me.Btn10Save)
        Me.TP10.Location = New System.Drawing.Point(4, 22)
        Me.TP10.Name = "TP10"
        Me.TP10.Padding = New System.Windows.Forms.Padding(3)
        Me.TP10.Size = New System.Drawing.Size(750, 461)
        Me.TP10.TabIndex = 9
        Me.TP10.Text = "مجموعات الاصناف"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button10.BackgroundImage = CType(resources.GetObject("Button10.BackgroundImage"), System.Drawing.Image)
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button10.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button10.ImageKey = "AddImg.ico"
        Me.Button10.Location = New System.Drawing.Point(5, 385)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(37, 36)
        Me.Button10.TabIndex = 418
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.UseVisualStyleBackColor = False
        '
        'FLP10Cont
        '
        Me.FLP10Cont.Location = New System.Drawing.Point(5, 11)
        Me.FLP10Cont.Name = "FLP10Cont"
        Me.FLP10Cont.Size = New System.Drawing.Size(441, 370)
        Me.FLP10Cont.TabIndex = 417
        '
        'Txt10GroupDesc
        '
        Me.Txt10GroupDesc.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt10GroupDesc.Location = New System.Drawing.Point(452, 79)
        Me.Txt10GroupDesc.MaxLength = 40
        Me.Txt10GroupDesc.Name = "Txt10GroupDesc"
        Me.Txt10GroupDesc.Size = New System.Drawing.Size(189, 24)
        Me.Txt10GroupDesc.TabIndex = 416
        '
        'Txt10
        '
        Me.Txt10.BackColor = System.Drawing.Color.FloralWhite
        Me.Txt10.Location = New System.Drawing.Point(647, 78)
        Me.Txt10.Name = "Txt10"
        Me.Txt10.Size = New System.Drawing.Size(95, 24)
        Me.Txt10.TabIndex = 415
        Me.Txt10.Text = "شرح المجموعة"
        Me.Txt10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn10Del
        '
        Me.Btn10Del.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn10Del.BackgroundImage = CType(resources.GetObject("Btn10Del.BackgroundImage"), System.Drawing.Image)
        Me.Btn10Del.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btn10Del.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Btn10Del.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn10Del.ImageKey = "AddImg.ico"
        Me.Btn10Del.Location = New System.Drawing.Point(452, 263)
        Me.Btn10Del.Name = "Btn10Del"
        Me.Btn10Del.Size = New System.Drawing.Size(37, 36)
        Me.Btn10Del.TabIndex = 414
        Me.Btn10Del.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn10Del.UseVisualStyleBackColor = False
        '
        'Btn10Add
        '
        Me.Btn10Add.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn10Add.BackgroundImage = CType(resources.GetObject("Btn10Add.BackgroundImage"), System.Drawing.Image)
        Me.Btn10Add.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btn10Add.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Btn10Add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn10Add.ImageKey = "AddImg.ico"
        Me.Btn10Add.Location = New System.Drawing.Point(604, 263)
        Me.Btn10Add.Name = "Btn10Add"
        Me.Btn10Add.Size = New System.Drawing.Size(37, 36)
        Me.Btn10Add.TabIndex = 413
        Me.Btn10Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn10Add.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FloralWhite
        Me.Label17.Location = New System.Drawing.Point(647, 116)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 24)
        Me.Label17.TabIndex = 412
        Me.Label17.Text = "اضافة الصورة"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PIC10Photo
        '
        Me.PIC10Photo.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.PIC10Photo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PIC10Photo.Location = New System.Drawing.Point(452, 116)
        Me.PIC10Photo.Name = "PIC10Photo"
        Me.PIC10Photo.Size = New System.Drawing.Size(189, 141)
        Me.PIC10Photo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC10Photo.TabIndex = 411
        Me.PIC10Photo.TabStop = False
        '
        'Txt10GroupNameEn
        '
        Me.Txt10GroupNameEn.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt10GroupNameEn.Location = New System.Drawing.Point(452, 45)
        Me.Txt10GroupNameEn.MaxLength = 25
        Me.Txt10GroupNameEn.Name = "Txt10GroupNameEn"
        Me.Txt10GroupNameEn.Size = New System.Drawing.Size(189, 24)
        Me.Txt10GroupNameEn.TabIndex = 410
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FloralWhite
        Me.Label16.Location = New System.Drawing.Point(647, 44)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(95, 24)
        Me.Label16.TabIndex = 409
        Me.Label16.Text = "اسم المجموعة En"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txt10GroupNameAr
        '
        Me.Txt10GroupNameAr.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt10GroupNameAr.Location = New System.Drawing.Point(452, 12)
        Me.Txt10GroupNameAr.MaxLength = 25
        Me.Txt10GroupNameAr.Name = "Txt10GroupNameAr"
        Me.Txt10GroupNameAr.Size = New System.Drawing.Size(189, 24)
        Me.Txt10GroupNameAr.TabIndex = 408
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FloralWhite
        Me.Label15.Location = New System.Drawing.Point(647, 11)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 24)
        Me.Label15.TabIndex = 407
        Me.Label15.Text = "اسم المجموعة AR"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl10Info
        '
        Me.Lbl10Info.BackColor = System.Drawing.Color.Transparent
        Me.Lbl10Info.Location = New System.Drawing.Point(315, 429)
        Me.Lbl10Info.Name = "Lbl10Info"
        Me.Lbl10Info.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10Info.Size = New System.Drawing.Size(428, 24)
        Me.Lbl10Info.TabIndex = 405
        Me.Lbl10Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn10Exit
        '
        Me.Btn10Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn10Exit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Btn10Exit.Image = CType(resources.GetObject("Btn10Exit.Image"), System.Drawing.Image)
        Me.Btn10Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn10Exit.Location = New System.Drawing.Point(5, 425)
        Me.Btn10Exit.Name = "Btn10Exit"
        Me.Btn10Exit.Size = New System.Drawing.Size(126, 30)
        Me.Btn10Exit.TabIndex = 404
        Me.Btn10Exit.Text = "الغاء الامر"
        Me.Btn10Exit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn10Exit.UseVisualStyleBackColor = False
        '
        'Btn10Save
        '
        Me.Btn10Save.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn10Save.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Btn10Save.Image = CType(resources.GetObject("Btn10Save.Image"), System.Drawing.Image)
        Me.Btn10Save.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn10Save.Location = New System.Drawing.Point(137, 425)
        Me.Btn10Save.Name = "Btn10Save"
        Me.Btn10Save.Size = New System.Drawing.Size(172, 30)
        Me.Btn10Save.TabIndex = 403
        Me.Btn10Save.Text = "حفظ المجموعة"
        Me.Btn10Save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn10Save.UseVisualStyleBackColor = False
        '
        'TP11
        '
        Me.TP11.Controls.Add(Me.Lbl11DesNo)
        Me.TP11.Controls.Add(Me.Lbl11Info)
        Me.TP11.Controls.Add(Me.Chk11Cashier)
        Me.TP11.Controls.Add(Me.Lbl11DocNo)
        Me.TP11.Controls.Add(Me.Button12)
        Me.TP11.Controls.Add(Me.Btn11Save)
        Me.TP11.Controls.Add(Me.Cmb11PrntDes)
        Me.TP11.Controls.Add(Me.Label20)
        Me.TP11.Controls.Add(Me.Cmb11Prnters)
        Me.TP11.Controls.Add(Me.Label19)
        Me.TP11.Controls.Add(Me.Cmb11DocType)
        Me.TP11.Controls.Add(Me.Label18)
        Me.TP11.Location = New System.Drawing.Point(4, 22)
        Me.TP11.Name = "TP11"
        Me.TP11.Padding = New System.Windows.Forms.Padding(3)
        Me.TP11.Size = New System.Drawing.Size(750, 461)
        Me.TP11.TabIndex = 10
        Me.TP11.Text = "اعدادت طباعة السندات"
        Me.TP11.UseVisualStyleBackColor = True
        '
        'Lbl11DesNo
        '
        Me.Lbl11DesNo.BackColor = System.Drawing.Color.FloralWhite
        Me.Lbl11DesNo.Location = New System.Drawing.Point(76, 95)
        Me.Lbl11DesNo.Name = "Lbl11DesNo"
        Me.Lbl11DesNo.Size = New System.Drawing.Size(137, 24)
        Me.Lbl11DesNo.TabIndex = 410
        Me.Lbl11DesNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl11Info
        '
        Me.Lbl11Info.BackColor = System.Drawing.Color.Transparent
        Me.Lbl11Info.Location = New System.Drawing.Point(314, 428)
        Me.Lbl11Info.Name = "Lbl11Info"
        Me.Lbl11Info.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11Info.Size = New System.Drawing.Size(428, 24)
        Me.Lbl11Info.TabIndex = 409
        Me.Lbl11Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Chk11Cashier
        '
        Me.Chk11Cashier.BackColor = System.Drawing.Color.Transparent
        Me.Chk11Cashier.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk11Cashier.Location = New System.Drawing.Point(219, 132)
        Me.Chk11Cashier.Name = "Chk11Cashier"
        Me.Chk11Cashier.Size = New System.Drawing.Size(501, 22)
        Me.Chk11Cashier.TabIndex = 408
        Me.Chk11Cashier.Text = "طابعة كاشير"
        Me.Chk11Cashier.UseVisualStyleBackColor = False
        '
        'Lbl11DocNo
        '
        Me.Lbl11DocNo.BackColor = System.Drawing.Color.FloralWhite
        Me.Lbl11DocNo.Location = New System.Drawing.Point(76, 18)
        Me.Lbl11DocNo.Name = "Lbl11DocNo"
        Me.Lbl11DocNo.Size = New System.Drawing.Size(137, 24)
        Me.Lbl11DocNo.TabIndex = 407
        Me.Lbl11DocNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button12.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button12.Location = New System.Drawing.Point(6, 425)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(126, 30)
        Me.Button12.TabIndex = 406
        Me.Button12.Text = "الغاء الامر"
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Btn11Save
        '
        Me.Btn11Save.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn11Save.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Btn11Save.Image = CType(resources.GetObject("Btn11Save.Image"), System.Drawing.Image)
        Me.Btn11Save.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn11Save.Location = New System.Drawing.Point(138, 425)
        Me.Btn11Save.Name = "Btn11Save"
        Me.Btn11Save.Size = New System.Drawing.Size(172, 30)
        Me.Btn11Save.TabIndex = 405
        Me.Btn11Save.Text = "حفظ المجموعة"
        Me.Btn11Save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn11Save.UseVisualStyleBackColor = False
        '
        'Cmb11PrntDes
        '
        Me.Cmb11PrntDes.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmb11PrntDes.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmb11PrntDes.FormattingEnabled = True
        Me.Cmb11PrntDes.Location = New System.Drawing.Point(219, 95)
        Me.Cmb11PrntDes.Name = "Cmb11PrntDes"
        Me.Cmb11PrntDes.Size = New System.Drawing.Size(400, 21)
        Me.Cmb11PrntDes.TabIndex = 342
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FloralWhite
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label20.Location = New System.Drawing.Point(620, 94)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(103, 24)
        Me.Label20.TabIndex = 343
        Me.Label20.Text = "اختر التصميم"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb11Prnters
        '
        Me.Cmb11Prnters.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmb11Prnters.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmb11Prnters.FormattingEnabled = True
        Me.Cmb11Prnters.Location = New System.Drawing.Point(219, 56)
        Me.Cmb11Prnters.Name = "Cmb11Prnters"
        Me.Cmb11Prnters.Size = New System.Drawing.Size(400, 21)
        Me.Cmb11Prnters.TabIndex = 340
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FloralWhite
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label19.Location = New System.Drawing.Point(620, 55)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(103, 24)
        Me.Label19.TabIndex = 341
        Me.Label19.Text = "اختر الطابعة"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb11DocType
        '
        Me.Cmb11DocType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmb11DocType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmb11DocType.FormattingEnabled = True
        Me.Cmb11DocType.Location = New System.Drawing.Point(219, 21)
        Me.Cmb11DocType.Name = "Cmb11DocType"
        Me.Cmb11DocType.Size = New System.Drawing.Size(400, 21)
        Me.Cmb11DocType.TabIndex = 338
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FloralWhite
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label18.Location = New System.Drawing.Point(620, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(103, 24)
        Me.Label18.TabIndex = 339
        Me.Label18.Text = "اختر السند"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PD1
        '
        Me.PD1.UseEXDialog = True
        '
        'OpenD1
        '
        Me.OpenD1.FileName = "OpenFileDialog1"
        '
        'Form84
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(758, 487)
        Me.Controls.Add(Me.TabControl01)
        Me.Name = "Form84"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "القيمة المضــافة"
        Me.TabControl01.ResumeLayout(False)
        Me.TP1.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.TP2.ResumeLayout(False)
        Me.TP2.PerformLayout()
        Me.TP3.ResumeLayout(False)
        Me.TP3.PerformLayout()
        Me.TP4.ResumeLayout(False)
        Me.TP4.PerformLayout()
        Me.GRB0402.ResumeLayout(False)
        Me.GRB0402.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.N020304, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N020303, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N020302, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N020301, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N020204, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N020203, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N020202, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N020201, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N020104, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N020103, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N020102, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N020101, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.GRB0401.ResumeLayout(False)
        CType(Me.N010101, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010801, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010701, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010601, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010501, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010401, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010301, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010201, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010804, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010803, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010802, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010704, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010703, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010702, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010604, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010603, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010602, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010504, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010503, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010502, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010404, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010403, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010402, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010304, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010303, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010302, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010204, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010203, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010202, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010104, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010103, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N010102, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FLP41.ResumeLayout(False)
        Me.FLP4.ResumeLayout(False)
        Me.FLP4.PerformLayout()
        Me.TP5.ResumeLayout(False)
        Me.GRB0502.ResumeLayout(False)
        Me.GRB0502.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FLP51.ResumeLayout(False)
        Me.GRB0501.ResumeLayout(False)
        CType(Me.NUD0101, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0801, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0701, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0601, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0501, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0401, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0301, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0201, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0802, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0702, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0602, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0502, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD1202, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD1201, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0402, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD1102, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD1101, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0302, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD1002, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD1001, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0202, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0902, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0901, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD0102, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.TP6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DGV5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TP7.ResumeLayout(False)
        Me.GRB904.ResumeLayout(False)
        Me.GRB904.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GRB71.ResumeLayout(False)
        Me.GRB71.PerformLayout()
        Me.TP8.ResumeLayout(False)
        Me.GRB02.ResumeLayout(False)
        CType(Me.DGV801, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB01.ResumeLayout(False)
        Me.GRB01.PerformLayout()
        Me.TP9.ResumeLayout(False)
        CType(Me.DGV901, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP10.ResumeLayout(False)
        Me.TP10.PerformLayout()
        CType(Me.PIC10Photo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP11.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
