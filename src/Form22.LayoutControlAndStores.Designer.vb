Partial Class Form22
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.Chk0034.Name = "Chk0034"
        Me.Chk0034.Size = New System.Drawing.Size(15, 14)
        Me.Chk0034.TabIndex = 157
        Me.Chk0034.UseVisualStyleBackColor = True
        '
        'Chk0033
        '
        Me.Chk0033.AutoSize = True
        Me.Chk0033.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0033.Location = New System.Drawing.Point(100, 126)
        Me.Chk0033.Name = "Chk0033"
        Me.Chk0033.Size = New System.Drawing.Size(15, 14)
        Me.Chk0033.TabIndex = 156
        Me.Chk0033.UseVisualStyleBackColor = True
        '
        'Chk0032
        '
        Me.Chk0032.AutoSize = True
        Me.Chk0032.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0032.Location = New System.Drawing.Point(151, 126)
        Me.Chk0032.Name = "Chk0032"
        Me.Chk0032.Size = New System.Drawing.Size(15, 14)
        Me.Chk0032.TabIndex = 155
        Me.Chk0032.UseVisualStyleBackColor = True
        '
        'Chk0031
        '
        Me.Chk0031.AutoSize = True
        Me.Chk0031.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0031.Location = New System.Drawing.Point(202, 126)
        Me.Chk0031.Name = "Chk0031"
        Me.Chk0031.Size = New System.Drawing.Size(15, 14)
        Me.Chk0031.TabIndex = 154
        Me.Chk0031.UseVisualStyleBackColor = True
        '
        'Chk0030
        '
        Me.Chk0030.AutoSize = True
        Me.Chk0030.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0030.Location = New System.Drawing.Point(253, 126)
        Me.Chk0030.Name = "Chk0030"
        Me.Chk0030.Size = New System.Drawing.Size(15, 14)
        Me.Chk0030.TabIndex = 153
        Me.Chk0030.UseVisualStyleBackColor = True
        '
        'Chk0029
        '
        Me.Chk0029.AutoSize = True
        Me.Chk0029.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0029.Location = New System.Drawing.Point(304, 126)
        Me.Chk0029.Name = "Chk0029"
        Me.Chk0029.Size = New System.Drawing.Size(15, 14)
        Me.Chk0029.TabIndex = 152
        Me.Chk0029.UseVisualStyleBackColor = True
        '
        'Chk0028
        '
        Me.Chk0028.AutoSize = True
        Me.Chk0028.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0028.Location = New System.Drawing.Point(355, 126)
        Me.Chk0028.Name = "Chk0028"
        Me.Chk0028.Size = New System.Drawing.Size(15, 14)
        Me.Chk0028.TabIndex = 151
        Me.Chk0028.UseVisualStyleBackColor = True
        '
        'Chk0004
        '
        Me.Chk0004.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0004.Location = New System.Drawing.Point(379, 121)
        Me.Chk0004.Name = "Chk0004"
        Me.Chk0004.Size = New System.Drawing.Size(200, 22)
        Me.Chk0004.TabIndex = 150
        Me.Chk0004.Text = "تاسيس بيانات البائعين"
        Me.Chk0004.UseVisualStyleBackColor = True
        '
        'Chk0027
        '
        Me.Chk0027.AutoSize = True
        Me.Chk0027.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0027.Location = New System.Drawing.Point(49, 98)
        Me.Chk0027.Name = "Chk0027"
        Me.Chk0027.Size = New System.Drawing.Size(15, 14)
        Me.Chk0027.TabIndex = 149
        Me.Chk0027.UseVisualStyleBackColor = True
        '
        'Chk0026
        '
        Me.Chk0026.AutoSize = True
        Me.Chk0026.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0026.Location = New System.Drawing.Point(100, 98)
        Me.Chk0026.Name = "Chk0026"
        Me.Chk0026.Size = New System.Drawing.Size(15, 14)
        Me.Chk0026.TabIndex = 148
        Me.Chk0026.UseVisualStyleBackColor = True
        '
        'Chk0025
        '
        Me.Chk0025.AutoSize = True
        Me.Chk0025.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0025.Location = New System.Drawing.Point(151, 98)
        Me.Chk0025.Name = "Chk0025"
        Me.Chk0025.Size = New System.Drawing.Size(15, 14)
        Me.Chk0025.TabIndex = 147
        Me.Chk0025.UseVisualStyleBackColor = True
        '
        'Chk0024
        '
        Me.Chk0024.AutoSize = True
        Me.Chk0024.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0024.Location = New System.Drawing.Point(202, 98)
        Me.Chk0024.Name = "Chk0024"
        Me.Chk0024.Size = New System.Drawing.Size(15, 14)
        Me.Chk0024.TabIndex = 146
        Me.Chk0024.UseVisualStyleBackColor = True
        '
        'Chk0023
        '
        Me.Chk0023.AutoSize = True
        Me.Chk0023.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0023.Location = New System.Drawing.Point(253, 98)
        Me.Chk0023.Name = "Chk0023"
        Me.Chk0023.Size = New System.Drawing.Size(15, 14)
        Me.Chk0023.TabIndex = 145
        Me.Chk0023.UseVisualStyleBackColor = True
        '
        'Chk0022
        '
        Me.Chk0022.AutoSize = True
        Me.Chk0022.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0022.Location = New System.Drawing.Point(304, 98)
        Me.Chk0022.Name = "Chk0022"
        Me.Chk0022.Size = New System.Drawing.Size(15, 14)
        Me.Chk0022.TabIndex = 144
        Me.Chk0022.UseVisualStyleBackColor = True
        '
        'Chk0021
        '
        Me.Chk0021.AutoSize = True
        Me.Chk0021.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0021.Location = New System.Drawing.Point(355, 98)
        Me.Chk0021.Name = "Chk0021"
        Me.Chk0021.Size = New System.Drawing.Size(15, 14)
        Me.Chk0021.TabIndex = 143
        Me.Chk0021.UseVisualStyleBackColor = True
        '
        'Chk0003
        '
        Me.Chk0003.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0003.Location = New System.Drawing.Point(379, 93)
        Me.Chk0003.Name = "Chk0003"
        Me.Chk0003.Size = New System.Drawing.Size(200, 22)
        Me.Chk0003.TabIndex = 142
        Me.Chk0003.Text = "تاسيس بيانات المستودعات"
        Me.Chk0003.UseVisualStyleBackColor = True
        '
        'Chk0020
        '
        Me.Chk0020.AutoSize = True
        Me.Chk0020.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0020.Location = New System.Drawing.Point(49, 70)
        Me.Chk0020.Name = "Chk0020"
        Me.Chk0020.Size = New System.Drawing.Size(15, 14)
        Me.Chk0020.TabIndex = 141
        Me.Chk0020.UseVisualStyleBackColor = True
        '
        'Chk0019
        '
        Me.Chk0019.AutoSize = True
        Me.Chk0019.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0019.Location = New System.Drawing.Point(100, 70)
        Me.Chk0019.Name = "Chk0019"
        Me.Chk0019.Size = New System.Drawing.Size(15, 14)
        Me.Chk0019.TabIndex = 140
        Me.Chk0019.UseVisualStyleBackColor = True
        '
        'Chk0018
        '
        Me.Chk0018.AutoSize = True
        Me.Chk0018.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0018.Location = New System.Drawing.Point(151, 70)
        Me.Chk0018.Name = "Chk0018"
        Me.Chk0018.Size = New System.Drawing.Size(15, 14)
        Me.Chk0018.TabIndex = 139
        Me.Chk0018.UseVisualStyleBackColor = True
        '
        'Chk0017
        '
        Me.Chk0017.AutoSize = True
        Me.Chk0017.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0017.Location = New System.Drawing.Point(202, 70)
        Me.Chk0017.Name = "Chk0017"
        Me.Chk0017.Size = New System.Drawing.Size(15, 14)
        Me.Chk0017.TabIndex = 138
        Me.Chk0017.UseVisualStyleBackColor = True
        '
        'Chk0016
        '
        Me.Chk0016.AutoSize = True
        Me.Chk0016.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0016.Location = New System.Drawing.Point(253, 70)
        Me.Chk0016.Name = "Chk0016"
        Me.Chk0016.Size = New System.Drawing.Size(15, 14)
        Me.Chk0016.TabIndex = 137
        Me.Chk0016.UseVisualStyleBackColor = True
        '
        'Chk0015
        '
        Me.Chk0015.AutoSize = True
        Me.Chk0015.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0015.Location = New System.Drawing.Point(304, 70)
        Me.Chk0015.Name = "Chk0015"
        Me.Chk0015.Size = New System.Drawing.Size(15, 14)
        Me.Chk0015.TabIndex = 136
        Me.Chk0015.UseVisualStyleBackColor = True
        '
        'Chk0014
        '
        Me.Chk0014.AutoSize = True
        Me.Chk0014.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0014.Location = New System.Drawing.Point(355, 70)
        Me.Chk0014.Name = "Chk0014"
        Me.Chk0014.Size = New System.Drawing.Size(15, 14)
        Me.Chk0014.TabIndex = 135
        Me.Chk0014.UseVisualStyleBackColor = True
        '
        'Chk0002
        '
        Me.Chk0002.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0002.Location = New System.Drawing.Point(379, 65)
        Me.Chk0002.Name = "Chk0002"
        Me.Chk0002.Size = New System.Drawing.Size(200, 22)
        Me.Chk0002.TabIndex = 134
        Me.Chk0002.Text = "تاسيس بيانات الفروع"
        Me.Chk0002.UseVisualStyleBackColor = True
        '
        'Chk0013
        '
        Me.Chk0013.AutoSize = True
        Me.Chk0013.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0013.Location = New System.Drawing.Point(49, 42)
        Me.Chk0013.Name = "Chk0013"
        Me.Chk0013.Size = New System.Drawing.Size(15, 14)
        Me.Chk0013.TabIndex = 133
        Me.Chk0013.UseVisualStyleBackColor = True
        '
        'Chk0012
        '
        Me.Chk0012.AutoSize = True
        Me.Chk0012.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0012.Location = New System.Drawing.Point(100, 42)
        Me.Chk0012.Name = "Chk0012"
        Me.Chk0012.Size = New System.Drawing.Size(15, 14)
        Me.Chk0012.TabIndex = 132
        Me.Chk0012.UseVisualStyleBackColor = True
        '
        'Chk0011
        '
        Me.Chk0011.AutoSize = True
        Me.Chk0011.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0011.Location = New System.Drawing.Point(151, 42)
        Me.Chk0011.Name = "Chk0011"
        Me.Chk0011.Size = New System.Drawing.Size(15, 14)
        Me.Chk0011.TabIndex = 131
        Me.Chk0011.UseVisualStyleBackColor = True
        '
        'Chk0010
        '
        Me.Chk0010.AutoSize = True
        Me.Chk0010.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0010.Location = New System.Drawing.Point(202, 42)
        Me.Chk0010.Name = "Chk0010"
        Me.Chk0010.Size = New System.Drawing.Size(15, 14)
        Me.Chk0010.TabIndex = 130
        Me.Chk0010.UseVisualStyleBackColor = True
        '
        'Chk0009
        '
        Me.Chk0009.AutoSize = True
        Me.Chk0009.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0009.Location = New System.Drawing.Point(253, 42)
        Me.Chk0009.Name = "Chk0009"
        Me.Chk0009.Size = New System.Drawing.Size(15, 14)
        Me.Chk0009.TabIndex = 129
        Me.Chk0009.UseVisualStyleBackColor = True
        '
        'Chk0008
        '
        Me.Chk0008.AutoSize = True
        Me.Chk0008.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0008.Location = New System.Drawing.Point(304, 42)
        Me.Chk0008.Name = "Chk0008"
        Me.Chk0008.Size = New System.Drawing.Size(15, 14)
        Me.Chk0008.TabIndex = 128
        Me.Chk0008.UseVisualStyleBackColor = True
        '
        'Chk0007
        '
        Me.Chk0007.AutoSize = True
        Me.Chk0007.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0007.Location = New System.Drawing.Point(355, 42)
        Me.Chk0007.Name = "Chk0007"
        Me.Chk0007.Size = New System.Drawing.Size(15, 14)
        Me.Chk0007.TabIndex = 127
        Me.Chk0007.UseVisualStyleBackColor = True
        '
        'Chk0001
        '
        Me.Chk0001.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0001.Location = New System.Drawing.Point(379, 37)
        Me.Chk0001.Name = "Chk0001"
        Me.Chk0001.Size = New System.Drawing.Size(200, 22)
        Me.Chk0001.TabIndex = 126
        Me.Chk0001.Text = "تاسيس بيانات المؤسسة"
        Me.Chk0001.UseVisualStyleBackColor = True
        '
        'FLP1
        '
        Me.FLP1.BackColor = System.Drawing.Color.SkyBlue
        Me.FLP1.Controls.Add(Me.Label2)
        Me.FLP1.Controls.Add(Me.Label4)
        Me.FLP1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FLP1.Location = New System.Drawing.Point(3, 3)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FLP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLP1.Size = New System.Drawing.Size(579, 26)
        Me.FLP1.TabIndex = 125
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(376, 3)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 20)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "     البيـــــــــــــان     "
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label4.Location = New System.Drawing.Point(6, 3)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(370, 20)
        Me.Label4.TabIndex = 127
        Me.Label4.Text = "عـام  |  اضافة  |  تعديل  |  حذف  |  عرض  |  حفظ  |  طباعة "
        '
        'ChkAll4
        '
        Me.ChkAll4.AutoSize = True
        Me.ChkAll4.BackColor = System.Drawing.Color.PowderBlue
        Me.ChkAll4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ChkAll4.Location = New System.Drawing.Point(558, 504)
        Me.ChkAll4.Name = "ChkAll4"
        Me.ChkAll4.Size = New System.Drawing.Size(39, 21)
        Me.ChkAll4.TabIndex = 121
        Me.ChkAll4.Text = "All"
        Me.ChkAll4.UseVisualStyleBackColor = False
        '
        'BtnSave00
        '
        Me.BtnSave00.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnSave00.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSave00.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnSave00.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave00.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave00.ImageIndex = 0
        Me.BtnSave00.Location = New System.Drawing.Point(92, 498)
        Me.BtnSave00.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BtnSave00.Name = "BtnSave00"
        Me.BtnSave00.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnSave00.Size = New System.Drawing.Size(148, 30)
        Me.BtnSave00.TabIndex = 119
        Me.BtnSave00.Text = "حفــظ"
        Me.BtnSave00.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnSave00.UseVisualStyleBackColor = False
        '
        'BtnExit00
        '
        Me.BtnExit00.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnExit00.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnExit00.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit00.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit00.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit00.ImageIndex = 0
        Me.BtnExit00.Location = New System.Drawing.Point(4, 498)
        Me.BtnExit00.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BtnExit00.Name = "BtnExit00"
        Me.BtnExit00.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnExit00.Size = New System.Drawing.Size(82, 30)
        Me.BtnExit00.TabIndex = 118
        Me.BtnExit00.Text = "خــروج"
        Me.BtnExit00.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnExit00.UseVisualStyleBackColor = False
        '
        'BrnSelAll00
        '
        Me.BrnSelAll00.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BrnSelAll00.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BrnSelAll00.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BrnSelAll00.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BrnSelAll00.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BrnSelAll00.ImageIndex = 0
        Me.BrnSelAll00.Location = New System.Drawing.Point(444, 499)
        Me.BrnSelAll00.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BrnSelAll00.Name = "BrnSelAll00"
        Me.BrnSelAll00.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BrnSelAll00.Size = New System.Drawing.Size(111, 30)
        Me.BrnSelAll00.TabIndex = 117
        Me.BrnSelAll00.Text = "اختيار الجميع"
        Me.BrnSelAll00.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BrnSelAll00.UseVisualStyleBackColor = False
        '
        'BrnResSel00
        '
        Me.BrnResSel00.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BrnResSel00.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BrnResSel00.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BrnResSel00.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BrnResSel00.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BrnResSel00.ImageIndex = 0
        Me.BrnResSel00.Location = New System.Drawing.Point(341, 499)
        Me.BrnResSel00.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BrnResSel00.Name = "BrnResSel00"
        Me.BrnResSel00.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BrnResSel00.Size = New System.Drawing.Size(104, 30)
        Me.BrnResSel00.TabIndex = 116
        Me.BrnResSel00.Text = "عكس الاختيار"
        Me.BrnResSel00.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BrnResSel00.UseVisualStyleBackColor = False
        '
        'LblLocName
        '
        Me.LblLocName.BackColor = System.Drawing.Color.LightBlue
        Me.LblLocName.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LblLocName.Location = New System.Drawing.Point(120, 50)
        Me.LblLocName.Name = "LblLocName"
        Me.LblLocName.Size = New System.Drawing.Size(369, 22)
        Me.LblLocName.TabIndex = 121
        Me.LblLocName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblUser
        '
        Me.LblUser.BackColor = System.Drawing.Color.LightBlue
        Me.LblUser.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LblUser.Location = New System.Drawing.Point(4, 50)
        Me.LblUser.Name = "LblUser"
        Me.LblUser.Size = New System.Drawing.Size(115, 22)
        Me.LblUser.TabIndex = 122
        Me.LblUser.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GRB6
        '
        Me.GRB6.Controls.Add(Me.ChkAll6)
        Me.GRB6.Controls.Add(Me.BtnSave04)
        Me.GRB6.Controls.Add(Me.BtnExit04)
        Me.GRB6.Controls.Add(Me.BrnSelAll04)
        Me.GRB6.Controls.Add(Me.BrnResSel04)
        Me.GRB6.Controls.Add(Me.TabCtrl06)
        Me.GRB6.Location = New System.Drawing.Point(23, 79)
        Me.GRB6.Name = "GRB6"
        Me.GRB6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB6.Size = New System.Drawing.Size(601, 535)
        Me.GRB6.TabIndex = 127
        Me.GRB6.TabStop = False
        '
        'ChkAll6
        '
        Me.ChkAll6.AutoSize = True
        Me.ChkAll6.BackColor = System.Drawing.Color.PowderBlue
        Me.ChkAll6.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ChkAll6.Location = New System.Drawing.Point(553, 502)
        Me.ChkAll6.Name = "ChkAll6"
        Me.ChkAll6.Size = New System.Drawing.Size(39, 21)
        Me.ChkAll6.TabIndex = 120
        Me.ChkAll6.Text = "All"
        Me.ChkAll6.UseVisualStyleBackColor = False
        '
        'BtnSave04
        '
        Me.BtnSave04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnSave04.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSave04.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnSave04.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave04.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave04.ImageIndex = 0
        Me.BtnSave04.Location = New System.Drawing.Point(92, 498)
        Me.BtnSave04.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BtnSave04.Name = "BtnSave04"
        Me.BtnSave04.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnSave04.Size = New System.Drawing.Size(148, 30)
        Me.BtnSave04.TabIndex = 119
        Me.BtnSave04.Text = "حفــظ"
        Me.BtnSave04.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnSave04.UseVisualStyleBackColor = False
        '
        'BtnExit04
        '
        Me.BtnExit04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnExit04.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnExit04.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit04.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit04.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit04.ImageIndex = 0
        Me.BtnExit04.Location = New System.Drawing.Point(4, 498)
        Me.BtnExit04.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BtnExit04.Name = "BtnExit04"
        Me.BtnExit04.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnExit04.Size = New System.Drawing.Size(82, 30)
        Me.BtnExit04.TabIndex = 118
        Me.BtnExit04.Text = "خــروج"
        Me.BtnExit04.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnExit04.UseVisualStyleBackColor = False
        '
        'BrnSelAll04
        '
        Me.BrnSelAll04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BrnSelAll04.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BrnSelAll04.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BrnSelAll04.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BrnSelAll04.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BrnSelAll04.ImageIndex = 0
        Me.BrnSelAll04.Location = New System.Drawing.Point(438, 499)
        Me.BrnSelAll04.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BrnSelAll04.Name = "BrnSelAll04"
        Me.BrnSelAll04.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BrnSelAll04.Size = New System.Drawing.Size(111, 25)
        Me.BrnSelAll04.TabIndex = 117
        Me.BrnSelAll04.Text = "اختيار الجميع"
        Me.BrnSelAll04.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BrnSelAll04.UseVisualStyleBackColor = False
        '
        'BrnResSel04
        '
        Me.BrnResSel04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BrnResSel04.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BrnResSel04.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BrnResSel04.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BrnResSel04.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BrnResSel04.ImageIndex = 0
        Me.BrnResSel04.Location = New System.Drawing.Point(335, 499)
        Me.BrnResSel04.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BrnResSel04.Name = "BrnResSel04"
        Me.BrnResSel04.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BrnResSel04.Size = New System.Drawing.Size(104, 25)
        Me.BrnResSel04.TabIndex = 116
        Me.BrnResSel04.Text = "عكس الاختيار"
        Me.BrnResSel04.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BrnResSel04.UseVisualStyleBackColor = False
        '
        'TabCtrl06
        '
        Me.TabCtrl06.Controls.Add(Me.TabPage1)
        Me.TabCtrl06.Controls.Add(Me.TabPage2)
        Me.TabCtrl06.Controls.Add(Me.TabPage4)
        Me.TabCtrl06.Controls.Add(Me.TabPage5)
        Me.TabCtrl06.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TabCtrl06.Location = New System.Drawing.Point(4, 11)
        Me.TabCtrl06.Name = "TabCtrl06"
        Me.TabCtrl06.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabCtrl06.RightToLeftLayout = True
        Me.TabCtrl06.SelectedIndex = 0
        Me.TabCtrl06.Size = New System.Drawing.Size(593, 485)
        Me.TabCtrl06.TabIndex = 85
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Chk6126)
        Me.TabPage1.Controls.Add(Me.Chk6125)
        Me.TabPage1.Controls.Add(Me.Chk6124)
        Me.TabPage1.Controls.Add(Me.Chk6123)
        Me.TabPage1.Controls.Add(Me.Chk6122)
        Me.TabPage1.Controls.Add(Me.Chk6121)
        Me.TabPage1.Controls.Add(Me.Chk6120)
        Me.TabPage1.Controls.Add(Me.Chk6119)
        Me.TabPage1.Controls.Add(Me.Chk6008)
        Me.TabPage1.Controls.Add(Me.Chk6007)
        Me.TabPage1.Controls.Add(Me.Chk6006)
        Me.TabPage1.Controls.Add(Me.Chk6005)
        Me.TabPage1.Controls.Add(Me.Chk6004)
        Me.TabPage1.Controls.Add(Me.Chk6003)
        Me.TabPage1.Controls.Add(Me.Chk6002)
        Me.TabPage1.Controls.Add(Me.Chk6001)
        Me.TabPage1.Controls.Add(Me.FlowLayoutPanel1)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(585, 456)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "الاصنـاف"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Chk6126
        '
        Me.Chk6126.AutoSize = True
        Me.Chk6126.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6126.Location = New System.Drawing.Point(49, 59)
        Me.Chk6126.Name = "Chk6126"
        Me.Chk6126.Size = New System.Drawing.Size(15, 14)
        Me.Chk6126.TabIndex = 190
        Me.Chk6126.UseVisualStyleBackColor = True
        '
        'Chk6125
        '
        Me.Chk6125.AutoSize = True
        Me.Chk6125.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6125.Location = New System.Drawing.Point(100, 59)
        Me.Chk6125.Name = "Chk6125"
        Me.Chk6125.Size = New System.Drawing.Size(15, 14)
        Me.Chk6125.TabIndex = 189
        Me.Chk6125.UseVisualStyleBackColor = True
        '
        'Chk6124
        '
        Me.Chk6124.AutoSize = True
        Me.Chk6124.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6124.Location = New System.Drawing.Point(151, 59)
        Me.Chk6124.Name = "Chk6124"
        Me.Chk6124.Size = New System.Drawing.Size(15, 14)
        Me.Chk6124.TabIndex = 188
        Me.Chk6124.UseVisualStyleBackColor = True
        '
        'Chk6123
        '
        Me.Chk6123.AutoSize = True
        Me.Chk6123.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6123.Location = New System.Drawing.Point(202, 59)
        Me.Chk6123.Name = "Chk6123"
        Me.Chk6123.Size = New System.Drawing.Size(15, 14)
        Me.Chk6123.TabIndex = 187
        Me.Chk6123.UseVisualStyleBackColor = True
        '
        'Chk6122
        '
        Me.Chk6122.AutoSize = True
        Me.Chk6122.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6122.Location = New System.Drawing.Point(253, 59)
        Me.Chk6122.Name = "Chk6122"
        Me.Chk6122.Size = New System.Drawing.Size(15, 14)
        Me.Chk6122.TabIndex = 186
        Me.Chk6122.UseVisualStyleBackColor = True
        '
        'Chk6121
        '
        Me.Chk6121.AutoSize = True
        Me.Chk6121.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6121.Location = New System.Drawing.Point(304, 59)
        Me.Chk6121.Name = "Chk6121"
        Me.Chk6121.Size = New System.Drawing.Size(15, 14)
        Me.Chk6121.TabIndex = 185
        Me.Chk6121.UseVisualStyleBackColor = True
        '
        'Chk6120
        '
        Me.Chk6120.AutoSize = True
        Me.Chk6120.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6120.Location = New System.Drawing.Point(355, 59)
        Me.Chk6120.Name = "Chk6120"
        Me.Chk6120.Size = New System.Drawing.Size(15, 14)
        Me.Chk6120.TabIndex = 184
        Me.Chk6120.UseVisualStyleBackColor = True
        '
        'Chk6119
        '
        Me.Chk6119.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6119.Location = New System.Drawing.Point(379, 54)
        Me.Chk6119.Name = "Chk6119"
        Me.Chk6119.Size = New System.Drawing.Size(200, 22)
        Me.Chk6119.TabIndex = 183
        Me.Chk6119.Text = "جـرد البضاعة"
        Me.Chk6119.UseVisualStyleBackColor = True
        '
        'Chk6008
        '
        Me.Chk6008.AutoSize = True
        Me.Chk6008.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6008.Location = New System.Drawing.Point(49, 37)
        Me.Chk6008.Name = "Chk6008"
        Me.Chk6008.Size = New System.Drawing.Size(15, 14)
        Me.Chk6008.TabIndex = 182
        Me.Chk6008.UseVisualStyleBackColor = True
        '
        'Chk6007
        '
        Me.Chk6007.AutoSize = True
        Me.Chk6007.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6007.Location = New System.Drawing.Point(100, 37)
        Me.Chk6007.Name = "Chk6007"
        Me.Chk6007.Size = New System.Drawing.Size(15, 14)
        Me.Chk6007.TabIndex = 181
        Me.Chk6007.UseVisualStyleBackColor = True
        '
        'Chk6006
        '
        Me.Chk6006.AutoSize = True
        Me.Chk6006.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6006.Location = New System.Drawing.Point(151, 37)
        Me.Chk6006.Name = "Chk6006"
        Me.Chk6006.Size = New System.Drawing.Size(15, 14)
        Me.Chk6006.TabIndex = 180
        Me.Chk6006.UseVisualStyleBackColor = True
        '
        'Chk6005
        '
        Me.Chk6005.AutoSize = True
        Me.Chk6005.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6005.Location = New System.Drawing.Point(202, 37)
        Me.Chk6005.Name = "Chk6005"
        Me.Chk6005.Size = New System.Drawing.Size(15, 14)
        Me.Chk6005.TabIndex = 179
        Me.Chk6005.UseVisualStyleBackColor = True
        '
        'Chk6004
        '
        Me.Chk6004.AutoSize = True
        Me.Chk6004.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6004.Location = New System.Drawing.Point(253, 37)
        Me.Chk6004.Name = "Chk6004"
        Me.Chk6004.Size = New System.Drawing.Size(15, 14)
        Me.Chk6004.TabIndex = 178
        Me.Chk6004.UseVisualStyleBackColor = True
        '
        'Chk6003
        '
        Me.Chk6003.AutoSize = True
        Me.Chk6003.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6003.Location = New System.Drawing.Point(304, 37)
        Me.Chk6003.Name = "Chk6003"
        Me.Chk6003.Size = New System.Drawing.Size(15, 14)
        Me.Chk6003.TabIndex = 177
        Me.Chk6003.UseVisualStyleBackColor = True
        '
        'Chk6002
        '
        Me.Chk6002.AutoSize = True
        Me.Chk6002.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6002.Location = New System.Drawing.Point(355, 37)
        Me.Chk6002.Name = "Chk6002"
        Me.Chk6002.Size = New System.Drawing.Size(15, 14)
        Me.Chk6002.TabIndex = 176
        Me.Chk6002.UseVisualStyleBackColor = True
        '
        'Chk6001
        '
        Me.Chk6001.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6001.Location = New System.Drawing.Point(379, 32)
        Me.Chk6001.Name = "Chk6001"
        Me.Chk6001.Size = New System.Drawing.Size(200, 22)
        Me.Chk6001.TabIndex = 175
        Me.Chk6001.Text = "كـــــارت الاصنـــاف"
        Me.Chk6001.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.SkyBlue
        Me.FlowLayoutPanel1.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label5)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FlowLayoutPanel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(579, 26)
        Me.FlowLayoutPanel1.TabIndex = 174
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(376, 3)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 20)
        Me.Label3.TabIndex = 126
        Me.Label3.Text = "     البيـــــــــــــان     "
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label5.Location = New System.Drawing.Point(6, 3)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(370, 20)
        Me.Label5.TabIndex = 127
        Me.Label5.Text = "عـام  |  اضافة  |  تعديل  |  حذف  |  عرض  |  حفظ  |  طباعة "
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Chk6137)
        Me.TabPage2.Controls.Add(Me.Chk6136)
        Me.TabPage2.Controls.Add(Me.Chk6135)
        Me.TabPage2.Controls.Add(Me.Chk6134)
        Me.TabPage2.Controls.Add(Me.Chk6133)
        Me.TabPage2.Controls.Add(Me.Chk6132)
        Me.TabPage2.Controls.Add(Me.Chk6131)
        Me.TabPage2.Controls.Add(Me.Chk6130)
        Me.TabPage2.Controls.Add(Me.Chk6104)
        Me.TabPage2.Controls.Add(Me.Chk6103)
        Me.TabPage2.Controls.Add(Me.Chk6102)
        Me.TabPage2.Controls.Add(Me.Chk6101)
        Me.TabPage2.Controls.Add(Me.Chk6100)
        Me.TabPage2.Controls.Add(Me.Chk6099)
        Me.TabPage2.Controls.Add(Me.Chk6098)
        Me.TabPage2.Controls.Add(Me.Chk6097)
        Me.TabPage2.Controls.Add(Me.Chk6096)
        Me.TabPage2.Controls.Add(Me.Chk6095)
        Me.TabPage2.Controls.Add(Me.Chk6094)
        Me.TabPage2.Controls.Add(Me.Chk6093)
        Me.TabPage2.Controls.Add(Me.Chk6092)
        Me.TabPage2.Controls.Add(Me.Chk6091)
        Me.TabPage2.Controls.Add(Me.Chk6090)
        Me.TabPage2.Controls.Add(Me.Chk6089)
        Me.TabPage2.Controls.Add(Me.Chk6088)
        Me.TabPage2.Controls.Add(Me.Chk6087)
        Me.TabPage2.Controls.Add(Me.Chk6086)
        Me.TabPage2.Controls.Add(Me.Chk6085)
        Me.TabPage2.Controls.Add(Me.Chk6084)
        Me.TabPage2.Controls.Add(Me.Chk6083)
        Me.TabPage2.Controls.Add(Me.Chk6082)
        Me.TabPage2.Controls.Add(Me.Chk6081)
        Me.TabPage2.Controls.Add(Me.Chk6080)
        Me.TabPage2.Controls.Add(Me.Chk6079)
        Me.TabPage2.Controls.Add(Me.Chk6078)
        Me.TabPage2.Controls.Add(Me.Chk6077)
        Me.TabPage2.Controls.Add(Me.Chk6076)
        Me.TabPage2.Controls.Add(Me.Chk6075)
        Me.TabPage2.Controls.Add(Me.Chk6074)
        Me.TabPage2.Controls.Add(Me.Chk6073)
        Me.TabPage2.Controls.Add(Me.Chk6072)
        Me.TabPage2.Controls.Add(Me.Chk6071)
        Me.TabPage2.Controls.Add(Me.Chk6070)
        Me.TabPage2.Controls.Add(Me.Chk6069)
        Me.TabPage2.Controls.Add(Me.Chk6068)
        Me.TabPage2.Controls.Add(Me.Chk6067)
        Me.TabPage2.Controls.Add(Me.Chk6066)
        Me.TabPage2.Controls.Add(Me.Chk6065)
        Me.TabPage2.Controls.Add(Me.Chk6064)
        Me.TabPage2.Controls.Add(Me.Chk6063)
        Me.TabPage2.Controls.Add(Me.Chk6062)
        Me.TabPage2.Controls.Add(Me.Chk6061)
        Me.TabPage2.Controls.Add(Me.Chk6060)
        Me.TabPage2.Controls.Add(Me.Chk6059)
        Me.TabPage2.Controls.Add(Me.Chk6058)
        Me.TabPage2.Controls.Add(Me.Chk6057)
        Me.TabPage2.Controls.Add(Me.Chk6056)
        Me.TabPage2.Controls.Add(Me.Chk6055)
        Me.TabPage2.Controls.Add(Me.Chk6054)
        Me.TabPage2.Controls.Add(Me.Chk6053)
        Me.TabPage2.Controls.Add(Me.Chk6052)
        Me.TabPage2.Controls.Add(Me.Chk6051)
        Me.TabPage2.Controls.Add(Me.Chk6050)
        Me.TabPage2.Controls.Add(Me.Chk6049)
        Me.TabPage2.Controls.Add(Me.Chk6048)
        Me.TabPage2.Controls.Add(Me.Chk6047)
        Me.TabPage2.Controls.Add(Me.Chk6046)
        Me.TabPage2.Controls.Add(Me.Chk6045)
        Me.TabPage2.Controls.Add(Me.Chk6044)
        Me.TabPage2.Controls.Add(Me.Chk6043)
        Me.TabPage2.Controls.Add(Me.Chk6042)
        Me.TabPage2.Controls.Add(Me.Chk6041)
        Me.TabPage2.Controls.Add(Me.Chk6040)
        Me.TabPage2.Controls.Add(Me.Chk6039)
        Me.TabPage2.Controls.Add(Me.Chk6038)
        Me.TabPage2.Controls.Add(Me.Chk6037)
        Me.TabPage2.Controls.Add(Me.Chk6036)
        Me.TabPage2.Controls.Add(Me.Chk6035)
        Me.TabPage2.Controls.Add(Me.Chk6034)
        Me.TabPage2.Controls.Add(Me.Chk6033)
        Me.TabPage2.Controls.Add(Me.Chk6032)
        Me.TabPage2.Controls.Add(Me.Chk6031)
        Me.TabPage2.Controls.Add(Me.Chk6030)
        Me.TabPage2.Controls.Add(Me.Chk6029)
        Me.TabPage2.Controls.Add(Me.Chk6028)
        Me.TabPage2.Controls.Add(Me.Chk6027)
        Me.TabPage2.Controls.Add(Me.Chk6026)
        Me.TabPage2.Controls.Add(Me.Chk6025)
        Me.TabPage2.Controls.Add(Me.Chk6024)
        Me.TabPage2.Controls.Add(Me.Chk6023)
        Me.TabPage2.Controls.Add(Me.Chk6022)
        Me.TabPage2.Controls.Add(Me.Chk6021)
        Me.TabPage2.Controls.Add(Me.Chk6020)
        Me.TabPage2.Controls.Add(Me.Chk6019)
        Me.TabPage2.Controls.Add(Me.Chk6018)
        Me.TabPage2.Controls.Add(Me.Chk6017)
        Me.TabPage2.Controls.Add(Me.Chk6016)
        Me.TabPage2.Controls.Add(Me.Chk6015)
        Me.TabPage2.Controls.Add(Me.Chk6014)
        Me.TabPage2.Controls.Add(Me.Chk6013)
        Me.TabPage2.Controls.Add(Me.Chk6012)
        Me.TabPage2.Controls.Add(Me.Chk6011)
        Me.TabPage2.Controls.Add(Me.Chk6010)
        Me.TabPage2.Controls.Add(Me.Chk6009)
        Me.TabPage2.Controls.Add(Me.FlowLayoutPanel2)
        Me.TabPage2.ImageIndex = 2
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(585, 456)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "المعاملات"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Chk6137
        '
        Me.Chk6137.AutoSize = True
        Me.Chk6137.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6137.Location = New System.Drawing.Point(49, 369)
        Me.Chk6137.Name = "Chk6137"
        Me.Chk6137.Size = New System.Drawing.Size(15, 14)
        Me.Chk6137.TabIndex = 327
        Me.Chk6137.UseVisualStyleBackColor = True
        '
        'Chk6136
        '
        Me.Chk6136.AutoSize = True
        Me.Chk6136.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6136.Location = New System.Drawing.Point(100, 371)
        Me.Chk6136.Name = "Chk6136"
        Me.Chk6136.Size = New System.Drawing.Size(15, 14)
        Me.Chk6136.TabIndex = 326
        Me.Chk6136.UseVisualStyleBackColor = True
        '
        'Chk6135
        '
        Me.Chk6135.AutoSize = True
        Me.Chk6135.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6135.Location = New System.Drawing.Point(151, 371)
        Me.Chk6135.Name = "Chk6135"
        Me.Chk6135.Size = New System.Drawing.Size(15, 14)
        Me.Chk6135.TabIndex = 325
        Me.Chk6135.UseVisualStyleBackColor = True
        '
        'Chk6134
        '
        Me.Chk6134.AutoSize = True
        Me.Chk6134.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6134.Location = New System.Drawing.Point(202, 371)
        Me.Chk6134.Name = "Chk6134"
        Me.Chk6134.Size = New System.Drawing.Size(15, 14)
        Me.Chk6134.TabIndex = 324
        Me.Chk6134.UseVisualStyleBackColor = True
        '
        'Chk6133
        '
        Me.Chk6133.AutoSize = True
        Me.Chk6133.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6133.Location = New System.Drawing.Point(253, 371)
        Me.Chk6133.Name = "Chk6133"
        Me.Chk6133.Size = New System.Drawing.Size(15, 14)
        Me.Chk6133.TabIndex = 323
        Me.Chk6133.UseVisualStyleBackColor = True
        '
        'Chk6132
        '
        Me.Chk6132.AutoSize = True
        Me.Chk6132.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6132.Location = New System.Drawing.Point(304, 371)
        Me.Chk6132.Name = "Chk6132"
        Me.Chk6132.Size = New System.Drawing.Size(15, 14)
        Me.Chk6132.TabIndex = 322
        Me.Chk6132.UseVisualStyleBackColor = True
        '
        'Chk6131
        '
        Me.Chk6131.AutoSize = True
        Me.Chk6131.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6131.Location = New System.Drawing.Point(355, 371)
        Me.Chk6131.Name = "Chk6131"
        Me.Chk6131.Size = New System.Drawing.Size(15, 14)
        Me.Chk6131.TabIndex = 321
        Me.Chk6131.UseVisualStyleBackColor = True
        '
        'Chk6130
        '
        Me.Chk6130.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6130.Location = New System.Drawing.Point(379, 366)
        Me.Chk6130.Name = "Chk6130"
        Me.Chk6130.Size = New System.Drawing.Size(200, 22)
        Me.Chk6130.TabIndex = 320
        Me.Chk6130.Text = "اذن نقل داخلي"
        Me.Chk6130.UseVisualStyleBackColor = True
        '
        'Chk6104
        '
        Me.Chk6104.AutoSize = True
        Me.Chk6104.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6104.Location = New System.Drawing.Point(49, 341)
        Me.Chk6104.Name = "Chk6104"
        Me.Chk6104.Size = New System.Drawing.Size(15, 14)
        Me.Chk6104.TabIndex = 319
        Me.Chk6104.UseVisualStyleBackColor = True
        '
        'Chk6103
        '
        Me.Chk6103.AutoSize = True
        Me.Chk6103.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6103.Location = New System.Drawing.Point(100, 343)
        Me.Chk6103.Name = "Chk6103"
        Me.Chk6103.Size = New System.Drawing.Size(15, 14)
        Me.Chk6103.TabIndex = 318
        Me.Chk6103.UseVisualStyleBackColor = True
        '
        'Chk6102
        '
        Me.Chk6102.AutoSize = True
        Me.Chk6102.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6102.Location = New System.Drawing.Point(151, 343)
        Me.Chk6102.Name = "Chk6102"
        Me.Chk6102.Size = New System.Drawing.Size(15, 14)
        Me.Chk6102.TabIndex = 317
        Me.Chk6102.UseVisualStyleBackColor = True
        '
        'Chk6101
        '
        Me.Chk6101.AutoSize = True
        Me.Chk6101.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6101.Location = New System.Drawing.Point(202, 343)
        Me.Chk6101.Name = "Chk6101"
        Me.Chk6101.Size = New System.Drawing.Size(15, 14)
        Me.Chk6101.TabIndex = 316
        Me.Chk6101.UseVisualStyleBackColor = True
        '
        'Chk6100
        '
        Me.Chk6100.AutoSize = True
        Me.Chk6100.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6100.Location = New System.Drawing.Point(253, 343)
        Me.Chk6100.Name = "Chk6100"
        Me.Chk6100.Size = New System.Drawing.Size(15, 14)
        Me.Chk6100.TabIndex = 315
        Me.Chk6100.UseVisualStyleBackColor = True
        '
        'Chk6099
        '
        Me.Chk6099.AutoSize = True
        Me.Chk6099.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6099.Location = New System.Drawing.Point(304, 343)
        Me.Chk6099.Name = "Chk6099"
        Me.Chk6099.Size = New System.Drawing.Size(15, 14)
        Me.Chk6099.TabIndex = 314
        Me.Chk6099.UseVisualStyleBackColor = True
        '
        'Chk6098
        '
        Me.Chk6098.AutoSize = True
        Me.Chk6098.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6098.Location = New System.Drawing.Point(355, 343)
        Me.Chk6098.Name = "Chk6098"
        Me.Chk6098.Size = New System.Drawing.Size(15, 14)
        Me.Chk6098.TabIndex = 313
        Me.Chk6098.UseVisualStyleBackColor = True
        '
        'Chk6097
        '
        Me.Chk6097.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6097.Location = New System.Drawing.Point(379, 338)
        Me.Chk6097.Name = "Chk6097"
        Me.Chk6097.Size = New System.Drawing.Size(200, 22)
        Me.Chk6097.TabIndex = 312
        Me.Chk6097.Text = "اذن استلام "
        Me.Chk6097.UseVisualStyleBackColor = True
        '
        'Chk6096
        '
        Me.Chk6096.AutoSize = True
        Me.Chk6096.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6096.Location = New System.Drawing.Point(49, 313)
        Me.Chk6096.Name = "Chk6096"
        Me.Chk6096.Size = New System.Drawing.Size(15, 14)
        Me.Chk6096.TabIndex = 311
        Me.Chk6096.UseVisualStyleBackColor = True
        '
        'Chk6095
        '
        Me.Chk6095.AutoSize = True
        Me.Chk6095.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6095.Location = New System.Drawing.Point(100, 315)
        Me.Chk6095.Name = "Chk6095"
        Me.Chk6095.Size = New System.Drawing.Size(15, 14)
        Me.Chk6095.TabIndex = 310
        Me.Chk6095.UseVisualStyleBackColor = True
        '
        'Chk6094
        '
        Me.Chk6094.AutoSize = True
        Me.Chk6094.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6094.Location = New System.Drawing.Point(151, 315)
        Me.Chk6094.Name = "Chk6094"
        Me.Chk6094.Size = New System.Drawing.Size(15, 14)
        Me.Chk6094.TabIndex = 309
        Me.Chk6094.UseVisualStyleBackColor = True
        '
        'Chk6093
        '
        Me.Chk6093.AutoSize = True
        Me.Chk6093.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6093.Location = New System.Drawing.Point(202, 315)
        Me.Chk6093.Name = "Chk6093"
        Me.Chk6093.Size = New System.Drawing.Size(15, 14)
        Me.Chk6093.TabIndex = 308
        Me.Chk6093.UseVisualStyleBackColor = True
        '
        'Chk6092
        '
        Me.Chk6092.AutoSize = True
        Me.Chk6092.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6092.Location = New System.Drawing.Point(253, 315)
        Me.Chk6092.Name = "Chk6092"
        Me.Chk6092.Size = New System.Drawing.Size(15, 14)
        Me.Chk6092.TabIndex = 307
        Me.Chk6092.UseVisualStyleBackColor = True
        '
        'Chk6091
        '
        Me.Chk6091.AutoSize = True
        Me.Chk6091.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6091.Location = New System.Drawing.Point(304, 315)
        Me.Chk6091.Name = "Chk6091"
        Me.Chk6091.Size = New System.Drawing.Size(15, 14)
        Me.Chk6091.TabIndex = 306
        Me.Chk6091.UseVisualStyleBackColor = True
        '
        'Chk6090
        '
        Me.Chk6090.AutoSize = True
        Me.Chk6090.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6090.Location = New System.Drawing.Point(355, 315)
        Me.Chk6090.Name = "Chk6090"
        Me.Chk6090.Size = New System.Drawing.Size(15, 14)
        Me.Chk6090.TabIndex = 305
        Me.Chk6090.UseVisualStyleBackColor = True
        '
        'Chk6089
        '
        Me.Chk6089.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6089.Location = New System.Drawing.Point(379, 310)
        Me.Chk6089.Name = "Chk6089"
        Me.Chk6089.Size = New System.Drawing.Size(200, 22)
        Me.Chk6089.TabIndex = 304
        Me.Chk6089.Text = "اذن تسليم "
        Me.Chk6089.UseVisualStyleBackColor = True
        '
        'Chk6088
        '
        Me.Chk6088.AutoSize = True
        Me.Chk6088.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6088.Location = New System.Drawing.Point(49, 285)
        Me.Chk6088.Name = "Chk6088"
        Me.Chk6088.Size = New System.Drawing.Size(15, 14)
        Me.Chk6088.TabIndex = 303
        Me.Chk6088.UseVisualStyleBackColor = True
        '
        'Chk6087
        '
        Me.Chk6087.AutoSize = True
        Me.Chk6087.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6087.Location = New System.Drawing.Point(100, 287)
        Me.Chk6087.Name = "Chk6087"
        Me.Chk6087.Size = New System.Drawing.Size(15, 14)
        Me.Chk6087.TabIndex = 302
        Me.Chk6087.UseVisualStyleBackColor = True
        '
        'Chk6086
        '
        Me.Chk6086.AutoSize = True
        Me.Chk6086.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6086.Location = New System.Drawing.Point(151, 287)
        Me.Chk6086.Name = "Chk6086"
        Me.Chk6086.Size = New System.Drawing.Size(15, 14)
        Me.Chk6086.TabIndex = 301
        Me.Chk6086.UseVisualStyleBackColor = True
        '
        'Chk6085
        '
        Me.Chk6085.AutoSize = True
        Me.Chk6085.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6085.Location = New System.Drawing.Point(202, 287)
        Me.Chk6085.Name = "Chk6085"
        Me.Chk6085.Size = New System.Drawing.Size(15, 14)
        Me.Chk6085.TabIndex = 300
        Me.Chk6085.UseVisualStyleBackColor = True
        '
        'Chk6084
        '
        Me.Chk6084.AutoSize = True
        Me.Chk6084.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6084.Location = New System.Drawing.Point(253, 287)
        Me.Chk6084.Name = "Chk6084"
        Me.Chk6084.Size = New System.Drawing.Size(15, 14)
        Me.Chk6084.TabIndex = 299
        Me.Chk6084.UseVisualStyleBackColor = True
        '
        'Chk6083
        '
        Me.Chk6083.AutoSize = True
        Me.Chk6083.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6083.Location = New System.Drawing.Point(304, 287)
        Me.Chk6083.Name = "Chk6083"
        Me.Chk6083.Size = New System.Drawing.Size(15, 14)
        Me.Chk6083.TabIndex = 298
        Me.Chk6083.UseVisualStyleBackColor = True
        '
        'Chk6082
        '
        Me.Chk6082.AutoSize = True
        Me.Chk6082.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6082.Location = New System.Drawing.Point(355, 287)
        Me.Chk6082.Name = "Chk6082"
        Me.Chk6082.Size = New System.Drawing.Size(15, 14)
        Me.Chk6082.TabIndex = 297
        Me.Chk6082.UseVisualStyleBackColor = True
        '
        'Chk6081
        '
        Me.Chk6081.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6081.Location = New System.Drawing.Point(379, 282)
        Me.Chk6081.Name = "Chk6081"
        Me.Chk6081.Size = New System.Drawing.Size(200, 22)
        Me.Chk6081.TabIndex = 296
        Me.Chk6081.Text = "طلبات الشراء "
        Me.Chk6081.UseVisualStyleBackColor = True
        '
        'Chk6080
        '
        Me.Chk6080.AutoSize = True
        Me.Chk6080.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6080.Location = New System.Drawing.Point(49, 257)
        Me.Chk6080.Name = "Chk6080"
        Me.Chk6080.Size = New System.Drawing.Size(15, 14)
        Me.Chk6080.TabIndex = 295
        Me.Chk6080.UseVisualStyleBackColor = True
        '
        'Chk6079
        '
        Me.Chk6079.AutoSize = True
        Me.Chk6079.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6079.Location = New System.Drawing.Point(100, 259)
        Me.Chk6079.Name = "Chk6079"
        Me.Chk6079.Size = New System.Drawing.Size(15, 14)
        Me.Chk6079.TabIndex = 294
        Me.Chk6079.UseVisualStyleBackColor = True
        '
        'Chk6078
        '
        Me.Chk6078.AutoSize = True
        Me.Chk6078.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6078.Location = New System.Drawing.Point(151, 259)
        Me.Chk6078.Name = "Chk6078"
        Me.Chk6078.Size = New System.Drawing.Size(15, 14)
        Me.Chk6078.TabIndex = 293
        Me.Chk6078.UseVisualStyleBackColor = True
        '
        'Chk6077
        '
        Me.Chk6077.AutoSize = True
        Me.Chk6077.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6077.Location = New System.Drawing.Point(202, 259)
        Me.Chk6077.Name = "Chk6077"
        Me.Chk6077.Size = New System.Drawing.Size(15, 14)
        Me.Chk6077.TabIndex = 292
        Me.Chk6077.UseVisualStyleBackColor = True
        '
        'Chk6076
        '
        Me.Chk6076.AutoSize = True
        Me.Chk6076.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6076.Location = New System.Drawing.Point(253, 259)
        Me.Chk6076.Name = "Chk6076"
        Me.Chk6076.Size = New System.Drawing.Size(15, 14)
        Me.Chk6076.TabIndex = 291
        Me.Chk6076.UseVisualStyleBackColor = True
        '
        'Chk6075
        '
        Me.Chk6075.AutoSize = True
        Me.Chk6075.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6075.Location = New System.Drawing.Point(304, 259)
        Me.Chk6075.Name = "Chk6075"
        Me.Chk6075.Size = New System.Drawing.Size(15, 14)
        Me.Chk6075.TabIndex = 290
        Me.Chk6075.UseVisualStyleBackColor = True
        '
        'Chk6074
        '
        Me.Chk6074.AutoSize = True
        Me.Chk6074.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6074.Location = New System.Drawing.Point(355, 259)
        Me.Chk6074.Name = "Chk6074"
        Me.Chk6074.Size = New System.Drawing.Size(15, 14)
        Me.Chk6074.TabIndex = 289
        Me.Chk6074.UseVisualStyleBackColor = True
        '
        'Chk6073
        '
        Me.Chk6073.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6073.Location = New System.Drawing.Point(379, 254)
        Me.Chk6073.Name = "Chk6073"
        Me.Chk6073.Size = New System.Drawing.Size(200, 22)
        Me.Chk6073.TabIndex = 288
        Me.Chk6073.Text = "عرض السعر "
        Me.Chk6073.UseVisualStyleBackColor = True
        '
        'Chk6072
        '
        Me.Chk6072.AutoSize = True
        Me.Chk6072.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6072.Location = New System.Drawing.Point(49, 229)
        Me.Chk6072.Name = "Chk6072"
        Me.Chk6072.Size = New System.Drawing.Size(15, 14)
        Me.Chk6072.TabIndex = 287
        Me.Chk6072.UseVisualStyleBackColor = True
        '
        'Chk6071
        '
        Me.Chk6071.AutoSize = True
        Me.Chk6071.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6071.Location = New System.Drawing.Point(100, 231)
        Me.Chk6071.Name = "Chk6071"
        Me.Chk6071.Size = New System.Drawing.Size(15, 14)
        Me.Chk6071.TabIndex = 286
        Me.Chk6071.UseVisualStyleBackColor = True
        '
        'Chk6070
        '
        Me.Chk6070.AutoSize = True
        Me.Chk6070.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6070.Location = New System.Drawing.Point(151, 231)
        Me.Chk6070.Name = "Chk6070"
        Me.Chk6070.Size = New System.Drawing.Size(15, 14)
        Me.Chk6070.TabIndex = 285
        Me.Chk6070.UseVisualStyleBackColor = True
        '
        'Chk6069
        '
        Me.Chk6069.AutoSize = True
        Me.Chk6069.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6069.Location = New System.Drawing.Point(202, 231)
        Me.Chk6069.Name = "Chk6069"
        Me.Chk6069.Size = New System.Drawing.Size(15, 14)
        Me.Chk6069.TabIndex = 284
        Me.Chk6069.UseVisualStyleBackColor = True
        '
        'Chk6068
        '
        Me.Chk6068.AutoSize = True
        Me.Chk6068.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6068.Location = New System.Drawing.Point(253, 231)
        Me.Chk6068.Name = "Chk6068"
        Me.Chk6068.Size = New System.Drawing.Size(15, 14)
        Me.Chk6068.TabIndex = 283
        Me.Chk6068.UseVisualStyleBackColor = True
        '
        'Chk6067
        '
        Me.Chk6067.AutoSize = True
        Me.Chk6067.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6067.Location = New System.Drawing.Point(304, 231)
        Me.Chk6067.Name = "Chk6067"
        Me.Chk6067.Size = New System.Drawing.Size(15, 14)
        Me.Chk6067.TabIndex = 282
        Me.Chk6067.UseVisualStyleBackColor = True
        '
        'Chk6066
        '
        Me.Chk6066.AutoSize = True
        Me.Chk6066.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6066.Location = New System.Drawing.Point(355, 231)
        Me.Chk6066.Name = "Chk6066"
        Me.Chk6066.Size = New System.Drawing.Size(15, 14)
        Me.Chk6066.TabIndex = 281
        Me.Chk6066.UseVisualStyleBackColor = True
        '
        'Chk6065
        '
        Me.Chk6065.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6065.Location = New System.Drawing.Point(379, 226)
        Me.Chk6065.Name = "Chk6065"
        Me.Chk6065.Size = New System.Drawing.Size(200, 22)
        Me.Chk6065.TabIndex = 280
        Me.Chk6065.Text = "مردود مشتريات اجله"
        Me.Chk6065.UseVisualStyleBackColor = True
        '
        'Chk6064
        '
        Me.Chk6064.AutoSize = True
        Me.Chk6064.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6064.Location = New System.Drawing.Point(49, 201)
        Me.Chk6064.Name = "Chk6064"
        Me.Chk6064.Size = New System.Drawing.Size(15, 14)
        Me.Chk6064.TabIndex = 279
        Me.Chk6064.UseVisualStyleBackColor = True
        '
        'Chk6063
        '
        Me.Chk6063.AutoSize = True
        Me.Chk6063.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6063.Location = New System.Drawing.Point(100, 203)
        Me.Chk6063.Name = "Chk6063"
        Me.Chk6063.Size = New System.Drawing.Size(15, 14)
        Me.Chk6063.TabIndex = 278
        Me.Chk6063.UseVisualStyleBackColor = True
        '
        'Chk6062
        '
        Me.Chk6062.AutoSize = True
        Me.Chk6062.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6062.Location = New System.Drawing.Point(151, 203)
        Me.Chk6062.Name = "Chk6062"
        Me.Chk6062.Size = New System.Drawing.Size(15, 14)
        Me.Chk6062.TabIndex = 277
        Me.Chk6062.UseVisualStyleBackColor = True
        '
        'Chk6061
        '
        Me.Chk6061.AutoSize = True
        Me.Chk6061.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6061.Location = New System.Drawing.Point(202, 203)
        Me.Chk6061.Name = "Chk6061"
        Me.Chk6061.Size = New System.Drawing.Size(15, 14)
        Me.Chk6061.TabIndex = 276
        Me.Chk6061.UseVisualStyleBackColor = True
        '
        'Chk6060
        '
        Me.Chk6060.AutoSize = True
        Me.Chk6060.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6060.Location = New System.Drawing.Point(253, 203)
        Me.Chk6060.Name = "Chk6060"
        Me.Chk6060.Size = New System.Drawing.Size(15, 14)
        Me.Chk6060.TabIndex = 275
        Me.Chk6060.UseVisualStyleBackColor = True
        '
        'Chk6059
        '
        Me.Chk6059.AutoSize = True
        Me.Chk6059.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6059.Location = New System.Drawing.Point(304, 203)
        Me.Chk6059.Name = "Chk6059"
        Me.Chk6059.Size = New System.Drawing.Size(15, 14)
        Me.Chk6059.TabIndex = 274
        Me.Chk6059.UseVisualStyleBackColor = True
        '
        'Chk6058
        '
        Me.Chk6058.AutoSize = True
        Me.Chk6058.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6058.Location = New System.Drawing.Point(355, 203)
        Me.Chk6058.Name = "Chk6058"
        Me.Chk6058.Size = New System.Drawing.Size(15, 14)
        Me.Chk6058.TabIndex = 273
        Me.Chk6058.UseVisualStyleBackColor = True
        '
        'Chk6057
        '
        Me.Chk6057.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6057.Location = New System.Drawing.Point(379, 198)
        Me.Chk6057.Name = "Chk6057"
        Me.Chk6057.Size = New System.Drawing.Size(200, 22)
        Me.Chk6057.TabIndex = 272
        Me.Chk6057.Text = "مردود مشتريات نقدية "
        Me.Chk6057.UseVisualStyleBackColor = True
        '
        'Chk6056
        '
        Me.Chk6056.AutoSize = True
        Me.Chk6056.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6056.Location = New System.Drawing.Point(49, 175)
        Me.Chk6056.Name = "Chk6056"
        Me.Chk6056.Size = New System.Drawing.Size(15, 14)
        Me.Chk6056.TabIndex = 271
        Me.Chk6056.UseVisualStyleBackColor = True
        '
        'Chk6055
        '
        Me.Chk6055.AutoSize = True
    End Sub

End Class
