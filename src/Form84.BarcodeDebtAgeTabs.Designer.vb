Partial Class Form84
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form84))
        '
        'TxtArOmlaPrtG
        '
        Me.TxtArOmlaPrtG.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtArOmlaPrtG.Location = New System.Drawing.Point(379, 234)
        Me.TxtArOmlaPrtG.MaxLength = 15
        Me.TxtArOmlaPrtG.Name = "TxtArOmlaPrtG"
        Me.TxtArOmlaPrtG.Size = New System.Drawing.Size(119, 24)
        Me.TxtArOmlaPrtG.TabIndex = 416
        Me.TxtArOmlaPrtG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtArOmlaPrtS
        '
        Me.TxtArOmlaPrtS.BackColor = System.Drawing.Color.White
        Me.TxtArOmlaPrtS.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtArOmlaPrtS.Location = New System.Drawing.Point(499, 234)
        Me.TxtArOmlaPrtS.MaxLength = 15
        Me.TxtArOmlaPrtS.Name = "TxtArOmlaPrtS"
        Me.TxtArOmlaPrtS.Size = New System.Drawing.Size(119, 24)
        Me.TxtArOmlaPrtS.TabIndex = 415
        Me.TxtArOmlaPrtS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtEnOmlaOneG
        '
        Me.TxtEnOmlaOneG.BackColor = System.Drawing.Color.White
        Me.TxtEnOmlaOneG.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEnOmlaOneG.Location = New System.Drawing.Point(379, 207)
        Me.TxtEnOmlaOneG.MaxLength = 15
        Me.TxtEnOmlaOneG.Name = "TxtEnOmlaOneG"
        Me.TxtEnOmlaOneG.Size = New System.Drawing.Size(119, 24)
        Me.TxtEnOmlaOneG.TabIndex = 414
        Me.TxtEnOmlaOneG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtEnOmlaOneS
        '
        Me.TxtEnOmlaOneS.BackColor = System.Drawing.Color.White
        Me.TxtEnOmlaOneS.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEnOmlaOneS.Location = New System.Drawing.Point(499, 207)
        Me.TxtEnOmlaOneS.MaxLength = 15
        Me.TxtEnOmlaOneS.Name = "TxtEnOmlaOneS"
        Me.TxtEnOmlaOneS.Size = New System.Drawing.Size(119, 24)
        Me.TxtEnOmlaOneS.TabIndex = 413
        Me.TxtEnOmlaOneS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtArOmlaOneG
        '
        Me.TxtArOmlaOneG.BackColor = System.Drawing.Color.White
        Me.TxtArOmlaOneG.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtArOmlaOneG.Location = New System.Drawing.Point(379, 180)
        Me.TxtArOmlaOneG.MaxLength = 15
        Me.TxtArOmlaOneG.Name = "TxtArOmlaOneG"
        Me.TxtArOmlaOneG.Size = New System.Drawing.Size(119, 24)
        Me.TxtArOmlaOneG.TabIndex = 412
        Me.TxtArOmlaOneG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtArOmlaOneS
        '
        Me.TxtArOmlaOneS.BackColor = System.Drawing.Color.White
        Me.TxtArOmlaOneS.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtArOmlaOneS.Location = New System.Drawing.Point(499, 180)
        Me.TxtArOmlaOneS.MaxLength = 15
        Me.TxtArOmlaOneS.Name = "TxtArOmlaOneS"
        Me.TxtArOmlaOneS.Size = New System.Drawing.Size(119, 24)
        Me.TxtArOmlaOneS.TabIndex = 411
        Me.TxtArOmlaOneS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chk311
        '
        Me.Chk311.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Chk311.Location = New System.Drawing.Point(601, 259)
        Me.Chk311.Name = "Chk311"
        Me.Chk311.Size = New System.Drawing.Size(144, 22)
        Me.Chk311.TabIndex = 410
        Me.Chk311.Text = "جـزء العمله En/م/ج"
        Me.Chk311.UseVisualStyleBackColor = True
        '
        'Chk310
        '
        Me.Chk310.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Chk310.Location = New System.Drawing.Point(601, 234)
        Me.Chk310.Name = "Chk310"
        Me.Chk310.Size = New System.Drawing.Size(144, 22)
        Me.Chk310.TabIndex = 409
        Me.Chk310.Text = "جـــزء العمله ع/م/ج"
        Me.Chk310.UseVisualStyleBackColor = True
        '
        'Chk309
        '
        Me.Chk309.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Chk309.Location = New System.Drawing.Point(601, 209)
        Me.Chk309.Name = "Chk309"
        Me.Chk309.Size = New System.Drawing.Size(144, 22)
        Me.Chk309.TabIndex = 408
        Me.Chk309.Text = "وحدة العمله En/م/ج"
        Me.Chk309.UseVisualStyleBackColor = True
        '
        'Chk308
        '
        Me.Chk308.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Chk308.Location = New System.Drawing.Point(601, 184)
        Me.Chk308.Name = "Chk308"
        Me.Chk308.Size = New System.Drawing.Size(144, 22)
        Me.Chk308.TabIndex = 407
        Me.Chk308.Text = "وحدة العمله ع/م/ج"
        Me.Chk308.UseVisualStyleBackColor = True
        '
        'Lbl03Info
        '
        Me.Lbl03Info.BackColor = System.Drawing.Color.Transparent
        Me.Lbl03Info.Location = New System.Drawing.Point(256, 428)
        Me.Lbl03Info.Name = "Lbl03Info"
        Me.Lbl03Info.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl03Info.Size = New System.Drawing.Size(486, 24)
        Me.Lbl03Info.TabIndex = 406
        Me.Lbl03Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Chk307
        '
        Me.Chk307.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Chk307.Location = New System.Drawing.Point(480, 159)
        Me.Chk307.Name = "Chk307"
        Me.Chk307.Size = New System.Drawing.Size(265, 22)
        Me.Chk307.TabIndex = 340
        Me.Chk307.Text = "اللغة الانجليزية"
        Me.Chk307.UseVisualStyleBackColor = True
        '
        'TxtUrl
        '
        Me.TxtUrl.BackColor = System.Drawing.Color.White
        Me.TxtUrl.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtUrl.Location = New System.Drawing.Point(379, 134)
        Me.TxtUrl.Name = "TxtUrl"
        Me.TxtUrl.Size = New System.Drawing.Size(239, 24)
        Me.TxtUrl.TabIndex = 339
        Me.TxtUrl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chk306
        '
        Me.Chk306.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Chk306.Location = New System.Drawing.Point(480, 134)
        Me.Chk306.Name = "Chk306"
        Me.Chk306.Size = New System.Drawing.Size(265, 22)
        Me.Chk306.TabIndex = 338
        Me.Chk306.Text = "عنوان التحديثURL"
        Me.Chk306.UseVisualStyleBackColor = True
        '
        'Chk305
        '
        Me.Chk305.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Chk305.Location = New System.Drawing.Point(480, 109)
        Me.Chk305.Name = "Chk305"
        Me.Chk305.Size = New System.Drawing.Size(265, 22)
        Me.Chk305.TabIndex = 337
        Me.Chk305.Text = "حفظ تغيرات السند"
        Me.Chk305.UseVisualStyleBackColor = True
        '
        'Txt04
        '
        Me.Txt04.BackColor = System.Drawing.Color.White
        Me.Txt04.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt04.Location = New System.Drawing.Point(539, 82)
        Me.Txt04.Name = "Txt04"
        Me.Txt04.Size = New System.Drawing.Size(79, 24)
        Me.Txt04.TabIndex = 336
        Me.Txt04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chk304
        '
        Me.Chk304.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Chk304.Location = New System.Drawing.Point(576, 84)
        Me.Chk304.Name = "Chk304"
        Me.Chk304.Size = New System.Drawing.Size(169, 22)
        Me.Chk304.TabIndex = 335
        Me.Chk304.Text = "عدد الاسطربالجدول"
        Me.Chk304.UseVisualStyleBackColor = True
        '
        'Chk303
        '
        Me.Chk303.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Chk303.Location = New System.Drawing.Point(480, 59)
        Me.Chk303.Name = "Chk303"
        Me.Chk303.Size = New System.Drawing.Size(265, 22)
        Me.Chk303.TabIndex = 334
        Me.Chk303.Text = "ربط الضرائب بالاصناف تلقائيا"
        Me.Chk303.UseVisualStyleBackColor = True
        '
        'Chk302
        '
        Me.Chk302.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Chk302.Location = New System.Drawing.Point(480, 34)
        Me.Chk302.Name = "Chk302"
        Me.Chk302.Size = New System.Drawing.Size(265, 22)
        Me.Chk302.TabIndex = 333
        Me.Chk302.Text = "ضبط نسبة الشاشة الممتلئة"
        Me.Chk302.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button7.ImageIndex = 2
        Me.Button7.ImageList = Me.ImageList1
        Me.Button7.Location = New System.Drawing.Point(8, 425)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(108, 30)
        Me.Button7.TabIndex = 332
        Me.Button7.TabStop = False
        Me.Button7.Text = "خــروج"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button8.ImageKey = ChrW(&H202B) & "Aha-Soft-Large-Business-Card-file - نسخة.ico"
        Me.Button8.ImageList = Me.ImageList1
        Me.Button8.Location = New System.Drawing.Point(125, 425)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(125, 30)
        Me.Button8.TabIndex = 331
        Me.Button8.TabStop = False
        Me.Button8.Text = "حفــظ"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Chk301
        '
        Me.Chk301.BackColor = System.Drawing.Color.Transparent
        Me.Chk301.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Chk301.Location = New System.Drawing.Point(480, 9)
        Me.Chk301.Name = "Chk301"
        Me.Chk301.Size = New System.Drawing.Size(265, 22)
        Me.Chk301.TabIndex = 330
        Me.Chk301.Text = "مربع نص اسم المستخدم"
        Me.Chk301.UseVisualStyleBackColor = False
        '
        'TP4
        '
        Me.TP4.Controls.Add(Me.TxtNHeight)
        Me.TP4.Controls.Add(Me.TxtNWidth)
        Me.TP4.Controls.Add(Me.Label21)
        Me.TP4.Controls.Add(Me.BtnSelectItm)
        Me.TP4.Controls.Add(Me.TxtItmNo)
        Me.TP4.Controls.Add(Me.ChkItm)
        Me.TP4.Controls.Add(Me.Button9)
        Me.TP4.Controls.Add(Me.BtnPrvw)
        Me.TP4.Controls.Add(Me.LblInfo04)
        Me.TP4.Controls.Add(Me.PRG1)
        Me.TP4.Controls.Add(Me.BtnSaveAs)
        Me.TP4.Controls.Add(Me.BtnExit3)
        Me.TP4.Controls.Add(Me.BtnSave)
        Me.TP4.Controls.Add(Me.GRB0402)
        Me.TP4.Controls.Add(Me.GRB0401)
        Me.TP4.Controls.Add(Me.FLP4)
        Me.TP4.Location = New System.Drawing.Point(4, 22)
        Me.TP4.Name = "TP4"
        Me.TP4.Padding = New System.Windows.Forms.Padding(3)
        Me.TP4.Size = New System.Drawing.Size(750, 461)
        Me.TP4.TabIndex = 3
        Me.TP4.Text = "تصميم الباركود"
        Me.TP4.UseVisualStyleBackColor = True
        '
        'TxtNHeight
        '
        Me.TxtNHeight.BackColor = System.Drawing.Color.White
        Me.TxtNHeight.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtNHeight.Location = New System.Drawing.Point(6, 333)
        Me.TxtNHeight.Name = "TxtNHeight"
        Me.TxtNHeight.Size = New System.Drawing.Size(51, 24)
        Me.TxtNHeight.TabIndex = 368
        Me.TxtNHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtNWidth
        '
        Me.TxtNWidth.BackColor = System.Drawing.Color.White
        Me.TxtNWidth.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtNWidth.Location = New System.Drawing.Point(81, 333)
        Me.TxtNWidth.Name = "TxtNWidth"
        Me.TxtNWidth.Size = New System.Drawing.Size(51, 24)
        Me.TxtNWidth.TabIndex = 367
        Me.TxtNWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label21.Location = New System.Drawing.Point(139, 340)
        Me.Label21.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(146, 17)
        Me.Label21.TabIndex = 366
        Me.Label21.Text = "حجم الورقه/سم  عرض-طول"
        '
        'BtnSelectItm
        '
        Me.BtnSelectItm.AutoSize = True
        Me.BtnSelectItm.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnSelectItm.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnSelectItm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSelectItm.ImageIndex = 8
        Me.BtnSelectItm.ImageList = Me.ImageList1
        Me.BtnSelectItm.Location = New System.Drawing.Point(477, 333)
        Me.BtnSelectItm.Name = "BtnSelectItm"
        Me.BtnSelectItm.Size = New System.Drawing.Size(37, 34)
        Me.BtnSelectItm.TabIndex = 362
        Me.BtnSelectItm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelectItm.UseVisualStyleBackColor = False
        '
        'TxtItmNo
        '
        Me.TxtItmNo.BackColor = System.Drawing.Color.White
        Me.TxtItmNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtItmNo.Location = New System.Drawing.Point(515, 338)
        Me.TxtItmNo.Name = "TxtItmNo"
        Me.TxtItmNo.Size = New System.Drawing.Size(119, 24)
        Me.TxtItmNo.TabIndex = 361
        Me.TxtItmNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkItm
        '
        Me.ChkItm.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.ChkItm.Location = New System.Drawing.Point(635, 340)
        Me.ChkItm.Name = "ChkItm"
        Me.ChkItm.Size = New System.Drawing.Size(109, 22)
        Me.ChkItm.TabIndex = 118
        Me.ChkItm.Text = "اختر رقم الصنف"
        Me.ChkItm.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button9.ImageIndex = 7
        Me.Button9.ImageList = Me.ImageList1
        Me.Button9.Location = New System.Drawing.Point(289, 371)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(172, 30)
        Me.Button9.TabIndex = 117
        Me.Button9.Text = "طبــاعة"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button9.UseVisualStyleBackColor = False
        '
        'BtnPrvw
        '
        Me.BtnPrvw.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPrvw.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnPrvw.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPrvw.ImageIndex = 6
        Me.BtnPrvw.ImageList = Me.ImageList1
        Me.BtnPrvw.Location = New System.Drawing.Point(289, 335)
        Me.BtnPrvw.Name = "BtnPrvw"
        Me.BtnPrvw.Size = New System.Drawing.Size(172, 30)
        Me.BtnPrvw.TabIndex = 116
        Me.BtnPrvw.Text = "معاينة الطبــاعة"
        Me.BtnPrvw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrvw.UseVisualStyleBackColor = False
        '
        'LblInfo04
        '
        Me.LblInfo04.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo04.Location = New System.Drawing.Point(467, 302)
        Me.LblInfo04.Name = "LblInfo04"
        Me.LblInfo04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInfo04.Size = New System.Drawing.Size(280, 24)
        Me.LblInfo04.TabIndex = 115
        Me.LblInfo04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PRG1
        '
        Me.PRG1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.PRG1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PRG1.Location = New System.Drawing.Point(3, 440)
        Me.PRG1.Name = "PRG1"
        Me.PRG1.Size = New System.Drawing.Size(744, 18)
        Me.PRG1.TabIndex = 13
        '
        'BtnSaveAs
        '
        Me.BtnSaveAs.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnSaveAs.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnSaveAs.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSaveAs.ImageKey = "images18.jpg"
        Me.BtnSaveAs.ImageList = Me.ImageList1
        Me.BtnSaveAs.Location = New System.Drawing.Point(139, 299)
        Me.BtnSaveAs.Name = "BtnSaveAs"
        Me.BtnSaveAs.Size = New System.Drawing.Size(144, 30)
        Me.BtnSaveAs.TabIndex = 8
        Me.BtnSaveAs.Text = "حفظ باسم"
        Me.BtnSaveAs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSaveAs.UseVisualStyleBackColor = False
        '
        'BtnExit3
        '
        Me.BtnExit3.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnExit3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnExit3.Image = CType(resources.GetObject("BtnExit3.Image"), System.Drawing.Image)
        Me.BtnExit3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit3.Location = New System.Drawing.Point(7, 299)
        Me.BtnExit3.Name = "BtnExit3"
        Me.BtnExit3.Size = New System.Drawing.Size(126, 30)
        Me.BtnExit3.TabIndex = 7
        Me.BtnExit3.Text = "الغاء الامر"
        Me.BtnExit3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit3.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(289, 299)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(172, 30)
        Me.BtnSave.TabIndex = 6
        Me.BtnSave.Text = "حفظ التصميم"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'GRB0402
        '
        Me.GRB0402.Controls.Add(Me.GroupBox2)
        Me.GRB0402.Controls.Add(Me.Label11)
        Me.GRB0402.Controls.Add(Me.CmbInstPrnts)
        Me.GRB0402.Controls.Add(Me.Txt203)
        Me.GRB0402.Controls.Add(Me.Txt202)
        Me.GRB0402.Controls.Add(Me.Chk203)
        Me.GRB0402.Controls.Add(Me.Chk202)
        Me.GRB0402.Controls.Add(Me.Txt201)
        Me.GRB0402.Controls.Add(Me.Chk201)
        Me.GRB0402.Controls.Add(Me.N020304)
        Me.GRB0402.Controls.Add(Me.N020303)
        Me.GRB0402.Controls.Add(Me.N020302)
        Me.GRB0402.Controls.Add(Me.N020301)
        Me.GRB0402.Controls.Add(Me.N020204)
        Me.GRB0402.Controls.Add(Me.N020203)
        Me.GRB0402.Controls.Add(Me.N020202)
        Me.GRB0402.Controls.Add(Me.N020201)
        Me.GRB0402.Controls.Add(Me.N020104)
        Me.GRB0402.Controls.Add(Me.N020103)
        Me.GRB0402.Controls.Add(Me.N020102)
        Me.GRB0402.Controls.Add(Me.N020101)
        Me.GRB0402.Controls.Add(Me.FlowLayoutPanel1)
        Me.GRB0402.Location = New System.Drawing.Point(4, 36)
        Me.GRB0402.Name = "GRB0402"
        Me.GRB0402.Size = New System.Drawing.Size(370, 257)
        Me.GRB0402.TabIndex = 2
        Me.GRB0402.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CmbFontStyle)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.CmbFontName)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.CmbFontSize)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(6, 168)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(361, 55)
        Me.GroupBox2.TabIndex = 363
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "الخط"
        '
        'CmbFontStyle
        '
        Me.CmbFontStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFontStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.CmbFontStyle.FormattingEnabled = True
        Me.CmbFontStyle.Items.AddRange(New Object() {"Normal", "Bold", "Italic"})
        Me.CmbFontStyle.Location = New System.Drawing.Point(6, 27)
        Me.CmbFontStyle.Name = "CmbFontStyle"
        Me.CmbFontStyle.Size = New System.Drawing.Size(77, 24)
        Me.CmbFontStyle.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "التنسيق"
        '
        'CmbFontName
        '
        Me.CmbFontName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFontName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.CmbFontName.FormattingEnabled = True
        Me.CmbFontName.Location = New System.Drawing.Point(143, 26)
        Me.CmbFontName.Name = "CmbFontName"
        Me.CmbFontName.Size = New System.Drawing.Size(168, 24)
        Me.CmbFontName.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(261, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "نوع الخط"
        '
        'CmbFontSize
        '
        Me.CmbFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFontSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.CmbFontSize.FormattingEnabled = True
        Me.CmbFontSize.Items.AddRange(New Object() {"6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.CmbFontSize.Location = New System.Drawing.Point(84, 26)
        Me.CmbFontSize.Name = "CmbFontSize"
        Me.CmbFontSize.Size = New System.Drawing.Size(57, 24)
        Me.CmbFontSize.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(86, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "حجم الخط"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label11.Location = New System.Drawing.Point(258, 229)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 17)
        Me.Label11.TabIndex = 361
        Me.Label11.Text = "اختر التصميم الحالي "
        '
        'CmbInstPrnts
        '
        Me.CmbInstPrnts.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbInstPrnts.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbInstPrnts.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbInstPrnts.FormattingEnabled = True
        Me.CmbInstPrnts.Location = New System.Drawing.Point(6, 226)
        Me.CmbInstPrnts.Name = "CmbInstPrnts"
        Me.CmbInstPrnts.Size = New System.Drawing.Size(248, 24)
        Me.CmbInstPrnts.TabIndex = 362
        '
        'Txt203
        '
        Me.Txt203.BackColor = System.Drawing.Color.White
        Me.Txt203.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt203.Location = New System.Drawing.Point(226, 99)
        Me.Txt203.Name = "Txt203"
        Me.Txt203.Size = New System.Drawing.Size(119, 24)
        Me.Txt203.TabIndex = 360
        Me.Txt203.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt202
        '
        Me.Txt202.BackColor = System.Drawing.Color.White
        Me.Txt202.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt202.Location = New System.Drawing.Point(226, 73)
        Me.Txt202.Name = "Txt202"
        Me.Txt202.Size = New System.Drawing.Size(119, 24)
        Me.Txt202.TabIndex = 359
        Me.Txt202.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chk203
        '
        Me.Chk203.AutoSize = True
        Me.Chk203.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Chk203.Location = New System.Drawing.Point(351, 104)
        Me.Chk203.Name = "Chk203"
        Me.Chk203.Size = New System.Drawing.Size(15, 14)
        Me.Chk203.TabIndex = 358
        Me.Chk203.UseVisualStyleBackColor = True
        '
        'Chk202
        '
        Me.Chk202.AutoSize = True
        Me.Chk202.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Chk202.Location = New System.Drawing.Point(351, 78)
        Me.Chk202.Name = "Chk202"
        Me.Chk202.Size = New System.Drawing.Size(15, 14)
        Me.Chk202.TabIndex = 357
        Me.Chk202.UseVisualStyleBackColor = True
        '
        'Txt201
        '
        Me.Txt201.BackColor = System.Drawing.Color.White
        Me.Txt201.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt201.Location = New System.Drawing.Point(226, 46)
        Me.Txt201.Name = "Txt201"
        Me.Txt201.Size = New System.Drawing.Size(119, 24)
        Me.Txt201.TabIndex = 337
        Me.Txt201.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chk201
        '
        Me.Chk201.AutoSize = True
        Me.Chk201.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Chk201.Location = New System.Drawing.Point(351, 50)
        Me.Chk201.Name = "Chk201"
        Me.Chk201.Size = New System.Drawing.Size(15, 14)
        Me.Chk201.TabIndex = 10
        Me.Chk201.UseVisualStyleBackColor = True
        '
        'N020304
        '
        Me.N020304.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N020304.Location = New System.Drawing.Point(10, 97)
        Me.N020304.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N020304.Name = "N020304"
        Me.N020304.Size = New System.Drawing.Size(48, 24)
        Me.N020304.TabIndex = 356
        '
        'N020303
        '
        Me.N020303.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N020303.Location = New System.Drawing.Point(64, 97)
        Me.N020303.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N020303.Name = "N020303"
        Me.N020303.Size = New System.Drawing.Size(48, 24)
        Me.N020303.TabIndex = 355
        '
        'N020302
        '
        Me.N020302.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N020302.Location = New System.Drawing.Point(118, 97)
        Me.N020302.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N020302.Name = "N020302"
        Me.N020302.Size = New System.Drawing.Size(48, 24)
        Me.N020302.TabIndex = 354
        '
        'N020301
        '
        Me.N020301.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N020301.Location = New System.Drawing.Point(172, 97)
        Me.N020301.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N020301.Name = "N020301"
        Me.N020301.Size = New System.Drawing.Size(48, 24)
        Me.N020301.TabIndex = 353
        '
        'N020204
        '
        Me.N020204.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N020204.Location = New System.Drawing.Point(10, 71)
        Me.N020204.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N020204.Name = "N020204"
        Me.N020204.Size = New System.Drawing.Size(48, 24)
        Me.N020204.TabIndex = 350
        '
        'N020203
        '
        Me.N020203.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N020203.Location = New System.Drawing.Point(64, 71)
        Me.N020203.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N020203.Name = "N020203"
        Me.N020203.Size = New System.Drawing.Size(48, 24)
        Me.N020203.TabIndex = 349
        '
        'N020202
        '
        Me.N020202.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N020202.Location = New System.Drawing.Point(118, 71)
        Me.N020202.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N020202.Name = "N020202"
        Me.N020202.Size = New System.Drawing.Size(48, 24)
        Me.N020202.TabIndex = 348
        '
        'N020201
        '
        Me.N020201.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N020201.Location = New System.Drawing.Point(172, 71)
        Me.N020201.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N020201.Name = "N020201"
        Me.N020201.Size = New System.Drawing.Size(48, 24)
        Me.N020201.TabIndex = 347
        '
        'N020104
        '
        Me.N020104.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N020104.Location = New System.Drawing.Point(10, 45)
        Me.N020104.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N020104.Name = "N020104"
        Me.N020104.Size = New System.Drawing.Size(48, 24)
        Me.N020104.TabIndex = 345
        '
        'N020103
        '
        Me.N020103.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N020103.Location = New System.Drawing.Point(64, 45)
        Me.N020103.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N020103.Name = "N020103"
        Me.N020103.Size = New System.Drawing.Size(48, 24)
        Me.N020103.TabIndex = 344
        '
        'N020102
        '
        Me.N020102.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N020102.Location = New System.Drawing.Point(118, 45)
        Me.N020102.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N020102.Name = "N020102"
        Me.N020102.Size = New System.Drawing.Size(48, 24)
        Me.N020102.TabIndex = 343
        '
        'N020101
        '
        Me.N020101.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N020101.Location = New System.Drawing.Point(172, 45)
        Me.N020101.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N020101.Name = "N020101"
        Me.N020101.Size = New System.Drawing.Size(48, 24)
        Me.N020101.TabIndex = 342
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.FlowLayoutPanel1.Controls.Add(Me.Label28)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label29)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label30)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label31)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label32)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(364, 26)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(223, 4)
        Me.Label28.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(138, 18)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "البيـــــــان"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label29.Location = New System.Drawing.Point(169, 4)
        Me.Label29.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(48, 18)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "يسار"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label30.Location = New System.Drawing.Point(115, 4)
        Me.Label30.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 18)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "اعلي"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label31.Location = New System.Drawing.Point(61, 4)
        Me.Label31.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(48, 18)
        Me.Label31.TabIndex = 5
        Me.Label31.Text = "عرض"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label32.Location = New System.Drawing.Point(7, 4)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(48, 18)
        Me.Label32.TabIndex = 6
        Me.Label32.Text = "ارتفاع"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GRB0401
        '
        Me.GRB0401.Controls.Add(Me.N010101)
        Me.GRB0401.Controls.Add(Me.N010801)
        Me.GRB0401.Controls.Add(Me.N010701)
        Me.GRB0401.Controls.Add(Me.N010601)
        Me.GRB0401.Controls.Add(Me.N010501)
        Me.GRB0401.Controls.Add(Me.N010401)
        Me.GRB0401.Controls.Add(Me.N010301)
        Me.GRB0401.Controls.Add(Me.N010201)
        Me.GRB0401.Controls.Add(Me.Chk8)
        Me.GRB0401.Controls.Add(Me.Chk1)
        Me.GRB0401.Controls.Add(Me.Chk7)
        Me.GRB0401.Controls.Add(Me.N010804)
        Me.GRB0401.Controls.Add(Me.Chk6)
        Me.GRB0401.Controls.Add(Me.N010803)
        Me.GRB0401.Controls.Add(Me.Chk5)
        Me.GRB0401.Controls.Add(Me.N010802)
        Me.GRB0401.Controls.Add(Me.Chk4)
        Me.GRB0401.Controls.Add(Me.Chk3)
        Me.GRB0401.Controls.Add(Me.N010704)
        Me.GRB0401.Controls.Add(Me.Chk2)
        Me.GRB0401.Controls.Add(Me.N010703)
        Me.GRB0401.Controls.Add(Me.N010702)
        Me.GRB0401.Controls.Add(Me.N010604)
        Me.GRB0401.Controls.Add(Me.N010603)
        Me.GRB0401.Controls.Add(Me.N010602)
        Me.GRB0401.Controls.Add(Me.N010504)
        Me.GRB0401.Controls.Add(Me.N010503)
        Me.GRB0401.Controls.Add(Me.N010502)
        Me.GRB0401.Controls.Add(Me.N010404)
        Me.GRB0401.Controls.Add(Me.N010403)
        Me.GRB0401.Controls.Add(Me.N010402)
        Me.GRB0401.Controls.Add(Me.N010304)
        Me.GRB0401.Controls.Add(Me.N010303)
        Me.GRB0401.Controls.Add(Me.N010302)
        Me.GRB0401.Controls.Add(Me.N010204)
        Me.GRB0401.Controls.Add(Me.N010203)
        Me.GRB0401.Controls.Add(Me.N010202)
        Me.GRB0401.Controls.Add(Me.N010104)
        Me.GRB0401.Controls.Add(Me.N010103)
        Me.GRB0401.Controls.Add(Me.N010102)
        Me.GRB0401.Controls.Add(Me.FLP41)
        Me.GRB0401.Location = New System.Drawing.Point(377, 36)
        Me.GRB0401.Name = "GRB0401"
        Me.GRB0401.Size = New System.Drawing.Size(370, 257)
        Me.GRB0401.TabIndex = 1
        Me.GRB0401.TabStop = False
        '
        'N010101
        '
        Me.N010101.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010101.Location = New System.Drawing.Point(174, 45)
        Me.N010101.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010101.Name = "N010101"
        Me.N010101.Size = New System.Drawing.Size(48, 24)
        Me.N010101.TabIndex = 342
        '
        'N010801
        '
        Me.N010801.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010801.Location = New System.Drawing.Point(174, 227)
        Me.N010801.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010801.Name = "N010801"
        Me.N010801.Size = New System.Drawing.Size(48, 24)
        Me.N010801.TabIndex = 380
        '
        'N010701
        '
        Me.N010701.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010701.Location = New System.Drawing.Point(174, 201)
        Me.N010701.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010701.Name = "N010701"
        Me.N010701.Size = New System.Drawing.Size(48, 24)
        Me.N010701.TabIndex = 375
        '
        'N010601
        '
        Me.N010601.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010601.Location = New System.Drawing.Point(174, 175)
        Me.N010601.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010601.Name = "N010601"
        Me.N010601.Size = New System.Drawing.Size(48, 24)
        Me.N010601.TabIndex = 369
        '
        'N010501
        '
        Me.N010501.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010501.Location = New System.Drawing.Point(174, 149)
        Me.N010501.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010501.Name = "N010501"
        Me.N010501.Size = New System.Drawing.Size(48, 24)
        Me.N010501.TabIndex = 364
        '
        'N010401
        '
        Me.N010401.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010401.Location = New System.Drawing.Point(174, 123)
        Me.N010401.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010401.Name = "N010401"
        Me.N010401.Size = New System.Drawing.Size(48, 24)
        Me.N010401.TabIndex = 358
        '
        'N010301
        '
        Me.N010301.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010301.Location = New System.Drawing.Point(174, 97)
        Me.N010301.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010301.Name = "N010301"
        Me.N010301.Size = New System.Drawing.Size(48, 24)
        Me.N010301.TabIndex = 353
        '
        'N010201
        '
        Me.N010201.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010201.Location = New System.Drawing.Point(174, 71)
        Me.N010201.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010201.Name = "N010201"
        Me.N010201.Size = New System.Drawing.Size(48, 24)
        Me.N010201.TabIndex = 347
        '
        'Chk8
        '
        Me.Chk8.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Chk8.Location = New System.Drawing.Point(228, 227)
        Me.Chk8.Name = "Chk8"
        Me.Chk8.Size = New System.Drawing.Size(136, 22)
        Me.Chk8.TabIndex = 16
        Me.Chk8.Text = "البيان 3"
        Me.Chk8.UseVisualStyleBackColor = True
        '
        'Chk1
        '
        Me.Chk1.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Chk1.Location = New System.Drawing.Point(228, 48)
        Me.Chk1.Name = "Chk1"
        Me.Chk1.Size = New System.Drawing.Size(136, 22)
        Me.Chk1.TabIndex = 9
        Me.Chk1.Text = "رقم الصنف"
        Me.Chk1.UseVisualStyleBackColor = True
        '
        'Chk7
        '
        Me.Chk7.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Chk7.Location = New System.Drawing.Point(228, 201)
        Me.Chk7.Name = "Chk7"
        Me.Chk7.Size = New System.Drawing.Size(136, 22)
        Me.Chk7.TabIndex = 15
        Me.Chk7.Text = "الوحدة"
        Me.Chk7.UseVisualStyleBackColor = True
        '
        'N010804
        '
        Me.N010804.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010804.Location = New System.Drawing.Point(12, 227)
        Me.N010804.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010804.Name = "N010804"
        Me.N010804.Size = New System.Drawing.Size(48, 24)
        Me.N010804.TabIndex = 383
        '
        'Chk6
        '
        Me.Chk6.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Chk6.Location = New System.Drawing.Point(228, 175)
        Me.Chk6.Name = "Chk6"
        Me.Chk6.Size = New System.Drawing.Size(136, 22)
        Me.Chk6.TabIndex = 14
        Me.Chk6.Text = "السعر"
        Me.Chk6.UseVisualStyleBackColor = True
        '
        'N010803
        '
        Me.N010803.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010803.Location = New System.Drawing.Point(66, 227)
        Me.N010803.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010803.Name = "N010803"
        Me.N010803.Size = New System.Drawing.Size(48, 24)
        Me.N010803.TabIndex = 382
        '
        'Chk5
        '
        Me.Chk5.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Chk5.Location = New System.Drawing.Point(228, 149)
        Me.Chk5.Name = "Chk5"
        Me.Chk5.Size = New System.Drawing.Size(136, 22)
        Me.Chk5.TabIndex = 13
        Me.Chk5.Text = "اسم الصنف/2"
        Me.Chk5.UseVisualStyleBackColor = True
        '
        'N010802
        '
        Me.N010802.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010802.Location = New System.Drawing.Point(120, 227)
        Me.N010802.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010802.Name = "N010802"
        Me.N010802.Size = New System.Drawing.Size(48, 24)
        Me.N010802.TabIndex = 381
        '
        'Chk4
        '
        Me.Chk4.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Chk4.Location = New System.Drawing.Point(228, 123)
        Me.Chk4.Name = "Chk4"
        Me.Chk4.Size = New System.Drawing.Size(136, 22)
        Me.Chk4.TabIndex = 12
        Me.Chk4.Text = "اسم الصنف/1"
        Me.Chk4.UseVisualStyleBackColor = True
        '
        'Chk3
        '
        Me.Chk3.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Chk3.Location = New System.Drawing.Point(228, 100)
        Me.Chk3.Name = "Chk3"
        Me.Chk3.Size = New System.Drawing.Size(136, 22)
        Me.Chk3.TabIndex = 11
        Me.Chk3.Text = "المؤسسة"
        Me.Chk3.UseVisualStyleBackColor = True
        '
        'N010704
        '
        Me.N010704.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010704.Location = New System.Drawing.Point(12, 201)
        Me.N010704.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010704.Name = "N010704"
        Me.N010704.Size = New System.Drawing.Size(48, 24)
        Me.N010704.TabIndex = 378
        '
        'Chk2
        '
        Me.Chk2.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Chk2.Location = New System.Drawing.Point(228, 74)
        Me.Chk2.Name = "Chk2"
        Me.Chk2.Size = New System.Drawing.Size(136, 22)
        Me.Chk2.TabIndex = 10
        Me.Chk2.Text = "الباركـود"
        Me.Chk2.UseVisualStyleBackColor = True
        '
        'N010703
        '
        Me.N010703.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010703.Location = New System.Drawing.Point(66, 201)
        Me.N010703.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010703.Name = "N010703"
        Me.N010703.Size = New System.Drawing.Size(48, 24)
        Me.N010703.TabIndex = 377
        '
        'N010702
        '
        Me.N010702.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010702.Location = New System.Drawing.Point(120, 201)
        Me.N010702.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010702.Name = "N010702"
        Me.N010702.Size = New System.Drawing.Size(48, 24)
        Me.N010702.TabIndex = 376
        '
        'N010604
        '
        Me.N010604.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010604.Location = New System.Drawing.Point(12, 175)
        Me.N010604.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010604.Name = "N010604"
        Me.N010604.Size = New System.Drawing.Size(48, 24)
        Me.N010604.TabIndex = 372
        '
        'N010603
        '
        Me.N010603.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010603.Location = New System.Drawing.Point(66, 175)
        Me.N010603.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010603.Name = "N010603"
        Me.N010603.Size = New System.Drawing.Size(48, 24)
        Me.N010603.TabIndex = 371
        '
        'N010602
        '
        Me.N010602.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010602.Location = New System.Drawing.Point(120, 175)
        Me.N010602.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010602.Name = "N010602"
        Me.N010602.Size = New System.Drawing.Size(48, 24)
        Me.N010602.TabIndex = 370
        '
        'N010504
        '
        Me.N010504.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010504.Location = New System.Drawing.Point(12, 149)
        Me.N010504.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010504.Name = "N010504"
        Me.N010504.Size = New System.Drawing.Size(48, 24)
        Me.N010504.TabIndex = 367
        '
        'N010503
        '
        Me.N010503.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010503.Location = New System.Drawing.Point(66, 149)
        Me.N010503.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010503.Name = "N010503"
        Me.N010503.Size = New System.Drawing.Size(48, 24)
        Me.N010503.TabIndex = 366
        '
        'N010502
        '
        Me.N010502.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010502.Location = New System.Drawing.Point(120, 149)
        Me.N010502.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010502.Name = "N010502"
        Me.N010502.Size = New System.Drawing.Size(48, 24)
        Me.N010502.TabIndex = 365
        '
        'N010404
        '
        Me.N010404.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010404.Location = New System.Drawing.Point(12, 123)
        Me.N010404.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010404.Name = "N010404"
        Me.N010404.Size = New System.Drawing.Size(48, 24)
        Me.N010404.TabIndex = 361
        '
        'N010403
        '
        Me.N010403.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010403.Location = New System.Drawing.Point(66, 123)
        Me.N010403.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010403.Name = "N010403"
        Me.N010403.Size = New System.Drawing.Size(48, 24)
        Me.N010403.TabIndex = 360
        '
        'N010402
        '
        Me.N010402.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010402.Location = New System.Drawing.Point(120, 123)
        Me.N010402.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010402.Name = "N010402"
        Me.N010402.Size = New System.Drawing.Size(48, 24)
        Me.N010402.TabIndex = 359
        '
        'N010304
        '
        Me.N010304.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010304.Location = New System.Drawing.Point(12, 97)
        Me.N010304.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010304.Name = "N010304"
        Me.N010304.Size = New System.Drawing.Size(48, 24)
        Me.N010304.TabIndex = 356
        '
        'N010303
        '
        Me.N010303.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010303.Location = New System.Drawing.Point(66, 97)
        Me.N010303.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010303.Name = "N010303"
        Me.N010303.Size = New System.Drawing.Size(48, 24)
        Me.N010303.TabIndex = 355
        '
        'N010302
        '
        Me.N010302.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010302.Location = New System.Drawing.Point(120, 97)
        Me.N010302.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010302.Name = "N010302"
        Me.N010302.Size = New System.Drawing.Size(48, 24)
        Me.N010302.TabIndex = 354
        '
        'N010204
        '
        Me.N010204.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010204.Location = New System.Drawing.Point(12, 71)
        Me.N010204.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010204.Name = "N010204"
        Me.N010204.Size = New System.Drawing.Size(48, 24)
        Me.N010204.TabIndex = 350
        '
        'N010203
        '
        Me.N010203.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010203.Location = New System.Drawing.Point(66, 71)
        Me.N010203.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010203.Name = "N010203"
        Me.N010203.Size = New System.Drawing.Size(48, 24)
        Me.N010203.TabIndex = 349
        '
        'N010202
        '
        Me.N010202.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010202.Location = New System.Drawing.Point(120, 71)
        Me.N010202.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010202.Name = "N010202"
        Me.N010202.Size = New System.Drawing.Size(48, 24)
        Me.N010202.TabIndex = 348
        '
        'N010104
        '
        Me.N010104.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010104.Location = New System.Drawing.Point(12, 45)
        Me.N010104.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010104.Name = "N010104"
        Me.N010104.Size = New System.Drawing.Size(48, 24)
        Me.N010104.TabIndex = 345
        '
        'N010103
        '
        Me.N010103.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010103.Location = New System.Drawing.Point(66, 45)
        Me.N010103.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010103.Name = "N010103"
        Me.N010103.Size = New System.Drawing.Size(48, 24)
        Me.N010103.TabIndex = 344
        '
        'N010102
        '
        Me.N010102.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.N010102.Location = New System.Drawing.Point(120, 45)
        Me.N010102.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.N010102.Name = "N010102"
        Me.N010102.Size = New System.Drawing.Size(48, 24)
        Me.N010102.TabIndex = 343
        '
        'FLP41
        '
        Me.FLP41.BackColor = System.Drawing.Color.LightSteelBlue
        Me.FLP41.Controls.Add(Me.Label6)
        Me.FLP41.Controls.Add(Me.Label7)
        Me.FLP41.Controls.Add(Me.Label8)
        Me.FLP41.Controls.Add(Me.Label9)
        Me.FLP41.Controls.Add(Me.Label10)
        Me.FLP41.Dock = System.Windows.Forms.DockStyle.Top
        Me.FLP41.Location = New System.Drawing.Point(3, 16)
        Me.FLP41.Name = "FLP41"
        Me.FLP41.Size = New System.Drawing.Size(364, 26)
        Me.FLP41.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(225, 4)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 18)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "البيـــــــان"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label7.Location = New System.Drawing.Point(171, 4)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 18)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "يسار"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label8.Location = New System.Drawing.Point(117, 4)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 18)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "اعلي"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label9.Location = New System.Drawing.Point(63, 4)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 18)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "عرض"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label10.Location = New System.Drawing.Point(9, 4)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 18)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "ارتفاع"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FLP4
        '
        Me.FLP4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.FLP4.Controls.Add(Me.Label5)
        Me.FLP4.Controls.Add(Me.CmbBrcList)
        Me.FLP4.Dock = System.Windows.Forms.DockStyle.Top
        Me.FLP4.Location = New System.Drawing.Point(3, 3)
        Me.FLP4.Name = "FLP4"
        Me.FLP4.Size = New System.Drawing.Size(744, 30)
        Me.FLP4.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label5.Location = New System.Drawing.Point(632, 5)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 25)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "اختر التصميم الحالي "
        '
        'CmbBrcList
        '
        Me.CmbBrcList.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbBrcList.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbBrcList.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbBrcList.FormattingEnabled = True
        Me.CmbBrcList.Location = New System.Drawing.Point(338, 3)
        Me.CmbBrcList.Name = "CmbBrcList"
        Me.CmbBrcList.Size = New System.Drawing.Size(288, 24)
        Me.CmbBrcList.TabIndex = 109
        '
        'TP5
        '
        Me.TP5.Controls.Add(Me.LblInfo05)
        Me.TP5.Controls.Add(Me.GRB0502)
        Me.TP5.Controls.Add(Me.FLP51)
        Me.TP5.Controls.Add(Me.Btn05Exit)
        Me.TP5.Controls.Add(Me.Btn05ReprsSave)
        Me.TP5.Controls.Add(Me.GRB0501)
        Me.TP5.Location = New System.Drawing.Point(4, 22)
        Me.TP5.Name = "TP5"
        Me.TP5.Padding = New System.Windows.Forms.Padding(3)
        Me.TP5.Size = New System.Drawing.Size(750, 461)
        Me.TP5.TabIndex = 4
        Me.TP5.Text = "اعمار الديون "
        Me.TP5.UseVisualStyleBackColor = True
        '
        'LblInfo05
        '
        Me.LblInfo05.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo05.Location = New System.Drawing.Point(316, 415)
        Me.LblInfo05.Name = "LblInfo05"
        Me.LblInfo05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInfo05.Size = New System.Drawing.Size(428, 24)
        Me.LblInfo05.TabIndex = 398
        Me.LblInfo05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GRB0502
        '
        Me.GRB0502.Controls.Add(Me.MSK1202)
        Me.GRB0502.Controls.Add(Me.MSK1201)
        Me.GRB0502.Controls.Add(Me.MSK1102)
        Me.GRB0502.Controls.Add(Me.MSK1101)
        Me.GRB0502.Controls.Add(Me.MSK1002)
        Me.GRB0502.Controls.Add(Me.MSK1001)
        Me.GRB0502.Controls.Add(Me.MSK0902)
        Me.GRB0502.Controls.Add(Me.MSK0901)
        Me.GRB0502.Controls.Add(Me.MSK0802)
        Me.GRB0502.Controls.Add(Me.MSK0801)
        Me.GRB0502.Controls.Add(Me.MSK0702)
        Me.GRB0502.Controls.Add(Me.MSK0701)
        Me.GRB0502.Controls.Add(Me.MSK0602)
        Me.GRB0502.Controls.Add(Me.MSK0601)
        Me.GRB0502.Controls.Add(Me.MSK0502)
        Me.GRB0502.Controls.Add(Me.MSK0501)
        Me.GRB0502.Controls.Add(Me.MSK0402)
        Me.GRB0502.Controls.Add(Me.MSK0401)
        Me.GRB0502.Controls.Add(Me.MSK0302)
        Me.GRB0502.Controls.Add(Me.MSK0301)
        Me.GRB0502.Controls.Add(Me.MSK0202)
        Me.GRB0502.Controls.Add(Me.MSK0201)
        Me.GRB0502.Controls.Add(Me.MSK0102)
        Me.GRB0502.Controls.Add(Me.MSK0101)
        Me.GRB0502.Controls.Add(Me.Chk02)
        Me.GRB0502.Controls.Add(Me.Label0212)
        Me.GRB0502.Controls.Add(Me.Label0211)
        Me.GRB0502.Controls.Add(Me.Label0210)
        Me.GRB0502.Controls.Add(Me.Label0209)
        Me.GRB0502.Controls.Add(Me.Label0208)
        Me.GRB0502.Controls.Add(Me.Label0207)
        Me.GRB0502.Controls.Add(Me.Label0206)
        Me.GRB0502.Controls.Add(Me.Label0205)
        Me.GRB0502.Controls.Add(Me.Label0204)
        Me.GRB0502.Controls.Add(Me.Label0203)
        Me.GRB0502.Controls.Add(Me.Label0202)
        Me.GRB0502.Controls.Add(Me.Label0201)
        Me.GRB0502.Controls.Add(Me.FlowLayoutPanel2)
        Me.GRB0502.Location = New System.Drawing.Point(5, 29)
        Me.GRB0502.Name = "GRB0502"
        Me.GRB0502.Size = New System.Drawing.Size(370, 380)
        Me.GRB0502.TabIndex = 397
        Me.GRB0502.TabStop = False
        '
        'MSK1202
        '
        Me.MSK1202.Location = New System.Drawing.Point(46, 331)
        Me.MSK1202.Mask = "00 /00 /0000"
        Me.MSK1202.Name = "MSK1202"
        Me.MSK1202.Size = New System.Drawing.Size(81, 20)
        Me.MSK1202.TabIndex = 420
        Me.MSK1202.ValidatingType = GetType(Date)
        '
        'MSK1201
        '
        Me.MSK1201.Location = New System.Drawing.Point(141, 331)
        Me.MSK1201.Mask = "00 /00 /0000"
        Me.MSK1201.Name = "MSK1201"
        Me.MSK1201.Size = New System.Drawing.Size(81, 20)
        Me.MSK1201.TabIndex = 419
        Me.MSK1201.ValidatingType = GetType(Date)
        '
        'MSK1102
        '
        Me.MSK1102.Location = New System.Drawing.Point(46, 306)
        Me.MSK1102.Mask = "00 /00 /0000"
        Me.MSK1102.Name = "MSK1102"
        Me.MSK1102.Size = New System.Drawing.Size(81, 20)
        Me.MSK1102.TabIndex = 418
        Me.MSK1102.ValidatingType = GetType(Date)
        '
        'MSK1101
        '
        Me.MSK1101.Location = New System.Drawing.Point(141, 306)
        Me.MSK1101.Mask = "00 /00 /0000"
        Me.MSK1101.Name = "MSK1101"
        Me.MSK1101.Size = New System.Drawing.Size(81, 20)
        Me.MSK1101.TabIndex = 417
        Me.MSK1101.ValidatingType = GetType(Date)
        '
        'MSK1002
        '
        Me.MSK1002.Location = New System.Drawing.Point(46, 282)
        Me.MSK1002.Mask = "00 /00 /0000"
        Me.MSK1002.Name = "MSK1002"
        Me.MSK1002.Size = New System.Drawing.Size(81, 20)
        Me.MSK1002.TabIndex = 416
        Me.MSK1002.ValidatingType = GetType(Date)
        '
        'MSK1001
        '
        Me.MSK1001.Location = New System.Drawing.Point(141, 282)
        Me.MSK1001.Mask = "00 /00 /0000"
        Me.MSK1001.Name = "MSK1001"
        Me.MSK1001.Size = New System.Drawing.Size(81, 20)
        Me.MSK1001.TabIndex = 415
        Me.MSK1001.ValidatingType = GetType(Date)
        '
        'MSK0902
        '
        Me.MSK0902.Location = New System.Drawing.Point(46, 257)
        Me.MSK0902.Mask = "00 /00 /0000"
        Me.MSK0902.Name = "MSK0902"
        Me.MSK0902.Size = New System.Drawing.Size(81, 20)
        Me.MSK0902.TabIndex = 414
        Me.MSK0902.ValidatingType = GetType(Date)
        '
        'MSK0901
        '
        Me.MSK0901.Location = New System.Drawing.Point(141, 257)
        Me.MSK0901.Mask = "00 /00 /0000"
        Me.MSK0901.Name = "MSK0901"
        Me.MSK0901.Size = New System.Drawing.Size(81, 20)
        Me.MSK0901.TabIndex = 413
        Me.MSK0901.ValidatingType = GetType(Date)
        '
        'MSK0802
        '
        Me.MSK0802.Location = New System.Drawing.Point(46, 231)
        Me.MSK0802.Mask = "00 /00 /0000"
        Me.MSK0802.Name = "MSK0802"
    End Sub

End Class
