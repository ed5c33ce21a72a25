Partial Class Form22
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.TabPage6.Controls.Add(Me.Chk4064)
        Me.TabPage6.Controls.Add(Me.Chk4063)
        Me.TabPage6.Controls.Add(Me.Chk4062)
        Me.TabPage6.Controls.Add(Me.Chk4061)
        Me.TabPage6.Controls.Add(Me.Chk4060)
        Me.TabPage6.Controls.Add(Me.Chk4059)
        Me.TabPage6.Controls.Add(Me.Chk4058)
        Me.TabPage6.Controls.Add(Me.Chk4057)
        Me.TabPage6.Controls.Add(Me.Chk4056)
        Me.TabPage6.Controls.Add(Me.Chk4055)
        Me.TabPage6.Controls.Add(Me.Chk4054)
        Me.TabPage6.Controls.Add(Me.Chk4053)
        Me.TabPage6.Controls.Add(Me.Chk4052)
        Me.TabPage6.Controls.Add(Me.Chk4051)
        Me.TabPage6.Controls.Add(Me.Chk4050)
        Me.TabPage6.Controls.Add(Me.Chk4049)
        Me.TabPage6.Controls.Add(Me.Chk4048)
        Me.TabPage6.Controls.Add(Me.Chk4047)
        Me.TabPage6.Controls.Add(Me.Chk4046)
        Me.TabPage6.Controls.Add(Me.Chk4045)
        Me.TabPage6.Controls.Add(Me.Chk4044)
        Me.TabPage6.Controls.Add(Me.Chk4043)
        Me.TabPage6.Controls.Add(Me.Chk4042)
        Me.TabPage6.Controls.Add(Me.Chk4041)
        Me.TabPage6.Controls.Add(Me.Chk4040)
        Me.TabPage6.Controls.Add(Me.Chk4039)
        Me.TabPage6.Controls.Add(Me.Chk4038)
        Me.TabPage6.Controls.Add(Me.Chk4037)
        Me.TabPage6.Controls.Add(Me.Chk4036)
        Me.TabPage6.Controls.Add(Me.Chk4035)
        Me.TabPage6.Controls.Add(Me.Chk4034)
        Me.TabPage6.Controls.Add(Me.Chk4033)
        Me.TabPage6.Controls.Add(Me.Chk4032)
        Me.TabPage6.Controls.Add(Me.Chk4031)
        Me.TabPage6.Controls.Add(Me.Chk4030)
        Me.TabPage6.Controls.Add(Me.Chk4029)
        Me.TabPage6.Controls.Add(Me.Chk4028)
        Me.TabPage6.Controls.Add(Me.Chk4027)
        Me.TabPage6.Controls.Add(Me.Chk4026)
        Me.TabPage6.Controls.Add(Me.Chk4025)
        Me.TabPage6.Controls.Add(Me.FlowLayoutPanel5)
        Me.TabPage6.ImageIndex = 2
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(585, 456)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "المعاملات"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Chk4119
        '
        Me.Chk4119.AutoSize = True
        Me.Chk4119.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4119.Location = New System.Drawing.Point(355, 312)
        Me.Chk4119.Name = "Chk4119"
        Me.Chk4119.Size = New System.Drawing.Size(15, 14)
        Me.Chk4119.TabIndex = 299
        Me.Chk4119.UseVisualStyleBackColor = True
        '
        'Chk4118
        '
        Me.Chk4118.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4118.Location = New System.Drawing.Point(379, 309)
        Me.Chk4118.Name = "Chk4118"
        Me.Chk4118.Size = New System.Drawing.Size(200, 22)
        Me.Chk4118.TabIndex = 298
        Me.Chk4118.Text = "اعداد القيود"
        Me.Chk4118.UseVisualStyleBackColor = True
        '
        'Chk4117
        '
        Me.Chk4117.AutoSize = True
        Me.Chk4117.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4117.Location = New System.Drawing.Point(49, 284)
        Me.Chk4117.Name = "Chk4117"
        Me.Chk4117.Size = New System.Drawing.Size(15, 14)
        Me.Chk4117.TabIndex = 297
        Me.Chk4117.UseVisualStyleBackColor = True
        '
        'Chk4116
        '
        Me.Chk4116.AutoSize = True
        Me.Chk4116.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4116.Location = New System.Drawing.Point(100, 284)
        Me.Chk4116.Name = "Chk4116"
        Me.Chk4116.Size = New System.Drawing.Size(15, 14)
        Me.Chk4116.TabIndex = 296
        Me.Chk4116.UseVisualStyleBackColor = True
        '
        'Chk4115
        '
        Me.Chk4115.AutoSize = True
        Me.Chk4115.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4115.Location = New System.Drawing.Point(151, 284)
        Me.Chk4115.Name = "Chk4115"
        Me.Chk4115.Size = New System.Drawing.Size(15, 14)
        Me.Chk4115.TabIndex = 295
        Me.Chk4115.UseVisualStyleBackColor = True
        '
        'Chk4114
        '
        Me.Chk4114.AutoSize = True
        Me.Chk4114.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4114.Location = New System.Drawing.Point(202, 284)
        Me.Chk4114.Name = "Chk4114"
        Me.Chk4114.Size = New System.Drawing.Size(15, 14)
        Me.Chk4114.TabIndex = 294
        Me.Chk4114.UseVisualStyleBackColor = True
        '
        'Chk4113
        '
        Me.Chk4113.AutoSize = True
        Me.Chk4113.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4113.Location = New System.Drawing.Point(253, 284)
        Me.Chk4113.Name = "Chk4113"
        Me.Chk4113.Size = New System.Drawing.Size(15, 14)
        Me.Chk4113.TabIndex = 293
        Me.Chk4113.UseVisualStyleBackColor = True
        '
        'Chk4112
        '
        Me.Chk4112.AutoSize = True
        Me.Chk4112.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4112.Location = New System.Drawing.Point(304, 284)
        Me.Chk4112.Name = "Chk4112"
        Me.Chk4112.Size = New System.Drawing.Size(15, 14)
        Me.Chk4112.TabIndex = 292
        Me.Chk4112.UseVisualStyleBackColor = True
        '
        'Chk4111
        '
        Me.Chk4111.AutoSize = True
        Me.Chk4111.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4111.Location = New System.Drawing.Point(355, 284)
        Me.Chk4111.Name = "Chk4111"
        Me.Chk4111.Size = New System.Drawing.Size(15, 14)
        Me.Chk4111.TabIndex = 291
        Me.Chk4111.UseVisualStyleBackColor = True
        '
        'Chk4110
        '
        Me.Chk4110.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4110.Location = New System.Drawing.Point(379, 281)
        Me.Chk4110.Name = "Chk4110"
        Me.Chk4110.Size = New System.Drawing.Size(200, 22)
        Me.Chk4110.TabIndex = 290
        Me.Chk4110.Text = "المخالفات"
        Me.Chk4110.UseVisualStyleBackColor = True
        '
        'Chk4109
        '
        Me.Chk4109.AutoSize = True
        Me.Chk4109.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4109.Location = New System.Drawing.Point(49, 256)
        Me.Chk4109.Name = "Chk4109"
        Me.Chk4109.Size = New System.Drawing.Size(15, 14)
        Me.Chk4109.TabIndex = 289
        Me.Chk4109.UseVisualStyleBackColor = True
        '
        'Chk4108
        '
        Me.Chk4108.AutoSize = True
        Me.Chk4108.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4108.Location = New System.Drawing.Point(100, 256)
        Me.Chk4108.Name = "Chk4108"
        Me.Chk4108.Size = New System.Drawing.Size(15, 14)
        Me.Chk4108.TabIndex = 288
        Me.Chk4108.UseVisualStyleBackColor = True
        '
        'Chk4107
        '
        Me.Chk4107.AutoSize = True
        Me.Chk4107.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4107.Location = New System.Drawing.Point(151, 256)
        Me.Chk4107.Name = "Chk4107"
        Me.Chk4107.Size = New System.Drawing.Size(15, 14)
        Me.Chk4107.TabIndex = 287
        Me.Chk4107.UseVisualStyleBackColor = True
        '
        'Chk4106
        '
        Me.Chk4106.AutoSize = True
        Me.Chk4106.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4106.Location = New System.Drawing.Point(202, 256)
        Me.Chk4106.Name = "Chk4106"
        Me.Chk4106.Size = New System.Drawing.Size(15, 14)
        Me.Chk4106.TabIndex = 286
        Me.Chk4106.UseVisualStyleBackColor = True
        '
        'Chk4105
        '
        Me.Chk4105.AutoSize = True
        Me.Chk4105.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4105.Location = New System.Drawing.Point(253, 256)
        Me.Chk4105.Name = "Chk4105"
        Me.Chk4105.Size = New System.Drawing.Size(15, 14)
        Me.Chk4105.TabIndex = 285
        Me.Chk4105.UseVisualStyleBackColor = True
        '
        'Chk4104
        '
        Me.Chk4104.AutoSize = True
        Me.Chk4104.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4104.Location = New System.Drawing.Point(304, 256)
        Me.Chk4104.Name = "Chk4104"
        Me.Chk4104.Size = New System.Drawing.Size(15, 14)
        Me.Chk4104.TabIndex = 284
        Me.Chk4104.UseVisualStyleBackColor = True
        '
        'Chk4103
        '
        Me.Chk4103.AutoSize = True
        Me.Chk4103.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4103.Location = New System.Drawing.Point(355, 256)
        Me.Chk4103.Name = "Chk4103"
        Me.Chk4103.Size = New System.Drawing.Size(15, 14)
        Me.Chk4103.TabIndex = 283
        Me.Chk4103.UseVisualStyleBackColor = True
        '
        'Chk4102
        '
        Me.Chk4102.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4102.Location = New System.Drawing.Point(379, 253)
        Me.Chk4102.Name = "Chk4102"
        Me.Chk4102.Size = New System.Drawing.Size(200, 22)
        Me.Chk4102.TabIndex = 282
        Me.Chk4102.Text = "التفويض"
        Me.Chk4102.UseVisualStyleBackColor = True
        '
        'Chk4101
        '
        Me.Chk4101.AutoSize = True
        Me.Chk4101.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4101.Location = New System.Drawing.Point(49, 228)
        Me.Chk4101.Name = "Chk4101"
        Me.Chk4101.Size = New System.Drawing.Size(15, 14)
        Me.Chk4101.TabIndex = 281
        Me.Chk4101.UseVisualStyleBackColor = True
        '
        'Chk4100
        '
        Me.Chk4100.AutoSize = True
        Me.Chk4100.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4100.Location = New System.Drawing.Point(100, 228)
        Me.Chk4100.Name = "Chk4100"
        Me.Chk4100.Size = New System.Drawing.Size(15, 14)
        Me.Chk4100.TabIndex = 280
        Me.Chk4100.UseVisualStyleBackColor = True
        '
        'Chk4099
        '
        Me.Chk4099.AutoSize = True
        Me.Chk4099.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4099.Location = New System.Drawing.Point(151, 228)
        Me.Chk4099.Name = "Chk4099"
        Me.Chk4099.Size = New System.Drawing.Size(15, 14)
        Me.Chk4099.TabIndex = 279
        Me.Chk4099.UseVisualStyleBackColor = True
        '
        'Chk4098
        '
        Me.Chk4098.AutoSize = True
        Me.Chk4098.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4098.Location = New System.Drawing.Point(202, 228)
        Me.Chk4098.Name = "Chk4098"
        Me.Chk4098.Size = New System.Drawing.Size(15, 14)
        Me.Chk4098.TabIndex = 278
        Me.Chk4098.UseVisualStyleBackColor = True
        '
        'Chk4097
        '
        Me.Chk4097.AutoSize = True
        Me.Chk4097.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4097.Location = New System.Drawing.Point(253, 228)
        Me.Chk4097.Name = "Chk4097"
        Me.Chk4097.Size = New System.Drawing.Size(15, 14)
        Me.Chk4097.TabIndex = 277
        Me.Chk4097.UseVisualStyleBackColor = True
        '
        'Chk4096
        '
        Me.Chk4096.AutoSize = True
        Me.Chk4096.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4096.Location = New System.Drawing.Point(304, 228)
        Me.Chk4096.Name = "Chk4096"
        Me.Chk4096.Size = New System.Drawing.Size(15, 14)
        Me.Chk4096.TabIndex = 276
        Me.Chk4096.UseVisualStyleBackColor = True
        '
        'Chk4095
        '
        Me.Chk4095.AutoSize = True
        Me.Chk4095.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4095.Location = New System.Drawing.Point(355, 228)
        Me.Chk4095.Name = "Chk4095"
        Me.Chk4095.Size = New System.Drawing.Size(15, 14)
        Me.Chk4095.TabIndex = 275
        Me.Chk4095.UseVisualStyleBackColor = True
        '
        'Chk4094
        '
        Me.Chk4094.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4094.Location = New System.Drawing.Point(379, 225)
        Me.Chk4094.Name = "Chk4094"
        Me.Chk4094.Size = New System.Drawing.Size(200, 22)
        Me.Chk4094.TabIndex = 274
        Me.Chk4094.Text = "المركبــات"
        Me.Chk4094.UseVisualStyleBackColor = True
        '
        'Chk4093
        '
        Me.Chk4093.AutoSize = True
        Me.Chk4093.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4093.Location = New System.Drawing.Point(49, 201)
        Me.Chk4093.Name = "Chk4093"
        Me.Chk4093.Size = New System.Drawing.Size(15, 14)
        Me.Chk4093.TabIndex = 273
        Me.Chk4093.UseVisualStyleBackColor = True
        '
        'Chk4092
        '
        Me.Chk4092.AutoSize = True
        Me.Chk4092.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4092.Location = New System.Drawing.Point(100, 201)
        Me.Chk4092.Name = "Chk4092"
        Me.Chk4092.Size = New System.Drawing.Size(15, 14)
        Me.Chk4092.TabIndex = 272
        Me.Chk4092.UseVisualStyleBackColor = True
        '
        'Chk4091
        '
        Me.Chk4091.AutoSize = True
        Me.Chk4091.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4091.Location = New System.Drawing.Point(151, 201)
        Me.Chk4091.Name = "Chk4091"
        Me.Chk4091.Size = New System.Drawing.Size(15, 14)
        Me.Chk4091.TabIndex = 271
        Me.Chk4091.UseVisualStyleBackColor = True
        '
        'Chk4090
        '
        Me.Chk4090.AutoSize = True
        Me.Chk4090.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4090.Location = New System.Drawing.Point(202, 201)
        Me.Chk4090.Name = "Chk4090"
        Me.Chk4090.Size = New System.Drawing.Size(15, 14)
        Me.Chk4090.TabIndex = 270
        Me.Chk4090.UseVisualStyleBackColor = True
        '
        'Chk4089
        '
        Me.Chk4089.AutoSize = True
        Me.Chk4089.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4089.Location = New System.Drawing.Point(253, 201)
        Me.Chk4089.Name = "Chk4089"
        Me.Chk4089.Size = New System.Drawing.Size(15, 14)
        Me.Chk4089.TabIndex = 269
        Me.Chk4089.UseVisualStyleBackColor = True
        '
        'Chk4088
        '
        Me.Chk4088.AutoSize = True
        Me.Chk4088.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4088.Location = New System.Drawing.Point(304, 201)
        Me.Chk4088.Name = "Chk4088"
        Me.Chk4088.Size = New System.Drawing.Size(15, 14)
        Me.Chk4088.TabIndex = 268
        Me.Chk4088.UseVisualStyleBackColor = True
        '
        'Chk4087
        '
        Me.Chk4087.AutoSize = True
        Me.Chk4087.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4087.Location = New System.Drawing.Point(355, 201)
        Me.Chk4087.Name = "Chk4087"
        Me.Chk4087.Size = New System.Drawing.Size(15, 14)
        Me.Chk4087.TabIndex = 267
        Me.Chk4087.UseVisualStyleBackColor = True
        '
        'Chk4086
        '
        Me.Chk4086.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4086.Location = New System.Drawing.Point(379, 198)
        Me.Chk4086.Name = "Chk4086"
        Me.Chk4086.Size = New System.Drawing.Size(200, 22)
        Me.Chk4086.TabIndex = 266
        Me.Chk4086.Text = "القوائم المنسدله "
        Me.Chk4086.UseVisualStyleBackColor = True
        '
        'Chk4066
        '
        Me.Chk4066.AutoSize = True
        Me.Chk4066.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4066.Location = New System.Drawing.Point(355, 175)
        Me.Chk4066.Name = "Chk4066"
        Me.Chk4066.Size = New System.Drawing.Size(15, 14)
        Me.Chk4066.TabIndex = 265
        Me.Chk4066.UseVisualStyleBackColor = True
        '
        'Chk4065
        '
        Me.Chk4065.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4065.Location = New System.Drawing.Point(379, 170)
        Me.Chk4065.Name = "Chk4065"
        Me.Chk4065.Size = New System.Drawing.Size(200, 22)
        Me.Chk4065.TabIndex = 264
        Me.Chk4065.Text = "الاستبعاد"
        Me.Chk4065.UseVisualStyleBackColor = True
        '
        'Chk4064
        '
        Me.Chk4064.AutoSize = True
        Me.Chk4064.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4064.Location = New System.Drawing.Point(49, 147)
        Me.Chk4064.Name = "Chk4064"
        Me.Chk4064.Size = New System.Drawing.Size(15, 14)
        Me.Chk4064.TabIndex = 263
        Me.Chk4064.UseVisualStyleBackColor = True
        '
        'Chk4063
        '
        Me.Chk4063.AutoSize = True
        Me.Chk4063.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4063.Location = New System.Drawing.Point(100, 147)
        Me.Chk4063.Name = "Chk4063"
        Me.Chk4063.Size = New System.Drawing.Size(15, 14)
        Me.Chk4063.TabIndex = 262
        Me.Chk4063.UseVisualStyleBackColor = True
        '
        'Chk4062
        '
        Me.Chk4062.AutoSize = True
        Me.Chk4062.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4062.Location = New System.Drawing.Point(151, 147)
        Me.Chk4062.Name = "Chk4062"
        Me.Chk4062.Size = New System.Drawing.Size(15, 14)
        Me.Chk4062.TabIndex = 261
        Me.Chk4062.UseVisualStyleBackColor = True
        '
        'Chk4061
        '
        Me.Chk4061.AutoSize = True
        Me.Chk4061.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4061.Location = New System.Drawing.Point(202, 147)
        Me.Chk4061.Name = "Chk4061"
        Me.Chk4061.Size = New System.Drawing.Size(15, 14)
        Me.Chk4061.TabIndex = 260
        Me.Chk4061.UseVisualStyleBackColor = True
        '
        'Chk4060
        '
        Me.Chk4060.AutoSize = True
        Me.Chk4060.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4060.Location = New System.Drawing.Point(253, 147)
        Me.Chk4060.Name = "Chk4060"
        Me.Chk4060.Size = New System.Drawing.Size(15, 14)
        Me.Chk4060.TabIndex = 259
        Me.Chk4060.UseVisualStyleBackColor = True
        '
        'Chk4059
        '
        Me.Chk4059.AutoSize = True
        Me.Chk4059.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4059.Location = New System.Drawing.Point(304, 147)
        Me.Chk4059.Name = "Chk4059"
        Me.Chk4059.Size = New System.Drawing.Size(15, 14)
        Me.Chk4059.TabIndex = 258
        Me.Chk4059.UseVisualStyleBackColor = True
        '
        'Chk4058
        '
        Me.Chk4058.AutoSize = True
        Me.Chk4058.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4058.Location = New System.Drawing.Point(355, 147)
        Me.Chk4058.Name = "Chk4058"
        Me.Chk4058.Size = New System.Drawing.Size(15, 14)
        Me.Chk4058.TabIndex = 257
        Me.Chk4058.UseVisualStyleBackColor = True
        '
        'Chk4057
        '
        Me.Chk4057.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4057.Location = New System.Drawing.Point(379, 142)
        Me.Chk4057.Name = "Chk4057"
        Me.Chk4057.Size = New System.Drawing.Size(200, 22)
        Me.Chk4057.TabIndex = 256
        Me.Chk4057.Text = "صرف متعدد"
        Me.Chk4057.UseVisualStyleBackColor = True
        '
        'Chk4056
        '
        Me.Chk4056.AutoSize = True
        Me.Chk4056.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4056.Location = New System.Drawing.Point(49, 119)
        Me.Chk4056.Name = "Chk4056"
        Me.Chk4056.Size = New System.Drawing.Size(15, 14)
        Me.Chk4056.TabIndex = 255
        Me.Chk4056.UseVisualStyleBackColor = True
        '
        'Chk4055
        '
        Me.Chk4055.AutoSize = True
        Me.Chk4055.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4055.Location = New System.Drawing.Point(100, 119)
        Me.Chk4055.Name = "Chk4055"
        Me.Chk4055.Size = New System.Drawing.Size(15, 14)
        Me.Chk4055.TabIndex = 254
        Me.Chk4055.UseVisualStyleBackColor = True
        '
        'Chk4054
        '
        Me.Chk4054.AutoSize = True
        Me.Chk4054.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4054.Location = New System.Drawing.Point(151, 119)
        Me.Chk4054.Name = "Chk4054"
        Me.Chk4054.Size = New System.Drawing.Size(15, 14)
        Me.Chk4054.TabIndex = 253
        Me.Chk4054.UseVisualStyleBackColor = True
        '
        'Chk4053
        '
        Me.Chk4053.AutoSize = True
        Me.Chk4053.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4053.Location = New System.Drawing.Point(202, 119)
        Me.Chk4053.Name = "Chk4053"
        Me.Chk4053.Size = New System.Drawing.Size(15, 14)
        Me.Chk4053.TabIndex = 252
        Me.Chk4053.UseVisualStyleBackColor = True
        '
        'Chk4052
        '
        Me.Chk4052.AutoSize = True
        Me.Chk4052.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4052.Location = New System.Drawing.Point(253, 119)
        Me.Chk4052.Name = "Chk4052"
        Me.Chk4052.Size = New System.Drawing.Size(15, 14)
        Me.Chk4052.TabIndex = 251
        Me.Chk4052.UseVisualStyleBackColor = True
        '
        'Chk4051
        '
        Me.Chk4051.AutoSize = True
        Me.Chk4051.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4051.Location = New System.Drawing.Point(304, 119)
        Me.Chk4051.Name = "Chk4051"
        Me.Chk4051.Size = New System.Drawing.Size(15, 14)
        Me.Chk4051.TabIndex = 250
        Me.Chk4051.UseVisualStyleBackColor = True
        '
        'Chk4050
        '
        Me.Chk4050.AutoSize = True
        Me.Chk4050.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4050.Location = New System.Drawing.Point(355, 119)
        Me.Chk4050.Name = "Chk4050"
        Me.Chk4050.Size = New System.Drawing.Size(15, 14)
        Me.Chk4050.TabIndex = 249
        Me.Chk4050.UseVisualStyleBackColor = True
        '
        'Chk4049
        '
        Me.Chk4049.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4049.Location = New System.Drawing.Point(379, 114)
        Me.Chk4049.Name = "Chk4049"
        Me.Chk4049.Size = New System.Drawing.Size(200, 22)
        Me.Chk4049.TabIndex = 248
        Me.Chk4049.Text = "قبض متعدد"
        Me.Chk4049.UseVisualStyleBackColor = True
        '
        'Chk4048
        '
        Me.Chk4048.AutoSize = True
        Me.Chk4048.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4048.Location = New System.Drawing.Point(49, 91)
        Me.Chk4048.Name = "Chk4048"
        Me.Chk4048.Size = New System.Drawing.Size(15, 14)
        Me.Chk4048.TabIndex = 247
        Me.Chk4048.UseVisualStyleBackColor = True
        '
        'Chk4047
        '
        Me.Chk4047.AutoSize = True
        Me.Chk4047.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4047.Location = New System.Drawing.Point(100, 91)
        Me.Chk4047.Name = "Chk4047"
        Me.Chk4047.Size = New System.Drawing.Size(15, 14)
        Me.Chk4047.TabIndex = 246
        Me.Chk4047.UseVisualStyleBackColor = True
        '
        'Chk4046
        '
        Me.Chk4046.AutoSize = True
        Me.Chk4046.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4046.Location = New System.Drawing.Point(151, 91)
        Me.Chk4046.Name = "Chk4046"
        Me.Chk4046.Size = New System.Drawing.Size(15, 14)
        Me.Chk4046.TabIndex = 245
        Me.Chk4046.UseVisualStyleBackColor = True
        '
        'Chk4045
        '
        Me.Chk4045.AutoSize = True
        Me.Chk4045.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4045.Location = New System.Drawing.Point(202, 91)
        Me.Chk4045.Name = "Chk4045"
        Me.Chk4045.Size = New System.Drawing.Size(15, 14)
        Me.Chk4045.TabIndex = 244
        Me.Chk4045.UseVisualStyleBackColor = True
        '
        'Chk4044
        '
        Me.Chk4044.AutoSize = True
        Me.Chk4044.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4044.Location = New System.Drawing.Point(253, 91)
        Me.Chk4044.Name = "Chk4044"
        Me.Chk4044.Size = New System.Drawing.Size(15, 14)
        Me.Chk4044.TabIndex = 243
        Me.Chk4044.UseVisualStyleBackColor = True
        '
        'Chk4043
        '
        Me.Chk4043.AutoSize = True
        Me.Chk4043.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4043.Location = New System.Drawing.Point(304, 91)
        Me.Chk4043.Name = "Chk4043"
        Me.Chk4043.Size = New System.Drawing.Size(15, 14)
        Me.Chk4043.TabIndex = 242
        Me.Chk4043.UseVisualStyleBackColor = True
        '
        'Chk4042
        '
        Me.Chk4042.AutoSize = True
        Me.Chk4042.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4042.Location = New System.Drawing.Point(355, 91)
        Me.Chk4042.Name = "Chk4042"
        Me.Chk4042.Size = New System.Drawing.Size(15, 14)
        Me.Chk4042.TabIndex = 241
        Me.Chk4042.UseVisualStyleBackColor = True
        '
        'Chk4041
        '
        Me.Chk4041.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4041.Location = New System.Drawing.Point(379, 86)
        Me.Chk4041.Name = "Chk4041"
        Me.Chk4041.Size = New System.Drawing.Size(200, 22)
        Me.Chk4041.TabIndex = 240
        Me.Chk4041.Text = "سند الصرف"
        Me.Chk4041.UseVisualStyleBackColor = True
        '
        'Chk4040
        '
        Me.Chk4040.AutoSize = True
        Me.Chk4040.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4040.Location = New System.Drawing.Point(49, 63)
        Me.Chk4040.Name = "Chk4040"
        Me.Chk4040.Size = New System.Drawing.Size(15, 14)
        Me.Chk4040.TabIndex = 239
        Me.Chk4040.UseVisualStyleBackColor = True
        '
        'Chk4039
        '
        Me.Chk4039.AutoSize = True
        Me.Chk4039.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4039.Location = New System.Drawing.Point(100, 63)
        Me.Chk4039.Name = "Chk4039"
        Me.Chk4039.Size = New System.Drawing.Size(15, 14)
        Me.Chk4039.TabIndex = 238
        Me.Chk4039.UseVisualStyleBackColor = True
        '
        'Chk4038
        '
        Me.Chk4038.AutoSize = True
        Me.Chk4038.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4038.Location = New System.Drawing.Point(151, 63)
        Me.Chk4038.Name = "Chk4038"
        Me.Chk4038.Size = New System.Drawing.Size(15, 14)
        Me.Chk4038.TabIndex = 237
        Me.Chk4038.UseVisualStyleBackColor = True
        '
        'Chk4037
        '
        Me.Chk4037.AutoSize = True
        Me.Chk4037.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4037.Location = New System.Drawing.Point(202, 63)
        Me.Chk4037.Name = "Chk4037"
        Me.Chk4037.Size = New System.Drawing.Size(15, 14)
        Me.Chk4037.TabIndex = 236
        Me.Chk4037.UseVisualStyleBackColor = True
        '
        'Chk4036
        '
        Me.Chk4036.AutoSize = True
        Me.Chk4036.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4036.Location = New System.Drawing.Point(253, 63)
        Me.Chk4036.Name = "Chk4036"
        Me.Chk4036.Size = New System.Drawing.Size(15, 14)
        Me.Chk4036.TabIndex = 235
        Me.Chk4036.UseVisualStyleBackColor = True
        '
        'Chk4035
        '
        Me.Chk4035.AutoSize = True
        Me.Chk4035.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4035.Location = New System.Drawing.Point(304, 63)
        Me.Chk4035.Name = "Chk4035"
        Me.Chk4035.Size = New System.Drawing.Size(15, 14)
        Me.Chk4035.TabIndex = 234
        Me.Chk4035.UseVisualStyleBackColor = True
        '
        'Chk4034
        '
        Me.Chk4034.AutoSize = True
        Me.Chk4034.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4034.Location = New System.Drawing.Point(355, 63)
        Me.Chk4034.Name = "Chk4034"
        Me.Chk4034.Size = New System.Drawing.Size(15, 14)
        Me.Chk4034.TabIndex = 233
        Me.Chk4034.UseVisualStyleBackColor = True
        '
        'Chk4033
        '
        Me.Chk4033.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4033.Location = New System.Drawing.Point(379, 58)
        Me.Chk4033.Name = "Chk4033"
        Me.Chk4033.Size = New System.Drawing.Size(200, 22)
        Me.Chk4033.TabIndex = 232
        Me.Chk4033.Text = "سند القبض"
        Me.Chk4033.UseVisualStyleBackColor = True
        '
        'Chk4032
        '
        Me.Chk4032.AutoSize = True
        Me.Chk4032.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4032.Location = New System.Drawing.Point(49, 35)
        Me.Chk4032.Name = "Chk4032"
        Me.Chk4032.Size = New System.Drawing.Size(15, 14)
        Me.Chk4032.TabIndex = 231
        Me.Chk4032.UseVisualStyleBackColor = True
        '
        'Chk4031
        '
        Me.Chk4031.AutoSize = True
        Me.Chk4031.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4031.Location = New System.Drawing.Point(100, 35)
        Me.Chk4031.Name = "Chk4031"
        Me.Chk4031.Size = New System.Drawing.Size(15, 14)
        Me.Chk4031.TabIndex = 230
        Me.Chk4031.UseVisualStyleBackColor = True
        '
        'Chk4030
        '
        Me.Chk4030.AutoSize = True
        Me.Chk4030.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4030.Location = New System.Drawing.Point(151, 35)
        Me.Chk4030.Name = "Chk4030"
        Me.Chk4030.Size = New System.Drawing.Size(15, 14)
        Me.Chk4030.TabIndex = 229
        Me.Chk4030.UseVisualStyleBackColor = True
        '
        'Chk4029
        '
        Me.Chk4029.AutoSize = True
        Me.Chk4029.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4029.Location = New System.Drawing.Point(202, 35)
        Me.Chk4029.Name = "Chk4029"
        Me.Chk4029.Size = New System.Drawing.Size(15, 14)
        Me.Chk4029.TabIndex = 228
        Me.Chk4029.UseVisualStyleBackColor = True
        '
        'Chk4028
        '
        Me.Chk4028.AutoSize = True
        Me.Chk4028.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4028.Location = New System.Drawing.Point(253, 35)
        Me.Chk4028.Name = "Chk4028"
        Me.Chk4028.Size = New System.Drawing.Size(15, 14)
        Me.Chk4028.TabIndex = 227
        Me.Chk4028.UseVisualStyleBackColor = True
        '
        'Chk4027
        '
        Me.Chk4027.AutoSize = True
        Me.Chk4027.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4027.Location = New System.Drawing.Point(304, 35)
        Me.Chk4027.Name = "Chk4027"
        Me.Chk4027.Size = New System.Drawing.Size(15, 14)
        Me.Chk4027.TabIndex = 226
        Me.Chk4027.UseVisualStyleBackColor = True
        '
        'Chk4026
        '
        Me.Chk4026.AutoSize = True
        Me.Chk4026.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4026.Location = New System.Drawing.Point(355, 35)
        Me.Chk4026.Name = "Chk4026"
        Me.Chk4026.Size = New System.Drawing.Size(15, 14)
        Me.Chk4026.TabIndex = 225
        Me.Chk4026.UseVisualStyleBackColor = True
        '
        'Chk4025
        '
        Me.Chk4025.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4025.Location = New System.Drawing.Point(379, 30)
        Me.Chk4025.Name = "Chk4025"
        Me.Chk4025.Size = New System.Drawing.Size(200, 22)
        Me.Chk4025.TabIndex = 224
        Me.Chk4025.Text = "قيد اليومية"
        Me.Chk4025.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.BackColor = System.Drawing.Color.SkyBlue
        Me.FlowLayoutPanel5.Controls.Add(Me.Label12)
        Me.FlowLayoutPanel5.Controls.Add(Me.Label13)
        Me.FlowLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FlowLayoutPanel5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(585, 26)
        Me.FlowLayoutPanel5.TabIndex = 223
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label12.Location = New System.Drawing.Point(382, 3)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(200, 20)
        Me.Label12.TabIndex = 126
        Me.Label12.Text = "     البيـــــــــــــان     "
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label13.Location = New System.Drawing.Point(12, 3)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(370, 20)
        Me.Label13.TabIndex = 127
        Me.Label13.Text = "عـام  |  اضافة  |  تعديل  |  حذف  |  عرض  |  حفظ  |  طباعة "
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Chk4129)
        Me.TabPage7.Controls.Add(Me.Chk4124)
        Me.TabPage7.Controls.Add(Me.Chk4122)
        Me.TabPage7.Controls.Add(Me.Chk4121)
        Me.TabPage7.Controls.Add(Me.Chk4120)
        Me.TabPage7.Controls.Add(Me.Chk4082)
        Me.TabPage7.Controls.Add(Me.Chk4081)
        Me.TabPage7.Controls.Add(Me.Chk4080)
        Me.TabPage7.Controls.Add(Me.Chk4079)
        Me.TabPage7.Controls.Add(Me.Chk4078)
        Me.TabPage7.Controls.Add(Me.Chk4077)
        Me.TabPage7.Controls.Add(Me.Chk4076)
        Me.TabPage7.Controls.Add(Me.Chk4075)
        Me.TabPage7.Controls.Add(Me.Chk4074)
        Me.TabPage7.Controls.Add(Me.Chk4073)
        Me.TabPage7.Controls.Add(Me.Chk4072)
        Me.TabPage7.Controls.Add(Me.Chk4071)
        Me.TabPage7.Controls.Add(Me.Chk4070)
        Me.TabPage7.Controls.Add(Me.Chk4069)
        Me.TabPage7.Controls.Add(Me.Chk4068)
        Me.TabPage7.Controls.Add(Me.Chk4067)
        Me.TabPage7.Controls.Add(Me.FlowLayoutPanel6)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(585, 456)
        Me.TabPage7.TabIndex = 5
        Me.TabPage7.Text = "التقارير"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Chk4129
        '
        Me.Chk4129.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4129.Location = New System.Drawing.Point(138, 172)
        Me.Chk4129.Name = "Chk4129"
        Me.Chk4129.Size = New System.Drawing.Size(200, 22)
        Me.Chk4129.TabIndex = 383
        Me.Chk4129.Text = "المراقبة الادارية"
        Me.Chk4129.UseVisualStyleBackColor = True
        '
        'Chk4124
        '
        Me.Chk4124.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4124.Location = New System.Drawing.Point(138, 150)
        Me.Chk4124.Name = "Chk4124"
        Me.Chk4124.Size = New System.Drawing.Size(200, 22)
        Me.Chk4124.TabIndex = 382
        Me.Chk4124.Text = "صيانة قواعد البيانات"
        Me.Chk4124.UseVisualStyleBackColor = True
        '
        'Chk4122
        '
        Me.Chk4122.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4122.Location = New System.Drawing.Point(138, 122)
        Me.Chk4122.Name = "Chk4122"
        Me.Chk4122.Size = New System.Drawing.Size(200, 22)
        Me.Chk4122.TabIndex = 381
        Me.Chk4122.Text = "تقرير المخالفات"
        Me.Chk4122.UseVisualStyleBackColor = True
        '
        'Chk4121
        '
        Me.Chk4121.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4121.Location = New System.Drawing.Point(138, 94)
        Me.Chk4121.Name = "Chk4121"
        Me.Chk4121.Size = New System.Drawing.Size(200, 22)
        Me.Chk4121.TabIndex = 380
        Me.Chk4121.Text = "تقرير التفاويض"
        Me.Chk4121.UseVisualStyleBackColor = True
        '
        'Chk4120
        '
        Me.Chk4120.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4120.Location = New System.Drawing.Point(138, 66)
        Me.Chk4120.Name = "Chk4120"
        Me.Chk4120.Size = New System.Drawing.Size(200, 22)
        Me.Chk4120.TabIndex = 379
        Me.Chk4120.Text = "تقرير السيارات/العملاء"
        Me.Chk4120.UseVisualStyleBackColor = True
        '
        'Chk4082
        '
        Me.Chk4082.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4082.Location = New System.Drawing.Point(138, 38)
        Me.Chk4082.Name = "Chk4082"
        Me.Chk4082.Size = New System.Drawing.Size(200, 22)
        Me.Chk4082.TabIndex = 378
        Me.Chk4082.Text = "تقرير مركز التكلفة"
        Me.Chk4082.UseVisualStyleBackColor = True
        '
        'Chk4081
        '
        Me.Chk4081.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4081.Location = New System.Drawing.Point(380, 424)
        Me.Chk4081.Name = "Chk4081"
        Me.Chk4081.Size = New System.Drawing.Size(200, 22)
        Me.Chk4081.TabIndex = 377
        Me.Chk4081.Text = "الحركة التفصيلية للضريبة "
        Me.Chk4081.UseVisualStyleBackColor = True
        '
        'Chk4080
        '
        Me.Chk4080.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4080.Location = New System.Drawing.Point(380, 396)
        Me.Chk4080.Name = "Chk4080"
        Me.Chk4080.Size = New System.Drawing.Size(200, 22)
        Me.Chk4080.TabIndex = 376
        Me.Chk4080.Text = "مبيعات المندوبين "
        Me.Chk4080.UseVisualStyleBackColor = True
        '
        'Chk4079
        '
        Me.Chk4079.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4079.Location = New System.Drawing.Point(380, 368)
        Me.Chk4079.Name = "Chk4079"
        Me.Chk4079.Size = New System.Drawing.Size(200, 22)
        Me.Chk4079.TabIndex = 375
        Me.Chk4079.Text = "النشاط التجاري"
        Me.Chk4079.UseVisualStyleBackColor = True
        '
        'Chk4078
        '
        Me.Chk4078.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4078.Location = New System.Drawing.Point(380, 340)
        Me.Chk4078.Name = "Chk4078"
        Me.Chk4078.Size = New System.Drawing.Size(200, 22)
        Me.Chk4078.TabIndex = 374
        Me.Chk4078.Text = "تقرير الحركة التجارية للاصناف "
        Me.Chk4078.UseVisualStyleBackColor = True
        '
        'Chk4077
        '
        Me.Chk4077.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4077.Location = New System.Drawing.Point(380, 312)
        Me.Chk4077.Name = "Chk4077"
        Me.Chk4077.Size = New System.Drawing.Size(200, 22)
        Me.Chk4077.TabIndex = 373
        Me.Chk4077.Text = "تقرير حركة الاصناف "
        Me.Chk4077.UseVisualStyleBackColor = True
        '
        'Chk4076
        '
        Me.Chk4076.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4076.Location = New System.Drawing.Point(380, 284)
        Me.Chk4076.Name = "Chk4076"
        Me.Chk4076.Size = New System.Drawing.Size(200, 22)
        Me.Chk4076.TabIndex = 372
        Me.Chk4076.Text = "دفتر القيود اليومية "
        Me.Chk4076.UseVisualStyleBackColor = True
        '
        'Chk4075
        '
        Me.Chk4075.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4075.Location = New System.Drawing.Point(380, 256)
        Me.Chk4075.Name = "Chk4075"
        Me.Chk4075.Size = New System.Drawing.Size(200, 22)
        Me.Chk4075.TabIndex = 371
        Me.Chk4075.Text = "استهلاك الاصول الثابتة"
        Me.Chk4075.UseVisualStyleBackColor = True
        '
        'Chk4074
        '
        Me.Chk4074.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4074.Location = New System.Drawing.Point(380, 228)
        Me.Chk4074.Name = "Chk4074"
        Me.Chk4074.Size = New System.Drawing.Size(200, 22)
        Me.Chk4074.TabIndex = 370
        Me.Chk4074.Text = "بيانات الحسابات الجزئية "
        Me.Chk4074.UseVisualStyleBackColor = True
        '
        'Chk4073
        '
        Me.Chk4073.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4073.Location = New System.Drawing.Point(380, 200)
        Me.Chk4073.Name = "Chk4073"
        Me.Chk4073.Size = New System.Drawing.Size(200, 22)
        Me.Chk4073.TabIndex = 369
        Me.Chk4073.Text = "الميزانية العمومية "
        Me.Chk4073.UseVisualStyleBackColor = True
        '
        'Chk4072
        '
        Me.Chk4072.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4072.Location = New System.Drawing.Point(379, 172)
        Me.Chk4072.Name = "Chk4072"
        Me.Chk4072.Size = New System.Drawing.Size(200, 22)
        Me.Chk4072.TabIndex = 361
        Me.Chk4072.Text = "كشف حساب مركز التكلفة"
        Me.Chk4072.UseVisualStyleBackColor = True
        '
        'Chk4071
        '
        Me.Chk4071.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4071.Location = New System.Drawing.Point(379, 144)
        Me.Chk4071.Name = "Chk4071"
        Me.Chk4071.Size = New System.Drawing.Size(200, 22)
        Me.Chk4071.TabIndex = 353
        Me.Chk4071.Text = "تقرير قايمة الدخل "
        Me.Chk4071.UseVisualStyleBackColor = True
        '
        'Chk4070
        '
        Me.Chk4070.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4070.Location = New System.Drawing.Point(379, 116)
        Me.Chk4070.Name = "Chk4070"
        Me.Chk4070.Size = New System.Drawing.Size(200, 22)
        Me.Chk4070.TabIndex = 345
        Me.Chk4070.Text = "تقرير كشف حساب مفصل"
        Me.Chk4070.UseVisualStyleBackColor = True
        '
        'Chk4069
        '
        Me.Chk4069.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4069.Location = New System.Drawing.Point(379, 88)
        Me.Chk4069.Name = "Chk4069"
        Me.Chk4069.Size = New System.Drawing.Size(200, 22)
        Me.Chk4069.TabIndex = 337
        Me.Chk4069.Text = "الارصدة الشهرية للعملاء"
        Me.Chk4069.UseVisualStyleBackColor = True
        '
        'Chk4068
        '
        Me.Chk4068.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4068.Location = New System.Drawing.Point(379, 60)
        Me.Chk4068.Name = "Chk4068"
        Me.Chk4068.Size = New System.Drawing.Size(200, 22)
        Me.Chk4068.TabIndex = 329
        Me.Chk4068.Text = "اعمار ديون العملاء"
        Me.Chk4068.UseVisualStyleBackColor = True
        '
        'Chk4067
        '
        Me.Chk4067.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4067.Location = New System.Drawing.Point(379, 32)
        Me.Chk4067.Name = "Chk4067"
        Me.Chk4067.Size = New System.Drawing.Size(200, 22)
        Me.Chk4067.TabIndex = 321
        Me.Chk4067.Text = "ميزان المراجعة"
        Me.Chk4067.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.BackColor = System.Drawing.Color.SkyBlue
        Me.FlowLayoutPanel6.Controls.Add(Me.Label14)
        Me.FlowLayoutPanel6.Controls.Add(Me.Label15)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FlowLayoutPanel6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(579, 26)
        Me.FlowLayoutPanel6.TabIndex = 320
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label14.Location = New System.Drawing.Point(376, 3)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(200, 20)
        Me.Label14.TabIndex = 126
        Me.Label14.Text = "     البيـــــــــــــان     "
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label15.Location = New System.Drawing.Point(6, 3)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(370, 20)
        Me.Label15.TabIndex = 127
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Chk4130)
        Me.TabPage8.Controls.Add(Me.Chk4128)
        Me.TabPage8.Controls.Add(Me.Chk4127)
        Me.TabPage8.Controls.Add(Me.Chk4126)
        Me.TabPage8.Controls.Add(Me.Chk4125)
        Me.TabPage8.Controls.Add(Me.FlowLayoutPanel8)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(585, 456)
        Me.TabPage8.TabIndex = 6
        Me.TabPage8.Text = "خيارات"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Chk4130
        '
        Me.Chk4130.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4130.Location = New System.Drawing.Point(379, 144)
        Me.Chk4130.Name = "Chk4130"
        Me.Chk4130.Size = New System.Drawing.Size(200, 22)
        Me.Chk4130.TabIndex = 327
        Me.Chk4130.Text = "الفترات المفصولة"
        Me.Chk4130.UseVisualStyleBackColor = True
        '
        'Chk4128
        '
        Me.Chk4128.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4128.Location = New System.Drawing.Point(379, 116)
        Me.Chk4128.Name = "Chk4128"
        Me.Chk4128.Size = New System.Drawing.Size(200, 22)
        Me.Chk4128.TabIndex = 326
        Me.Chk4128.Text = "ارسال رساله"
        Me.Chk4128.UseVisualStyleBackColor = True
        '
        'Chk4127
        '
        Me.Chk4127.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4127.Location = New System.Drawing.Point(379, 88)
        Me.Chk4127.Name = "Chk4127"
        Me.Chk4127.Size = New System.Drawing.Size(200, 22)
        Me.Chk4127.TabIndex = 325
        Me.Chk4127.Text = "اعدادات خاصة "
        Me.Chk4127.UseVisualStyleBackColor = True
        '
        'Chk4126
        '
        Me.Chk4126.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4126.Location = New System.Drawing.Point(379, 60)
        Me.Chk4126.Name = "Chk4126"
        Me.Chk4126.Size = New System.Drawing.Size(200, 22)
        Me.Chk4126.TabIndex = 324
        Me.Chk4126.Text = "استعلام حسابات"
        Me.Chk4126.UseVisualStyleBackColor = True
        '
        'Chk4125
        '
        Me.Chk4125.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4125.Location = New System.Drawing.Point(379, 32)
        Me.Chk4125.Name = "Chk4125"
        Me.Chk4125.Size = New System.Drawing.Size(200, 22)
        Me.Chk4125.TabIndex = 323
        Me.Chk4125.Text = "تصميم طباعة السندات"
        Me.Chk4125.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel8
        '
        Me.FlowLayoutPanel8.BackColor = System.Drawing.Color.SkyBlue
        Me.FlowLayoutPanel8.Controls.Add(Me.Label18)
        Me.FlowLayoutPanel8.Controls.Add(Me.Label19)
        Me.FlowLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel8.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        Me.FlowLayoutPanel8.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FlowLayoutPanel8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel8.Size = New System.Drawing.Size(579, 26)
        Me.FlowLayoutPanel8.TabIndex = 322
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label18.Location = New System.Drawing.Point(376, 3)
        Me.Label18.Margin = New System.Windows.Forms.Padding(0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(200, 20)
        Me.Label18.TabIndex = 126
        Me.Label18.Text = "     البيـــــــــــــان     "
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label19.Location = New System.Drawing.Point(6, 3)
        Me.Label19.Margin = New System.Windows.Forms.Padding(0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(370, 20)
        Me.Label19.TabIndex = 127
        '
        'Lnkexit
        '
        Me.Lnkexit.AutoSize = True
        Me.Lnkexit.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lnkexit.Location = New System.Drawing.Point(587, 6)
        Me.Lnkexit.Name = "Lnkexit"
        Me.Lnkexit.Size = New System.Drawing.Size(166, 17)
        Me.Lnkexit.TabIndex = 129
        Me.Lnkexit.TabStop = True
        Me.Lnkexit.Text = "الخروج من نافذة الصلاحيات "
        '
        'GRB7
        '
        Me.GRB7.Controls.Add(Me.TabCtrl07)
        Me.GRB7.Controls.Add(Me.ChkAll7)
        Me.GRB7.Controls.Add(Me.BtnSave05)
        Me.GRB7.Controls.Add(Me.BtnExit05)
        Me.GRB7.Controls.Add(Me.BrnCarAll07)
        Me.GRB7.Controls.Add(Me.BrnResCar07)
        Me.GRB7.Location = New System.Drawing.Point(34, 105)
        Me.GRB7.Name = "GRB7"
        Me.GRB7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB7.Size = New System.Drawing.Size(601, 535)
        Me.GRB7.TabIndex = 130
        Me.GRB7.TabStop = False
        '
        'TabCtrl07
        '
        Me.TabCtrl07.Controls.Add(Me.TabPage10)
        Me.TabCtrl07.Controls.Add(Me.TabPage11)
        Me.TabCtrl07.Controls.Add(Me.TabPage12)
        Me.TabCtrl07.Controls.Add(Me.TabPage9)
        Me.TabCtrl07.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TabCtrl07.Location = New System.Drawing.Point(4, 12)
        Me.TabCtrl07.Name = "TabCtrl07"
        Me.TabCtrl07.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabCtrl07.RightToLeftLayout = True
        Me.TabCtrl07.SelectedIndex = 0
        Me.TabCtrl07.Size = New System.Drawing.Size(593, 485)
        Me.TabCtrl07.TabIndex = 85
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Chk5169)
        Me.TabPage10.Controls.Add(Me.Chk5168)
        Me.TabPage10.Controls.Add(Me.Chk5167)
        Me.TabPage10.Controls.Add(Me.Chk5166)
        Me.TabPage10.Controls.Add(Me.Chk5165)
        Me.TabPage10.Controls.Add(Me.Chk5164)
        Me.TabPage10.Controls.Add(Me.Chk5163)
        Me.TabPage10.Controls.Add(Me.Chk5162)
        Me.TabPage10.Controls.Add(Me.Chk5161)
        Me.TabPage10.Controls.Add(Me.Chk5160)
        Me.TabPage10.Controls.Add(Me.Chk5159)
        Me.TabPage10.Controls.Add(Me.Chk5158)
        Me.TabPage10.Controls.Add(Me.Chk5157)
        Me.TabPage10.Controls.Add(Me.Chk5156)
        Me.TabPage10.Controls.Add(Me.Chk5155)
        Me.TabPage10.Controls.Add(Me.Chk5154)
        Me.TabPage10.Controls.Add(Me.Chk5153)
        Me.TabPage10.Controls.Add(Me.Chk5152)
        Me.TabPage10.Controls.Add(Me.Chk5151)
        Me.TabPage10.Controls.Add(Me.Chk5150)
        Me.TabPage10.Controls.Add(Me.Chk5149)
        Me.TabPage10.Controls.Add(Me.Chk5148)
        Me.TabPage10.Controls.Add(Me.Chk5147)
        Me.TabPage10.Controls.Add(Me.Chk5146)
        Me.TabPage10.Controls.Add(Me.Chk5145)
        Me.TabPage10.Controls.Add(Me.Chk5144)
        Me.TabPage10.Controls.Add(Me.Chk5143)
        Me.TabPage10.Controls.Add(Me.Chk5142)
        Me.TabPage10.Controls.Add(Me.Chk5141)
        Me.TabPage10.Controls.Add(Me.Chk5140)
        Me.TabPage10.Controls.Add(Me.Chk5139)
        Me.TabPage10.Controls.Add(Me.Chk5138)
        Me.TabPage10.Controls.Add(Me.Chk5137)
        Me.TabPage10.Controls.Add(Me.Chk5136)
        Me.TabPage10.Controls.Add(Me.Chk5135)
        Me.TabPage10.Controls.Add(Me.Chk5134)
        Me.TabPage10.Controls.Add(Me.Chk5133)
        Me.TabPage10.Controls.Add(Me.Chk5132)
        Me.TabPage10.Controls.Add(Me.Chk5131)
        Me.TabPage10.Controls.Add(Me.Chk5130)
        Me.TabPage10.Controls.Add(Me.Chk5129)
        Me.TabPage10.Controls.Add(Me.Chk5128)
        Me.TabPage10.Controls.Add(Me.Chk5127)
        Me.TabPage10.Controls.Add(Me.Chk5126)
        Me.TabPage10.Controls.Add(Me.Chk5125)
        Me.TabPage10.Controls.Add(Me.Chk5124)
        Me.TabPage10.Controls.Add(Me.Chk5123)
        Me.TabPage10.Controls.Add(Me.Chk5122)
        Me.TabPage10.Controls.Add(Me.Chk5121)
        Me.TabPage10.Controls.Add(Me.Chk5120)
        Me.TabPage10.Controls.Add(Me.Chk5119)
        Me.TabPage10.Controls.Add(Me.Chk5118)
        Me.TabPage10.Controls.Add(Me.Chk5117)
        Me.TabPage10.Controls.Add(Me.Chk5116)
        Me.TabPage10.Controls.Add(Me.Chk5115)
        Me.TabPage10.Controls.Add(Me.Chk5114)
        Me.TabPage10.Controls.Add(Me.Chk5113)
        Me.TabPage10.Controls.Add(Me.Chk5112)
        Me.TabPage10.Controls.Add(Me.Chk5111)
        Me.TabPage10.Controls.Add(Me.Chk5110)
        Me.TabPage10.Controls.Add(Me.Chk5109)
        Me.TabPage10.Controls.Add(Me.Chk5108)
        Me.TabPage10.Controls.Add(Me.Chk5107)
        Me.TabPage10.Controls.Add(Me.Chk5106)
        Me.TabPage10.Controls.Add(Me.Chk5105)
        Me.TabPage10.Controls.Add(Me.Chk5104)
        Me.TabPage10.Controls.Add(Me.Chk5103)
        Me.TabPage10.Controls.Add(Me.Chk5102)
        Me.TabPage10.Controls.Add(Me.Chk5101)
        Me.TabPage10.Controls.Add(Me.Chk5100)
        Me.TabPage10.Controls.Add(Me.Chk5099)
        Me.TabPage10.Controls.Add(Me.Chk5098)
        Me.TabPage10.Controls.Add(Me.Chk5097)
        Me.TabPage10.Controls.Add(Me.Chk5096)
        Me.TabPage10.Controls.Add(Me.Chk5095)
        Me.TabPage10.Controls.Add(Me.Chk5094)
        Me.TabPage10.Controls.Add(Me.Chk5093)
        Me.TabPage10.Controls.Add(Me.Chk5092)
        Me.TabPage10.Controls.Add(Me.Chk5091)
        Me.TabPage10.Controls.Add(Me.Chk5090)
        Me.TabPage10.Controls.Add(Me.Chk5089)
        Me.TabPage10.Controls.Add(Me.Chk5088)
        Me.TabPage10.Controls.Add(Me.Chk5087)
        Me.TabPage10.Controls.Add(Me.Chk5086)
        Me.TabPage10.Controls.Add(Me.Chk5085)
        Me.TabPage10.Controls.Add(Me.Chk5084)
        Me.TabPage10.Controls.Add(Me.Chk5083)
        Me.TabPage10.Controls.Add(Me.Chk5082)
        Me.TabPage10.Controls.Add(Me.Chk5081)
        Me.TabPage10.Controls.Add(Me.Chk5080)
        Me.TabPage10.Controls.Add(Me.Chk5079)
        Me.TabPage10.Controls.Add(Me.Chk5078)
        Me.TabPage10.Controls.Add(Me.Chk5077)
        Me.TabPage10.Controls.Add(Me.Chk5076)
        Me.TabPage10.Controls.Add(Me.Chk5075)
        Me.TabPage10.Controls.Add(Me.Chk5074)
        Me.TabPage10.Controls.Add(Me.Chk5073)
        Me.TabPage10.Controls.Add(Me.Chk5072)
        Me.TabPage10.Controls.Add(Me.Chk5071)
        Me.TabPage10.Controls.Add(Me.Chk5070)
        Me.TabPage10.Controls.Add(Me.Chk5069)
        Me.TabPage10.Controls.Add(Me.Chk5068)
        Me.TabPage10.Controls.Add(Me.Chk5067)
        Me.TabPage10.Controls.Add(Me.Chk5066)
        Me.TabPage10.Controls.Add(Me.FlowLayoutPanel11)
        Me.TabPage10.ImageIndex = 2
        Me.TabPage10.Location = New System.Drawing.Point(4, 25)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(585, 456)
        Me.TabPage10.TabIndex = 2
        Me.TabPage10.Text = "المعاملات"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Chk5169
        '
        Me.Chk5169.AutoSize = True
        Me.Chk5169.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5169.Location = New System.Drawing.Point(49, 367)
        Me.Chk5169.Name = "Chk5169"
        Me.Chk5169.Size = New System.Drawing.Size(15, 14)
        Me.Chk5169.TabIndex = 431
        Me.Chk5169.UseVisualStyleBackColor = True
        '
        'Chk5168
        '
        Me.Chk5168.AutoSize = True
        Me.Chk5168.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5168.Location = New System.Drawing.Point(100, 369)
        Me.Chk5168.Name = "Chk5168"
        Me.Chk5168.Size = New System.Drawing.Size(15, 14)
        Me.Chk5168.TabIndex = 430
        Me.Chk5168.UseVisualStyleBackColor = True
        '
        'Chk5167
        '
        Me.Chk5167.AutoSize = True
        Me.Chk5167.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5167.Location = New System.Drawing.Point(151, 369)
        Me.Chk5167.Name = "Chk5167"
        Me.Chk5167.Size = New System.Drawing.Size(15, 14)
        Me.Chk5167.TabIndex = 429
        Me.Chk5167.UseVisualStyleBackColor = True
        '
        'Chk5166
        '
        Me.Chk5166.AutoSize = True
        Me.Chk5166.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5166.Location = New System.Drawing.Point(202, 369)
        Me.Chk5166.Name = "Chk5166"
        Me.Chk5166.Size = New System.Drawing.Size(15, 14)
        Me.Chk5166.TabIndex = 428
        Me.Chk5166.UseVisualStyleBackColor = True
        '
        'Chk5165
        '
        Me.Chk5165.AutoSize = True
        Me.Chk5165.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5165.Location = New System.Drawing.Point(253, 369)
        Me.Chk5165.Name = "Chk5165"
        Me.Chk5165.Size = New System.Drawing.Size(15, 14)
        Me.Chk5165.TabIndex = 427
        Me.Chk5165.UseVisualStyleBackColor = True
        '
        'Chk5164
        '
        Me.Chk5164.AutoSize = True
        Me.Chk5164.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5164.Location = New System.Drawing.Point(304, 369)
        Me.Chk5164.Name = "Chk5164"
        Me.Chk5164.Size = New System.Drawing.Size(15, 14)
        Me.Chk5164.TabIndex = 426
        Me.Chk5164.UseVisualStyleBackColor = True
        '
        'Chk5163
        '
        Me.Chk5163.AutoSize = True
        Me.Chk5163.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5163.Location = New System.Drawing.Point(355, 369)
        Me.Chk5163.Name = "Chk5163"
        Me.Chk5163.Size = New System.Drawing.Size(15, 14)
        Me.Chk5163.TabIndex = 425
        Me.Chk5163.UseVisualStyleBackColor = True
        '
        'Chk5162
        '
        Me.Chk5162.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5162.Location = New System.Drawing.Point(379, 364)
        Me.Chk5162.Name = "Chk5162"
        Me.Chk5162.Size = New System.Drawing.Size(200, 22)
        Me.Chk5162.TabIndex = 424
        Me.Chk5162.Text = "اذن نقل داخلي"
        Me.Chk5162.UseVisualStyleBackColor = True
        '
        'Chk5161
        '
        Me.Chk5161.AutoSize = True
        Me.Chk5161.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5161.Location = New System.Drawing.Point(49, 339)
        Me.Chk5161.Name = "Chk5161"
        Me.Chk5161.Size = New System.Drawing.Size(15, 14)
        Me.Chk5161.TabIndex = 423
        Me.Chk5161.UseVisualStyleBackColor = True
        '
        'Chk5160
        '
        Me.Chk5160.AutoSize = True
        Me.Chk5160.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5160.Location = New System.Drawing.Point(100, 341)
        Me.Chk5160.Name = "Chk5160"
        Me.Chk5160.Size = New System.Drawing.Size(15, 14)
        Me.Chk5160.TabIndex = 422
        Me.Chk5160.UseVisualStyleBackColor = True
        '
        'Chk5159
        '
        Me.Chk5159.AutoSize = True
        Me.Chk5159.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5159.Location = New System.Drawing.Point(151, 341)
        Me.Chk5159.Name = "Chk5159"
        Me.Chk5159.Size = New System.Drawing.Size(15, 14)
        Me.Chk5159.TabIndex = 421
        Me.Chk5159.UseVisualStyleBackColor = True
        '
        'Chk5158
        '
        Me.Chk5158.AutoSize = True
    End Sub
End Class
