Partial Class Form22
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.Chk5158.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5158.Location = New System.Drawing.Point(202, 341)
        Me.Chk5158.Name = "Chk5158"
        Me.Chk5158.Size = New System.Drawing.Size(15, 14)
        Me.Chk5158.TabIndex = 420
        Me.Chk5158.UseVisualStyleBackColor = True
        'Chk5157
        Me.Chk5157.AutoSize = True
        Me.Chk5157.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5157.Location = New System.Drawing.Point(253, 341)
        Me.Chk5157.Name = "Chk5157"
        Me.Chk5157.Size = New System.Drawing.Size(15, 14)
        Me.Chk5157.TabIndex = 419
        Me.Chk5157.UseVisualStyleBackColor = True
        'Chk5156
        Me.Chk5156.AutoSize = True
        Me.Chk5156.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5156.Location = New System.Drawing.Point(304, 341)
        Me.Chk5156.Name = "Chk5156"
        Me.Chk5156.Size = New System.Drawing.Size(15, 14)
        Me.Chk5156.TabIndex = 418
        Me.Chk5156.UseVisualStyleBackColor = True
        'Chk5155
        Me.Chk5155.AutoSize = True
        Me.Chk5155.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5155.Location = New System.Drawing.Point(355, 341)
        Me.Chk5155.Name = "Chk5155"
        Me.Chk5155.Size = New System.Drawing.Size(15, 14)
        Me.Chk5155.TabIndex = 417
        Me.Chk5155.UseVisualStyleBackColor = True
        'Chk5154
        Me.Chk5154.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5154.Location = New System.Drawing.Point(379, 336)
        Me.Chk5154.Name = "Chk5154"
        Me.Chk5154.Size = New System.Drawing.Size(200, 22)
        Me.Chk5154.TabIndex = 416
        Me.Chk5154.Text = "اذن استلام "
        Me.Chk5154.UseVisualStyleBackColor = True
        'Chk5153
        Me.Chk5153.AutoSize = True
        Me.Chk5153.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5153.Location = New System.Drawing.Point(49, 311)
        Me.Chk5153.Name = "Chk5153"
        Me.Chk5153.Size = New System.Drawing.Size(15, 14)
        Me.Chk5153.TabIndex = 415
        Me.Chk5153.UseVisualStyleBackColor = True
        'Chk5152
        Me.Chk5152.AutoSize = True
        Me.Chk5152.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5152.Location = New System.Drawing.Point(100, 313)
        Me.Chk5152.Name = "Chk5152"
        Me.Chk5152.Size = New System.Drawing.Size(15, 14)
        Me.Chk5152.TabIndex = 414
        Me.Chk5152.UseVisualStyleBackColor = True
        'Chk5151
        Me.Chk5151.AutoSize = True
        Me.Chk5151.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5151.Location = New System.Drawing.Point(151, 313)
        Me.Chk5151.Name = "Chk5151"
        Me.Chk5151.Size = New System.Drawing.Size(15, 14)
        Me.Chk5151.TabIndex = 413
        Me.Chk5151.UseVisualStyleBackColor = True
        'Chk5150
        Me.Chk5150.AutoSize = True
        Me.Chk5150.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5150.Location = New System.Drawing.Point(202, 313)
        Me.Chk5150.Name = "Chk5150"
        Me.Chk5150.Size = New System.Drawing.Size(15, 14)
        Me.Chk5150.TabIndex = 412
        Me.Chk5150.UseVisualStyleBackColor = True
        'Chk5149
        Me.Chk5149.AutoSize = True
        Me.Chk5149.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5149.Location = New System.Drawing.Point(253, 313)
        Me.Chk5149.Name = "Chk5149"
        Me.Chk5149.Size = New System.Drawing.Size(15, 14)
        Me.Chk5149.TabIndex = 411
        Me.Chk5149.UseVisualStyleBackColor = True
        'Chk5148
        Me.Chk5148.AutoSize = True
        Me.Chk5148.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5148.Location = New System.Drawing.Point(304, 313)
        Me.Chk5148.Name = "Chk5148"
        Me.Chk5148.Size = New System.Drawing.Size(15, 14)
        Me.Chk5148.TabIndex = 410
        Me.Chk5148.UseVisualStyleBackColor = True
        'Chk5147
        Me.Chk5147.AutoSize = True
        Me.Chk5147.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5147.Location = New System.Drawing.Point(355, 313)
        Me.Chk5147.Name = "Chk5147"
        Me.Chk5147.Size = New System.Drawing.Size(15, 14)
        Me.Chk5147.TabIndex = 409
        Me.Chk5147.UseVisualStyleBackColor = True
        'Chk5146
        Me.Chk5146.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5146.Location = New System.Drawing.Point(379, 308)
        Me.Chk5146.Name = "Chk5146"
        Me.Chk5146.Size = New System.Drawing.Size(200, 22)
        Me.Chk5146.TabIndex = 408
        Me.Chk5146.Text = "اذن تسليم "
        Me.Chk5146.UseVisualStyleBackColor = True
        'Chk5145
        Me.Chk5145.AutoSize = True
        Me.Chk5145.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5145.Location = New System.Drawing.Point(49, 283)
        Me.Chk5145.Name = "Chk5145"
        Me.Chk5145.Size = New System.Drawing.Size(15, 14)
        Me.Chk5145.TabIndex = 407
        Me.Chk5145.UseVisualStyleBackColor = True
        'Chk5144
        Me.Chk5144.AutoSize = True
        Me.Chk5144.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5144.Location = New System.Drawing.Point(100, 285)
        Me.Chk5144.Name = "Chk5144"
        Me.Chk5144.Size = New System.Drawing.Size(15, 14)
        Me.Chk5144.TabIndex = 406
        Me.Chk5144.UseVisualStyleBackColor = True
        'Chk5143
        Me.Chk5143.AutoSize = True
        Me.Chk5143.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5143.Location = New System.Drawing.Point(151, 285)
        Me.Chk5143.Name = "Chk5143"
        Me.Chk5143.Size = New System.Drawing.Size(15, 14)
        Me.Chk5143.TabIndex = 405
        Me.Chk5143.UseVisualStyleBackColor = True
        'Chk5142
        Me.Chk5142.AutoSize = True
        Me.Chk5142.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5142.Location = New System.Drawing.Point(202, 285)
        Me.Chk5142.Name = "Chk5142"
        Me.Chk5142.Size = New System.Drawing.Size(15, 14)
        Me.Chk5142.TabIndex = 404
        Me.Chk5142.UseVisualStyleBackColor = True
        'Chk5141
        Me.Chk5141.AutoSize = True
        Me.Chk5141.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5141.Location = New System.Drawing.Point(253, 285)
        Me.Chk5141.Name = "Chk5141"
        Me.Chk5141.Size = New System.Drawing.Size(15, 14)
        Me.Chk5141.TabIndex = 403
        Me.Chk5141.UseVisualStyleBackColor = True
        'Chk5140
        Me.Chk5140.AutoSize = True
        Me.Chk5140.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5140.Location = New System.Drawing.Point(304, 285)
        Me.Chk5140.Name = "Chk5140"
        Me.Chk5140.Size = New System.Drawing.Size(15, 14)
        Me.Chk5140.TabIndex = 402
        Me.Chk5140.UseVisualStyleBackColor = True
        'Chk5139
        Me.Chk5139.AutoSize = True
        Me.Chk5139.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5139.Location = New System.Drawing.Point(355, 285)
        Me.Chk5139.Name = "Chk5139"
        Me.Chk5139.Size = New System.Drawing.Size(15, 14)
        Me.Chk5139.TabIndex = 401
        Me.Chk5139.UseVisualStyleBackColor = True
        'Chk5138
        Me.Chk5138.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5138.Location = New System.Drawing.Point(379, 280)
        Me.Chk5138.Name = "Chk5138"
        Me.Chk5138.Size = New System.Drawing.Size(200, 22)
        Me.Chk5138.TabIndex = 400
        Me.Chk5138.Text = "طلبات الشراء "
        Me.Chk5138.UseVisualStyleBackColor = True
        'Chk5137
        Me.Chk5137.AutoSize = True
        Me.Chk5137.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5137.Location = New System.Drawing.Point(49, 255)
        Me.Chk5137.Name = "Chk5137"
        Me.Chk5137.Size = New System.Drawing.Size(15, 14)
        Me.Chk5137.TabIndex = 399
        Me.Chk5137.UseVisualStyleBackColor = True
        'Chk5136
        Me.Chk5136.AutoSize = True
        Me.Chk5136.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5136.Location = New System.Drawing.Point(100, 257)
        Me.Chk5136.Name = "Chk5136"
        Me.Chk5136.Size = New System.Drawing.Size(15, 14)
        Me.Chk5136.TabIndex = 398
        Me.Chk5136.UseVisualStyleBackColor = True
        'Chk5135
        Me.Chk5135.AutoSize = True
        Me.Chk5135.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5135.Location = New System.Drawing.Point(151, 257)
        Me.Chk5135.Name = "Chk5135"
        Me.Chk5135.Size = New System.Drawing.Size(15, 14)
        Me.Chk5135.TabIndex = 397
        Me.Chk5135.UseVisualStyleBackColor = True
        'Chk5134
        Me.Chk5134.AutoSize = True
        Me.Chk5134.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5134.Location = New System.Drawing.Point(202, 257)
        Me.Chk5134.Name = "Chk5134"
        Me.Chk5134.Size = New System.Drawing.Size(15, 14)
        Me.Chk5134.TabIndex = 396
        Me.Chk5134.UseVisualStyleBackColor = True
        'Chk5133
        Me.Chk5133.AutoSize = True
        Me.Chk5133.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5133.Location = New System.Drawing.Point(253, 257)
        Me.Chk5133.Name = "Chk5133"
        Me.Chk5133.Size = New System.Drawing.Size(15, 14)
        Me.Chk5133.TabIndex = 395
        Me.Chk5133.UseVisualStyleBackColor = True
        'Chk5132
        Me.Chk5132.AutoSize = True
        Me.Chk5132.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5132.Location = New System.Drawing.Point(304, 257)
        Me.Chk5132.Name = "Chk5132"
        Me.Chk5132.Size = New System.Drawing.Size(15, 14)
        Me.Chk5132.TabIndex = 394
        Me.Chk5132.UseVisualStyleBackColor = True
        'Chk5131
        Me.Chk5131.AutoSize = True
        Me.Chk5131.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5131.Location = New System.Drawing.Point(355, 257)
        Me.Chk5131.Name = "Chk5131"
        Me.Chk5131.Size = New System.Drawing.Size(15, 14)
        Me.Chk5131.TabIndex = 393
        Me.Chk5131.UseVisualStyleBackColor = True
        'Chk5130
        Me.Chk5130.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5130.Location = New System.Drawing.Point(379, 252)
        Me.Chk5130.Name = "Chk5130"
        Me.Chk5130.Size = New System.Drawing.Size(200, 22)
        Me.Chk5130.TabIndex = 392
        Me.Chk5130.Text = "عرض السعر "
        Me.Chk5130.UseVisualStyleBackColor = True
        'Chk5129
        Me.Chk5129.AutoSize = True
        Me.Chk5129.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5129.Location = New System.Drawing.Point(49, 227)
        Me.Chk5129.Name = "Chk5129"
        Me.Chk5129.Size = New System.Drawing.Size(15, 14)
        Me.Chk5129.TabIndex = 391
        Me.Chk5129.UseVisualStyleBackColor = True
        'Chk5128
        Me.Chk5128.AutoSize = True
        Me.Chk5128.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5128.Location = New System.Drawing.Point(100, 229)
        Me.Chk5128.Name = "Chk5128"
        Me.Chk5128.Size = New System.Drawing.Size(15, 14)
        Me.Chk5128.TabIndex = 390
        Me.Chk5128.UseVisualStyleBackColor = True
        'Chk5127
        Me.Chk5127.AutoSize = True
        Me.Chk5127.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5127.Location = New System.Drawing.Point(151, 229)
        Me.Chk5127.Name = "Chk5127"
        Me.Chk5127.Size = New System.Drawing.Size(15, 14)
        Me.Chk5127.TabIndex = 389
        Me.Chk5127.UseVisualStyleBackColor = True
        'Chk5126
        Me.Chk5126.AutoSize = True
        Me.Chk5126.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5126.Location = New System.Drawing.Point(202, 229)
        Me.Chk5126.Name = "Chk5126"
        Me.Chk5126.Size = New System.Drawing.Size(15, 14)
        Me.Chk5126.TabIndex = 388
        Me.Chk5126.UseVisualStyleBackColor = True
        'Chk5125
        Me.Chk5125.AutoSize = True
        Me.Chk5125.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5125.Location = New System.Drawing.Point(253, 229)
        Me.Chk5125.Name = "Chk5125"
        Me.Chk5125.Size = New System.Drawing.Size(15, 14)
        Me.Chk5125.TabIndex = 387
        Me.Chk5125.UseVisualStyleBackColor = True
        'Chk5124
        Me.Chk5124.AutoSize = True
        Me.Chk5124.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5124.Location = New System.Drawing.Point(304, 229)
        Me.Chk5124.Name = "Chk5124"
        Me.Chk5124.Size = New System.Drawing.Size(15, 14)
        Me.Chk5124.TabIndex = 386
        Me.Chk5124.UseVisualStyleBackColor = True
        'Chk5123
        Me.Chk5123.AutoSize = True
        Me.Chk5123.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5123.Location = New System.Drawing.Point(355, 229)
        Me.Chk5123.Name = "Chk5123"
        Me.Chk5123.Size = New System.Drawing.Size(15, 14)
        Me.Chk5123.TabIndex = 385
        Me.Chk5123.UseVisualStyleBackColor = True
        'Chk5122
        Me.Chk5122.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5122.Location = New System.Drawing.Point(379, 224)
        Me.Chk5122.Name = "Chk5122"
        Me.Chk5122.Size = New System.Drawing.Size(200, 22)
        Me.Chk5122.TabIndex = 384
        Me.Chk5122.Text = "مردود مشتريات اجله"
        Me.Chk5122.UseVisualStyleBackColor = True
        'Chk5121
        Me.Chk5121.AutoSize = True
        Me.Chk5121.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5121.Location = New System.Drawing.Point(49, 199)
        Me.Chk5121.Name = "Chk5121"
        Me.Chk5121.Size = New System.Drawing.Size(15, 14)
        Me.Chk5121.TabIndex = 383
        Me.Chk5121.UseVisualStyleBackColor = True
        'Chk5120
        Me.Chk5120.AutoSize = True
        Me.Chk5120.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5120.Location = New System.Drawing.Point(100, 201)
        Me.Chk5120.Name = "Chk5120"
        Me.Chk5120.Size = New System.Drawing.Size(15, 14)
        Me.Chk5120.TabIndex = 382
        Me.Chk5120.UseVisualStyleBackColor = True
        'Chk5119
        Me.Chk5119.AutoSize = True
        Me.Chk5119.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5119.Location = New System.Drawing.Point(151, 201)
        Me.Chk5119.Name = "Chk5119"
        Me.Chk5119.Size = New System.Drawing.Size(15, 14)
        Me.Chk5119.TabIndex = 381
        Me.Chk5119.UseVisualStyleBackColor = True
        'Chk5118
        Me.Chk5118.AutoSize = True
        Me.Chk5118.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5118.Location = New System.Drawing.Point(202, 201)
        Me.Chk5118.Name = "Chk5118"
        Me.Chk5118.Size = New System.Drawing.Size(15, 14)
        Me.Chk5118.TabIndex = 380
        Me.Chk5118.UseVisualStyleBackColor = True
        'Chk5117
        Me.Chk5117.AutoSize = True
        Me.Chk5117.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5117.Location = New System.Drawing.Point(253, 201)
        Me.Chk5117.Name = "Chk5117"
        Me.Chk5117.Size = New System.Drawing.Size(15, 14)
        Me.Chk5117.TabIndex = 379
        Me.Chk5117.UseVisualStyleBackColor = True
        'Chk5116
        Me.Chk5116.AutoSize = True
        Me.Chk5116.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5116.Location = New System.Drawing.Point(304, 201)
        Me.Chk5116.Name = "Chk5116"
        Me.Chk5116.Size = New System.Drawing.Size(15, 14)
        Me.Chk5116.TabIndex = 378
        Me.Chk5116.UseVisualStyleBackColor = True
        'Chk5115
        Me.Chk5115.AutoSize = True
        Me.Chk5115.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5115.Location = New System.Drawing.Point(355, 201)
        Me.Chk5115.Name = "Chk5115"
        Me.Chk5115.Size = New System.Drawing.Size(15, 14)
        Me.Chk5115.TabIndex = 377
        Me.Chk5115.UseVisualStyleBackColor = True
        'Chk5114
        Me.Chk5114.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5114.Location = New System.Drawing.Point(379, 196)
        Me.Chk5114.Name = "Chk5114"
        Me.Chk5114.Size = New System.Drawing.Size(200, 22)
        Me.Chk5114.TabIndex = 376
        Me.Chk5114.Text = "مردود مشتريات نقدية "
        Me.Chk5114.UseVisualStyleBackColor = True
        'Chk5113
        Me.Chk5113.AutoSize = True
        Me.Chk5113.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5113.Location = New System.Drawing.Point(49, 173)
        Me.Chk5113.Name = "Chk5113"
        Me.Chk5113.Size = New System.Drawing.Size(15, 14)
        Me.Chk5113.TabIndex = 375
        Me.Chk5113.UseVisualStyleBackColor = True
        'Chk5112
        Me.Chk5112.AutoSize = True
        Me.Chk5112.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5112.Location = New System.Drawing.Point(100, 175)
        Me.Chk5112.Name = "Chk5112"
        Me.Chk5112.Size = New System.Drawing.Size(15, 14)
        Me.Chk5112.TabIndex = 374
        Me.Chk5112.UseVisualStyleBackColor = True
        'Chk5111
        Me.Chk5111.AutoSize = True
        Me.Chk5111.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5111.Location = New System.Drawing.Point(151, 175)
        Me.Chk5111.Name = "Chk5111"
        Me.Chk5111.Size = New System.Drawing.Size(15, 14)
        Me.Chk5111.TabIndex = 373
        Me.Chk5111.UseVisualStyleBackColor = True
        'Chk5110
        Me.Chk5110.AutoSize = True
        Me.Chk5110.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5110.Location = New System.Drawing.Point(202, 175)
        Me.Chk5110.Name = "Chk5110"
        Me.Chk5110.Size = New System.Drawing.Size(15, 14)
        Me.Chk5110.TabIndex = 372
        Me.Chk5110.UseVisualStyleBackColor = True
        'Chk5109
        Me.Chk5109.AutoSize = True
        Me.Chk5109.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5109.Location = New System.Drawing.Point(253, 175)
        Me.Chk5109.Name = "Chk5109"
        Me.Chk5109.Size = New System.Drawing.Size(15, 14)
        Me.Chk5109.TabIndex = 371
        Me.Chk5109.UseVisualStyleBackColor = True
        'Chk5108
        Me.Chk5108.AutoSize = True
        Me.Chk5108.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5108.Location = New System.Drawing.Point(304, 175)
        Me.Chk5108.Name = "Chk5108"
        Me.Chk5108.Size = New System.Drawing.Size(15, 14)
        Me.Chk5108.TabIndex = 370
        Me.Chk5108.UseVisualStyleBackColor = True
        'Chk5107
        Me.Chk5107.AutoSize = True
        Me.Chk5107.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5107.Location = New System.Drawing.Point(355, 175)
        Me.Chk5107.Name = "Chk5107"
        Me.Chk5107.Size = New System.Drawing.Size(15, 14)
        Me.Chk5107.TabIndex = 369
        Me.Chk5107.UseVisualStyleBackColor = True
        'Chk5106
        Me.Chk5106.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5106.Location = New System.Drawing.Point(379, 170)
        Me.Chk5106.Name = "Chk5106"
        Me.Chk5106.Size = New System.Drawing.Size(200, 22)
        Me.Chk5106.TabIndex = 368
        Me.Chk5106.Text = "مشتريات اجله"
        Me.Chk5106.UseVisualStyleBackColor = True
        'Chk5105
        Me.Chk5105.AutoSize = True
        Me.Chk5105.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5105.Location = New System.Drawing.Point(49, 145)
        Me.Chk5105.Name = "Chk5105"
        Me.Chk5105.Size = New System.Drawing.Size(15, 14)
        Me.Chk5105.TabIndex = 367
        Me.Chk5105.UseVisualStyleBackColor = True
        'Chk5104
        Me.Chk5104.AutoSize = True
        Me.Chk5104.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5104.Location = New System.Drawing.Point(100, 147)
        Me.Chk5104.Name = "Chk5104"
        Me.Chk5104.Size = New System.Drawing.Size(15, 14)
        Me.Chk5104.TabIndex = 366
        Me.Chk5104.UseVisualStyleBackColor = True
        'Chk5103
        Me.Chk5103.AutoSize = True
        Me.Chk5103.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5103.Location = New System.Drawing.Point(151, 147)
        Me.Chk5103.Name = "Chk5103"
        Me.Chk5103.Size = New System.Drawing.Size(15, 14)
        Me.Chk5103.TabIndex = 365
        Me.Chk5103.UseVisualStyleBackColor = True
        'Chk5102
        Me.Chk5102.AutoSize = True
        Me.Chk5102.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5102.Location = New System.Drawing.Point(202, 147)
        Me.Chk5102.Name = "Chk5102"
        Me.Chk5102.Size = New System.Drawing.Size(15, 14)
        Me.Chk5102.TabIndex = 364
        Me.Chk5102.UseVisualStyleBackColor = True
        'Chk5101
        Me.Chk5101.AutoSize = True
        Me.Chk5101.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5101.Location = New System.Drawing.Point(253, 147)
        Me.Chk5101.Name = "Chk5101"
        Me.Chk5101.Size = New System.Drawing.Size(15, 14)
        Me.Chk5101.TabIndex = 363
        Me.Chk5101.UseVisualStyleBackColor = True
        'Chk5100
        Me.Chk5100.AutoSize = True
        Me.Chk5100.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5100.Location = New System.Drawing.Point(304, 147)
        Me.Chk5100.Name = "Chk5100"
        Me.Chk5100.Size = New System.Drawing.Size(15, 14)
        Me.Chk5100.TabIndex = 362
        Me.Chk5100.UseVisualStyleBackColor = True
        'Chk5099
        Me.Chk5099.AutoSize = True
        Me.Chk5099.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5099.Location = New System.Drawing.Point(355, 147)
        Me.Chk5099.Name = "Chk5099"
        Me.Chk5099.Size = New System.Drawing.Size(15, 14)
        Me.Chk5099.TabIndex = 361
        Me.Chk5099.UseVisualStyleBackColor = True
        'Chk5098
        Me.Chk5098.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5098.Location = New System.Drawing.Point(379, 142)
        Me.Chk5098.Name = "Chk5098"
        Me.Chk5098.Size = New System.Drawing.Size(200, 22)
        Me.Chk5098.TabIndex = 360
        Me.Chk5098.Text = "مشتريات نقدية "
        Me.Chk5098.UseVisualStyleBackColor = True
        'Chk5097
        Me.Chk5097.AutoSize = True
        Me.Chk5097.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5097.Location = New System.Drawing.Point(49, 117)
        Me.Chk5097.Name = "Chk5097"
        Me.Chk5097.Size = New System.Drawing.Size(15, 14)
        Me.Chk5097.TabIndex = 359
        Me.Chk5097.UseVisualStyleBackColor = True
        'Chk5096
        Me.Chk5096.AutoSize = True
        Me.Chk5096.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5096.Location = New System.Drawing.Point(100, 119)
        Me.Chk5096.Name = "Chk5096"
        Me.Chk5096.Size = New System.Drawing.Size(15, 14)
        Me.Chk5096.TabIndex = 358
        Me.Chk5096.UseVisualStyleBackColor = True
        'Chk5095
        Me.Chk5095.AutoSize = True
        Me.Chk5095.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5095.Location = New System.Drawing.Point(151, 119)
        Me.Chk5095.Name = "Chk5095"
        Me.Chk5095.Size = New System.Drawing.Size(15, 14)
        Me.Chk5095.TabIndex = 357
        Me.Chk5095.UseVisualStyleBackColor = True
        'Chk5094
        Me.Chk5094.AutoSize = True
        Me.Chk5094.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5094.Location = New System.Drawing.Point(202, 119)
        Me.Chk5094.Name = "Chk5094"
        Me.Chk5094.Size = New System.Drawing.Size(15, 14)
        Me.Chk5094.TabIndex = 356
        Me.Chk5094.UseVisualStyleBackColor = True
        'Chk5093
        Me.Chk5093.AutoSize = True
        Me.Chk5093.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5093.Location = New System.Drawing.Point(253, 119)
        Me.Chk5093.Name = "Chk5093"
        Me.Chk5093.Size = New System.Drawing.Size(15, 14)
        Me.Chk5093.TabIndex = 355
        Me.Chk5093.UseVisualStyleBackColor = True
        'Chk5092
        Me.Chk5092.AutoSize = True
        Me.Chk5092.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5092.Location = New System.Drawing.Point(304, 119)
        Me.Chk5092.Name = "Chk5092"
        Me.Chk5092.Size = New System.Drawing.Size(15, 14)
        Me.Chk5092.TabIndex = 354
        Me.Chk5092.UseVisualStyleBackColor = True
        'Chk5091
        Me.Chk5091.AutoSize = True
        Me.Chk5091.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5091.Location = New System.Drawing.Point(355, 119)
        Me.Chk5091.Name = "Chk5091"
        Me.Chk5091.Size = New System.Drawing.Size(15, 14)
        Me.Chk5091.TabIndex = 353
        Me.Chk5091.UseVisualStyleBackColor = True
        'Chk5090
        Me.Chk5090.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5090.Location = New System.Drawing.Point(379, 114)
        Me.Chk5090.Name = "Chk5090"
        Me.Chk5090.Size = New System.Drawing.Size(200, 22)
        Me.Chk5090.TabIndex = 352
        Me.Chk5090.Text = "مردود مبيعات اجل"
        Me.Chk5090.UseVisualStyleBackColor = True
        'Chk5089
        Me.Chk5089.AutoSize = True
        Me.Chk5089.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5089.Location = New System.Drawing.Point(49, 89)
        Me.Chk5089.Name = "Chk5089"
        Me.Chk5089.Size = New System.Drawing.Size(15, 14)
        Me.Chk5089.TabIndex = 351
        Me.Chk5089.UseVisualStyleBackColor = True
        'Chk5088
        Me.Chk5088.AutoSize = True
        Me.Chk5088.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5088.Location = New System.Drawing.Point(100, 91)
        Me.Chk5088.Name = "Chk5088"
        Me.Chk5088.Size = New System.Drawing.Size(15, 14)
        Me.Chk5088.TabIndex = 350
        Me.Chk5088.UseVisualStyleBackColor = True
        'Chk5087
        Me.Chk5087.AutoSize = True
        Me.Chk5087.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5087.Location = New System.Drawing.Point(151, 91)
        Me.Chk5087.Name = "Chk5087"
        Me.Chk5087.Size = New System.Drawing.Size(15, 14)
        Me.Chk5087.TabIndex = 349
        Me.Chk5087.UseVisualStyleBackColor = True
        'Chk5086
        Me.Chk5086.AutoSize = True
        Me.Chk5086.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5086.Location = New System.Drawing.Point(202, 91)
        Me.Chk5086.Name = "Chk5086"
        Me.Chk5086.Size = New System.Drawing.Size(15, 14)
        Me.Chk5086.TabIndex = 348
        Me.Chk5086.UseVisualStyleBackColor = True
        'Chk5085
        Me.Chk5085.AutoSize = True
        Me.Chk5085.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5085.Location = New System.Drawing.Point(253, 91)
        Me.Chk5085.Name = "Chk5085"
        Me.Chk5085.Size = New System.Drawing.Size(15, 14)
        Me.Chk5085.TabIndex = 347
        Me.Chk5085.UseVisualStyleBackColor = True
        'Chk5084
        Me.Chk5084.AutoSize = True
        Me.Chk5084.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5084.Location = New System.Drawing.Point(304, 91)
        Me.Chk5084.Name = "Chk5084"
        Me.Chk5084.Size = New System.Drawing.Size(15, 14)
        Me.Chk5084.TabIndex = 346
        Me.Chk5084.UseVisualStyleBackColor = True
        'Chk5083
        Me.Chk5083.AutoSize = True
        Me.Chk5083.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5083.Location = New System.Drawing.Point(355, 91)
        Me.Chk5083.Name = "Chk5083"
        Me.Chk5083.Size = New System.Drawing.Size(15, 14)
        Me.Chk5083.TabIndex = 345
        Me.Chk5083.UseVisualStyleBackColor = True
        'Chk5082
        Me.Chk5082.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5082.Location = New System.Drawing.Point(379, 86)
        Me.Chk5082.Name = "Chk5082"
        Me.Chk5082.Size = New System.Drawing.Size(200, 22)
        Me.Chk5082.TabIndex = 344
        Me.Chk5082.Text = "مردود مبيعات نقدية "
        Me.Chk5082.UseVisualStyleBackColor = True
        'Chk5081
        Me.Chk5081.AutoSize = True
        Me.Chk5081.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5081.Location = New System.Drawing.Point(49, 61)
        Me.Chk5081.Name = "Chk5081"
        Me.Chk5081.Size = New System.Drawing.Size(15, 14)
        Me.Chk5081.TabIndex = 343
        Me.Chk5081.UseVisualStyleBackColor = True
        'Chk5080
        Me.Chk5080.AutoSize = True
        Me.Chk5080.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5080.Location = New System.Drawing.Point(100, 63)
        Me.Chk5080.Name = "Chk5080"
        Me.Chk5080.Size = New System.Drawing.Size(15, 14)
        Me.Chk5080.TabIndex = 342
        Me.Chk5080.UseVisualStyleBackColor = True
        'Chk5079
        Me.Chk5079.AutoSize = True
        Me.Chk5079.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5079.Location = New System.Drawing.Point(151, 63)
        Me.Chk5079.Name = "Chk5079"
        Me.Chk5079.Size = New System.Drawing.Size(15, 14)
        Me.Chk5079.TabIndex = 341
        Me.Chk5079.UseVisualStyleBackColor = True
        'Chk5078
        Me.Chk5078.AutoSize = True
        Me.Chk5078.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5078.Location = New System.Drawing.Point(202, 63)
        Me.Chk5078.Name = "Chk5078"
        Me.Chk5078.Size = New System.Drawing.Size(15, 14)
        Me.Chk5078.TabIndex = 340
        Me.Chk5078.UseVisualStyleBackColor = True
        'Chk5077
        Me.Chk5077.AutoSize = True
        Me.Chk5077.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5077.Location = New System.Drawing.Point(253, 63)
        Me.Chk5077.Name = "Chk5077"
        Me.Chk5077.Size = New System.Drawing.Size(15, 14)
        Me.Chk5077.TabIndex = 339
        Me.Chk5077.UseVisualStyleBackColor = True
        'Chk5076
        Me.Chk5076.AutoSize = True
        Me.Chk5076.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5076.Location = New System.Drawing.Point(304, 63)
        Me.Chk5076.Name = "Chk5076"
        Me.Chk5076.Size = New System.Drawing.Size(15, 14)
        Me.Chk5076.TabIndex = 338
        Me.Chk5076.UseVisualStyleBackColor = True
        'Chk5075
        Me.Chk5075.AutoSize = True
        Me.Chk5075.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5075.Location = New System.Drawing.Point(355, 63)
        Me.Chk5075.Name = "Chk5075"
        Me.Chk5075.Size = New System.Drawing.Size(15, 14)
        Me.Chk5075.TabIndex = 337
        Me.Chk5075.UseVisualStyleBackColor = True
        'Chk5074
        Me.Chk5074.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5074.Location = New System.Drawing.Point(379, 58)
        Me.Chk5074.Name = "Chk5074"
        Me.Chk5074.Size = New System.Drawing.Size(200, 22)
        Me.Chk5074.TabIndex = 336
        Me.Chk5074.Text = "مبيعات اجله"
        Me.Chk5074.UseVisualStyleBackColor = True
        'Chk5073
        Me.Chk5073.AutoSize = True
        Me.Chk5073.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5073.Location = New System.Drawing.Point(49, 33)
        Me.Chk5073.Name = "Chk5073"
        Me.Chk5073.Size = New System.Drawing.Size(15, 14)
        Me.Chk5073.TabIndex = 335
        Me.Chk5073.UseVisualStyleBackColor = True
        'Chk5072
        Me.Chk5072.AutoSize = True
        Me.Chk5072.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5072.Location = New System.Drawing.Point(100, 35)
        Me.Chk5072.Name = "Chk5072"
        Me.Chk5072.Size = New System.Drawing.Size(15, 14)
        Me.Chk5072.TabIndex = 334
        Me.Chk5072.UseVisualStyleBackColor = True
        'Chk5071
        Me.Chk5071.AutoSize = True
        Me.Chk5071.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5071.Location = New System.Drawing.Point(151, 35)
        Me.Chk5071.Name = "Chk5071"
        Me.Chk5071.Size = New System.Drawing.Size(15, 14)
        Me.Chk5071.TabIndex = 333
        Me.Chk5071.UseVisualStyleBackColor = True
        'Chk5070
        Me.Chk5070.AutoSize = True
        Me.Chk5070.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5070.Location = New System.Drawing.Point(202, 35)
        Me.Chk5070.Name = "Chk5070"
        Me.Chk5070.Size = New System.Drawing.Size(15, 14)
        Me.Chk5070.TabIndex = 332
        Me.Chk5070.UseVisualStyleBackColor = True
        'Chk5069
        Me.Chk5069.AutoSize = True
        Me.Chk5069.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5069.Location = New System.Drawing.Point(253, 35)
        Me.Chk5069.Name = "Chk5069"
        Me.Chk5069.Size = New System.Drawing.Size(15, 14)
        Me.Chk5069.TabIndex = 331
        Me.Chk5069.UseVisualStyleBackColor = True
        'Chk5068
        Me.Chk5068.AutoSize = True
        Me.Chk5068.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5068.Location = New System.Drawing.Point(304, 35)
        Me.Chk5068.Name = "Chk5068"
        Me.Chk5068.Size = New System.Drawing.Size(15, 14)
        Me.Chk5068.TabIndex = 330
        Me.Chk5068.UseVisualStyleBackColor = True
        'Chk5067
        Me.Chk5067.AutoSize = True
        Me.Chk5067.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5067.Location = New System.Drawing.Point(355, 35)
        Me.Chk5067.Name = "Chk5067"
        Me.Chk5067.Size = New System.Drawing.Size(15, 14)
        Me.Chk5067.TabIndex = 329
        Me.Chk5067.UseVisualStyleBackColor = True
        'Chk5066
        Me.Chk5066.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5066.Location = New System.Drawing.Point(379, 30)
        Me.Chk5066.Name = "Chk5066"
        Me.Chk5066.Size = New System.Drawing.Size(200, 22)
        Me.Chk5066.TabIndex = 328
        Me.Chk5066.Text = "مبيعات نقدية"
        Me.Chk5066.UseVisualStyleBackColor = True
        'FlowLayoutPanel11
        Me.FlowLayoutPanel11.BackColor = System.Drawing.Color.SkyBlue
        Me.FlowLayoutPanel11.Controls.Add(Me.Label24)
        Me.FlowLayoutPanel11.Controls.Add(Me.Label25)
        Me.FlowLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel11.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel11.Name = "FlowLayoutPanel11"
        Me.FlowLayoutPanel11.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FlowLayoutPanel11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel11.Size = New System.Drawing.Size(585, 26)
        Me.FlowLayoutPanel11.TabIndex = 223
        'Label24
        Me.Label24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label24.Location = New System.Drawing.Point(382, 3)
        Me.Label24.Margin = New System.Windows.Forms.Padding(0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(200, 20)
        Me.Label24.TabIndex = 126
        Me.Label24.Text = "     البيـــــــــــــان     "
        'Label25
        Me.Label25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label25.Location = New System.Drawing.Point(12, 3)
        Me.Label25.Margin = New System.Windows.Forms.Padding(0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(370, 20)
        Me.Label25.TabIndex = 127
        Me.Label25.Text = "عـام  |  اضافة  |  تعديل  |  حذف  |  عرض  |  حفظ  |  طباعة "
        'TabPage11
        Me.TabPage11.Controls.Add(Me.Chk5180)
        Me.TabPage11.Controls.Add(Me.Chk5181)
        Me.TabPage11.Controls.Add(Me.Chk5179)
        Me.TabPage11.Controls.Add(Me.Chk5178)
        Me.TabPage11.Controls.Add(Me.Chk5177)
        Me.TabPage11.Controls.Add(Me.Chk5176)
        Me.TabPage11.Controls.Add(Me.Chk5175)
        Me.TabPage11.Controls.Add(Me.Chk5174)
        Me.TabPage11.Controls.Add(Me.Chk5173)
        Me.TabPage11.Controls.Add(Me.Chk5172)
        Me.TabPage11.Controls.Add(Me.Chk5171)
        Me.TabPage11.Controls.Add(Me.Chk5170)
        Me.TabPage11.Controls.Add(Me.FlowLayoutPanel12)
        Me.TabPage11.Location = New System.Drawing.Point(4, 25)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(585, 456)
        Me.TabPage11.TabIndex = 5
        Me.TabPage11.Text = "التقارير"
        Me.TabPage11.UseVisualStyleBackColor = True
        'Chk5180
        Me.Chk5180.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5180.Location = New System.Drawing.Point(378, 294)
        Me.Chk5180.Name = "Chk5180"
        Me.Chk5180.Size = New System.Drawing.Size(200, 22)
        Me.Chk5180.TabIndex = 335
        Me.Chk5180.Text = "حركة الاصناف "
        Me.Chk5180.UseVisualStyleBackColor = True
        'Chk5181
        Me.Chk5181.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5181.Location = New System.Drawing.Point(378, 320)
        Me.Chk5181.Name = "Chk5181"
        Me.Chk5181.Size = New System.Drawing.Size(200, 22)
        Me.Chk5181.TabIndex = 334
        Me.Chk5181.Text = "تقرير الركة التجارية للاصناف "
        Me.Chk5181.UseVisualStyleBackColor = True
        'Chk5179
        Me.Chk5179.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5179.Location = New System.Drawing.Point(378, 268)
        Me.Chk5179.Name = "Chk5179"
        Me.Chk5179.Size = New System.Drawing.Size(200, 22)
        Me.Chk5179.TabIndex = 333
        Me.Chk5179.Text = "كشف الحركة لصنف "
        Me.Chk5179.UseVisualStyleBackColor = True
        'Chk5178
        Me.Chk5178.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5178.Location = New System.Drawing.Point(378, 242)
        Me.Chk5178.Name = "Chk5178"
        Me.Chk5178.Size = New System.Drawing.Size(200, 22)
        Me.Chk5178.TabIndex = 332
        Me.Chk5178.Text = "تقرير النشاط التجاري"
        Me.Chk5178.UseVisualStyleBackColor = True
        'Chk5177
        Me.Chk5177.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5177.Location = New System.Drawing.Point(378, 216)
        Me.Chk5177.Name = "Chk5177"
        Me.Chk5177.Size = New System.Drawing.Size(200, 22)
        Me.Chk5177.TabIndex = 331
        Me.Chk5177.Text = "جرد البضاعة "
        Me.Chk5177.UseVisualStyleBackColor = True
        'Chk5176
        Me.Chk5176.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5176.Location = New System.Drawing.Point(378, 190)
        Me.Chk5176.Name = "Chk5176"
        Me.Chk5176.Size = New System.Drawing.Size(200, 22)
        Me.Chk5176.TabIndex = 330
        Me.Chk5176.Text = "تقرير الاجراءات"
        Me.Chk5176.UseVisualStyleBackColor = True
        'Chk5175
        Me.Chk5175.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5175.Location = New System.Drawing.Point(378, 164)
        Me.Chk5175.Name = "Chk5175"
        Me.Chk5175.Size = New System.Drawing.Size(200, 22)
        Me.Chk5175.TabIndex = 329
        Me.Chk5175.Text = "القيود اليومية"
        Me.Chk5175.UseVisualStyleBackColor = True
        'Chk5174
        Me.Chk5174.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5174.Location = New System.Drawing.Point(378, 138)
        Me.Chk5174.Name = "Chk5174"
        Me.Chk5174.Size = New System.Drawing.Size(200, 22)
        Me.Chk5174.TabIndex = 328
        Me.Chk5174.Text = "تقرير طلب الصيانة "
        Me.Chk5174.UseVisualStyleBackColor = True
        'Chk5173
        Me.Chk5173.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5173.Location = New System.Drawing.Point(378, 112)
        Me.Chk5173.Name = "Chk5173"
        Me.Chk5173.Size = New System.Drawing.Size(200, 22)
        Me.Chk5173.TabIndex = 327
        Me.Chk5173.Text = "تقرير كارت الاستقبال "
        Me.Chk5173.UseVisualStyleBackColor = True
        'Chk5172
        Me.Chk5172.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5172.Location = New System.Drawing.Point(378, 86)
        Me.Chk5172.Name = "Chk5172"
        Me.Chk5172.Size = New System.Drawing.Size(200, 22)
        Me.Chk5172.TabIndex = 326
        Me.Chk5172.Text = "كشف الحركة للحساب"
        Me.Chk5172.UseVisualStyleBackColor = True
        'Chk5171
        Me.Chk5171.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5171.Location = New System.Drawing.Point(378, 60)
        Me.Chk5171.Name = "Chk5171"
        Me.Chk5171.Size = New System.Drawing.Size(200, 22)
        Me.Chk5171.TabIndex = 325
        Me.Chk5171.Text = "بيانات العملاء"
        Me.Chk5171.UseVisualStyleBackColor = True
        'Chk5170
        Me.Chk5170.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5170.Location = New System.Drawing.Point(378, 34)
        Me.Chk5170.Name = "Chk5170"
        Me.Chk5170.Size = New System.Drawing.Size(200, 22)
        Me.Chk5170.TabIndex = 324
        Me.Chk5170.Text = "بيانات السيارات "
        Me.Chk5170.UseVisualStyleBackColor = True
        'FlowLayoutPanel12
        Me.FlowLayoutPanel12.BackColor = System.Drawing.Color.SkyBlue
        Me.FlowLayoutPanel12.Controls.Add(Me.Label26)
        Me.FlowLayoutPanel12.Controls.Add(Me.Label27)
        Me.FlowLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel12.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel12.Name = "FlowLayoutPanel12"
        Me.FlowLayoutPanel12.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FlowLayoutPanel12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel12.Size = New System.Drawing.Size(579, 26)
        Me.FlowLayoutPanel12.TabIndex = 320
        'Label26
        Me.Label26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label26.Location = New System.Drawing.Point(376, 3)
        Me.Label26.Margin = New System.Windows.Forms.Padding(0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(200, 20)
        Me.Label26.TabIndex = 126
        Me.Label26.Text = "     البيـــــــــــــان     "
        'Label27
        Me.Label27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label27.Location = New System.Drawing.Point(6, 3)
        Me.Label27.Margin = New System.Windows.Forms.Padding(0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(370, 20)
        Me.Label27.TabIndex = 127
        'TabPage12
        Me.TabPage12.Controls.Add(Me.FlowLayoutPanel13)
        Me.TabPage12.Location = New System.Drawing.Point(4, 25)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(585, 456)
        Me.TabPage12.TabIndex = 6
        Me.TabPage12.Text = "خيارات"
        Me.TabPage12.UseVisualStyleBackColor = True
        'FlowLayoutPanel13
        Me.FlowLayoutPanel13.BackColor = System.Drawing.Color.SkyBlue
        Me.FlowLayoutPanel13.Controls.Add(Me.Label28)
        Me.FlowLayoutPanel13.Controls.Add(Me.Label29)
        Me.FlowLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel13.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel13.Name = "FlowLayoutPanel13"
        Me.FlowLayoutPanel13.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FlowLayoutPanel13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel13.Size = New System.Drawing.Size(579, 26)
        Me.FlowLayoutPanel13.TabIndex = 322
        'Label28
        Me.Label28.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label28.Location = New System.Drawing.Point(376, 3)
        Me.Label28.Margin = New System.Windows.Forms.Padding(0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(200, 20)
        Me.Label28.TabIndex = 126
        Me.Label28.Text = "     البيـــــــــــــان     "
        'Label29
        Me.Label29.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label29.Location = New System.Drawing.Point(6, 3)
        Me.Label29.Margin = New System.Windows.Forms.Padding(0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(370, 20)
        Me.Label29.TabIndex = 127
        'TabPage9
        Me.TabPage9.Controls.Add(Me.Chk5065)
        Me.TabPage9.Controls.Add(Me.Chk5064)
        Me.TabPage9.Controls.Add(Me.Chk5063)
        Me.TabPage9.Controls.Add(Me.Chk5062)
        Me.TabPage9.Controls.Add(Me.Chk5061)
        Me.TabPage9.Controls.Add(Me.Chk5060)
        Me.TabPage9.Controls.Add(Me.Chk5059)
        Me.TabPage9.Controls.Add(Me.Chk5058)
        Me.TabPage9.Controls.Add(Me.Chk5057)
        Me.TabPage9.Controls.Add(Me.Chk5056)
        Me.TabPage9.Controls.Add(Me.Chk5055)
        Me.TabPage9.Controls.Add(Me.Chk5054)
        Me.TabPage9.Controls.Add(Me.Chk5053)
        Me.TabPage9.Controls.Add(Me.Chk5052)
        Me.TabPage9.Controls.Add(Me.Chk5051)
        Me.TabPage9.Controls.Add(Me.Chk5050)
        Me.TabPage9.Controls.Add(Me.Chk5049)
        Me.TabPage9.Controls.Add(Me.Chk5048)
        Me.TabPage9.Controls.Add(Me.Chk5047)
        Me.TabPage9.Controls.Add(Me.Chk5046)
        Me.TabPage9.Controls.Add(Me.Chk5045)
        Me.TabPage9.Controls.Add(Me.Chk5044)
        Me.TabPage9.Controls.Add(Me.Chk5043)
        Me.TabPage9.Controls.Add(Me.Chk5042)
        Me.TabPage9.Controls.Add(Me.Chk5041)
        Me.TabPage9.Controls.Add(Me.Chk5040)
        Me.TabPage9.Controls.Add(Me.Chk5039)
        Me.TabPage9.Controls.Add(Me.Chk5038)
        Me.TabPage9.Controls.Add(Me.Chk5037)
        Me.TabPage9.Controls.Add(Me.Chk5036)
        Me.TabPage9.Controls.Add(Me.Chk5035)
        Me.TabPage9.Controls.Add(Me.Chk5034)
        Me.TabPage9.Controls.Add(Me.Chk5033)
        Me.TabPage9.Controls.Add(Me.Chk5032)
        Me.TabPage9.Controls.Add(Me.Chk5031)
        Me.TabPage9.Controls.Add(Me.Chk5030)
        Me.TabPage9.Controls.Add(Me.Chk5029)
        Me.TabPage9.Controls.Add(Me.Chk5028)
        Me.TabPage9.Controls.Add(Me.Chk5027)
        Me.TabPage9.Controls.Add(Me.Chk5026)
        Me.TabPage9.Controls.Add(Me.Chk5025)
        Me.TabPage9.Controls.Add(Me.Chk5024)
        Me.TabPage9.Controls.Add(Me.Chk5023)
        Me.TabPage9.Controls.Add(Me.Chk5022)
        Me.TabPage9.Controls.Add(Me.Chk5021)
        Me.TabPage9.Controls.Add(Me.Chk5020)
        Me.TabPage9.Controls.Add(Me.Chk5019)
        Me.TabPage9.Controls.Add(Me.Chk5018)
        Me.TabPage9.Controls.Add(Me.Chk5017)
        Me.TabPage9.Controls.Add(Me.Chk5016)
        Me.TabPage9.Controls.Add(Me.Chk5015)
        Me.TabPage9.Controls.Add(Me.Chk5014)
        Me.TabPage9.Controls.Add(Me.Chk5013)
        Me.TabPage9.Controls.Add(Me.Chk5012)
        Me.TabPage9.Controls.Add(Me.Chk5011)
        Me.TabPage9.Controls.Add(Me.Chk5010)
        Me.TabPage9.Controls.Add(Me.Chk5009)
        Me.TabPage9.Controls.Add(Me.Chk5008)
        Me.TabPage9.Controls.Add(Me.Chk5007)
        Me.TabPage9.Controls.Add(Me.Chk5006)
        Me.TabPage9.Controls.Add(Me.Chk5005)
        Me.TabPage9.Controls.Add(Me.Chk5004)
        Me.TabPage9.Controls.Add(Me.Chk5003)
        Me.TabPage9.Controls.Add(Me.Chk5002)
        Me.TabPage9.Controls.Add(Me.Chk5001)
        Me.TabPage9.Controls.Add(Me.FlowLayoutPanel10)
        Me.TabPage9.ImageIndex = 0
        Me.TabPage9.Location = New System.Drawing.Point(4, 25)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(585, 456)
        Me.TabPage9.TabIndex = 4
        Me.TabPage9.Text = "التاسيس"
        Me.TabPage9.UseVisualStyleBackColor = True
        'Chk5065
        Me.Chk5065.AutoSize = True
        Me.Chk5065.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5065.Location = New System.Drawing.Point(304, 246)
        Me.Chk5065.Name = "Chk5065"
        Me.Chk5065.Size = New System.Drawing.Size(15, 14)
        Me.Chk5065.TabIndex = 335
        Me.Chk5065.UseVisualStyleBackColor = True
        'Chk5064
        Me.Chk5064.AutoSize = True
        Me.Chk5064.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5064.Location = New System.Drawing.Point(355, 246)
        Me.Chk5064.Name = "Chk5064"
        Me.Chk5064.Size = New System.Drawing.Size(15, 14)
        Me.Chk5064.TabIndex = 334
        Me.Chk5064.UseVisualStyleBackColor = True
        'Chk5063
        Me.Chk5063.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5063.Location = New System.Drawing.Point(378, 238)
        Me.Chk5063.Name = "Chk5063"
        Me.Chk5063.Size = New System.Drawing.Size(200, 22)
        Me.Chk5063.TabIndex = 333
        Me.Chk5063.Text = "اجراءات  الصيانة الدورية"
        Me.Chk5063.UseVisualStyleBackColor = True
        'Chk5062
        Me.Chk5062.AutoSize = True
        Me.Chk5062.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5062.Location = New System.Drawing.Point(304, 222)
        Me.Chk5062.Name = "Chk5062"
        Me.Chk5062.Size = New System.Drawing.Size(15, 14)
        Me.Chk5062.TabIndex = 332
        Me.Chk5062.UseVisualStyleBackColor = True
        'Chk5061
        Me.Chk5061.AutoSize = True
        Me.Chk5061.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5061.Location = New System.Drawing.Point(355, 222)
        Me.Chk5061.Name = "Chk5061"
        Me.Chk5061.Size = New System.Drawing.Size(15, 14)
        Me.Chk5061.TabIndex = 331
        Me.Chk5061.UseVisualStyleBackColor = True
        'Chk5060
        Me.Chk5060.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5060.Location = New System.Drawing.Point(378, 216)
        Me.Chk5060.Name = "Chk5060"
        Me.Chk5060.Size = New System.Drawing.Size(200, 22)
        Me.Chk5060.TabIndex = 330
        Me.Chk5060.Text = "نافذة ادارة الورشة"
        Me.Chk5060.UseVisualStyleBackColor = True
        'Chk5059
        Me.Chk5059.AutoSize = True
        Me.Chk5059.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5059.Location = New System.Drawing.Point(49, 193)
        Me.Chk5059.Name = "Chk5059"
        Me.Chk5059.Size = New System.Drawing.Size(15, 14)
        Me.Chk5059.TabIndex = 329
        Me.Chk5059.UseVisualStyleBackColor = True
        'Chk5058
        Me.Chk5058.AutoSize = True
        Me.Chk5058.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5058.Location = New System.Drawing.Point(100, 193)
        Me.Chk5058.Name = "Chk5058"
        Me.Chk5058.Size = New System.Drawing.Size(15, 14)
        Me.Chk5058.TabIndex = 328
        Me.Chk5058.UseVisualStyleBackColor = True
        'Chk5057
        Me.Chk5057.AutoSize = True
        Me.Chk5057.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5057.Location = New System.Drawing.Point(151, 193)
        Me.Chk5057.Name = "Chk5057"
        Me.Chk5057.Size = New System.Drawing.Size(15, 14)
        Me.Chk5057.TabIndex = 327
        Me.Chk5057.UseVisualStyleBackColor = True
        'Chk5056
        Me.Chk5056.AutoSize = True
        Me.Chk5056.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5056.Location = New System.Drawing.Point(202, 193)
        Me.Chk5056.Name = "Chk5056"
        Me.Chk5056.Size = New System.Drawing.Size(15, 14)
        Me.Chk5056.TabIndex = 326
        Me.Chk5056.UseVisualStyleBackColor = True
        'Chk5055
        Me.Chk5055.AutoSize = True
        Me.Chk5055.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5055.Location = New System.Drawing.Point(253, 193)
        Me.Chk5055.Name = "Chk5055"
        Me.Chk5055.Size = New System.Drawing.Size(15, 14)
        Me.Chk5055.TabIndex = 325
        Me.Chk5055.UseVisualStyleBackColor = True
        'Chk5054
        Me.Chk5054.AutoSize = True
        Me.Chk5054.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5054.Location = New System.Drawing.Point(304, 193)
        Me.Chk5054.Name = "Chk5054"
        Me.Chk5054.Size = New System.Drawing.Size(15, 14)
        Me.Chk5054.TabIndex = 324
        Me.Chk5054.UseVisualStyleBackColor = True
        'Chk5053
        Me.Chk5053.AutoSize = True
        Me.Chk5053.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5053.Location = New System.Drawing.Point(355, 193)
        Me.Chk5053.Name = "Chk5053"
        Me.Chk5053.Size = New System.Drawing.Size(15, 14)
        Me.Chk5053.TabIndex = 323
        Me.Chk5053.UseVisualStyleBackColor = True
        'Chk5052
        Me.Chk5052.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5052.Location = New System.Drawing.Point(378, 192)
        Me.Chk5052.Name = "Chk5052"
        Me.Chk5052.Size = New System.Drawing.Size(200, 22)
        Me.Chk5052.TabIndex = 322
        Me.Chk5052.Text = "طلب صيانة مركبة"
        Me.Chk5052.UseVisualStyleBackColor = True
        'Chk5051
        Me.Chk5051.AutoSize = True
        Me.Chk5051.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5051.Location = New System.Drawing.Point(49, 171)
        Me.Chk5051.Name = "Chk5051"
        Me.Chk5051.Size = New System.Drawing.Size(15, 14)
        Me.Chk5051.TabIndex = 321
        Me.Chk5051.UseVisualStyleBackColor = True
        'Chk5050
        Me.Chk5050.AutoSize = True
        Me.Chk5050.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5050.Location = New System.Drawing.Point(100, 171)
        Me.Chk5050.Name = "Chk5050"
        Me.Chk5050.Size = New System.Drawing.Size(15, 14)
        Me.Chk5050.TabIndex = 320
        Me.Chk5050.UseVisualStyleBackColor = True
        'Chk5049
        Me.Chk5049.AutoSize = True
        Me.Chk5049.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5049.Location = New System.Drawing.Point(151, 171)
        Me.Chk5049.Name = "Chk5049"
        Me.Chk5049.Size = New System.Drawing.Size(15, 14)
        Me.Chk5049.TabIndex = 319
        Me.Chk5049.UseVisualStyleBackColor = True
        'Chk5048
        Me.Chk5048.AutoSize = True
        Me.Chk5048.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5048.Location = New System.Drawing.Point(202, 171)
        Me.Chk5048.Name = "Chk5048"
        Me.Chk5048.Size = New System.Drawing.Size(15, 14)
        Me.Chk5048.TabIndex = 318
        Me.Chk5048.UseVisualStyleBackColor = True
        'Chk5047
        Me.Chk5047.AutoSize = True
        Me.Chk5047.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5047.Location = New System.Drawing.Point(253, 171)
        Me.Chk5047.Name = "Chk5047"
        Me.Chk5047.Size = New System.Drawing.Size(15, 14)
        Me.Chk5047.TabIndex = 317
        Me.Chk5047.UseVisualStyleBackColor = True
        'Chk5046
        Me.Chk5046.AutoSize = True
        Me.Chk5046.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5046.Location = New System.Drawing.Point(304, 171)
        Me.Chk5046.Name = "Chk5046"
        Me.Chk5046.Size = New System.Drawing.Size(15, 14)
        Me.Chk5046.TabIndex = 316
        Me.Chk5046.UseVisualStyleBackColor = True
        'Chk5045
        Me.Chk5045.AutoSize = True
        Me.Chk5045.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5045.Location = New System.Drawing.Point(355, 171)
        Me.Chk5045.Name = "Chk5045"
        Me.Chk5045.Size = New System.Drawing.Size(15, 14)
        Me.Chk5045.TabIndex = 315
        Me.Chk5045.UseVisualStyleBackColor = True
        'Chk5044
        Me.Chk5044.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5044.Location = New System.Drawing.Point(378, 170)
        Me.Chk5044.Name = "Chk5044"
        Me.Chk5044.Size = New System.Drawing.Size(200, 22)
        Me.Chk5044.TabIndex = 314
        Me.Chk5044.Text = "استقبال السيارة "
        Me.Chk5044.UseVisualStyleBackColor = True
        'Chk5043
        Me.Chk5043.AutoSize = True
        Me.Chk5043.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5043.Location = New System.Drawing.Point(304, 147)
        Me.Chk5043.Name = "Chk5043"
        Me.Chk5043.Size = New System.Drawing.Size(15, 14)
        Me.Chk5043.TabIndex = 308
        Me.Chk5043.UseVisualStyleBackColor = True
        'Chk5042
        Me.Chk5042.AutoSize = True
        Me.Chk5042.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5042.Location = New System.Drawing.Point(355, 147)
        Me.Chk5042.Name = "Chk5042"
        Me.Chk5042.Size = New System.Drawing.Size(15, 14)
        Me.Chk5042.TabIndex = 307
        Me.Chk5042.UseVisualStyleBackColor = True
        'Chk5041
        Me.Chk5041.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5041.Location = New System.Drawing.Point(378, 146)
        Me.Chk5041.Name = "Chk5041"
        Me.Chk5041.Size = New System.Drawing.Size(200, 22)
        Me.Chk5041.TabIndex = 306
        Me.Chk5041.Text = "تقرير الصيانة الدورية"
        Me.Chk5041.UseVisualStyleBackColor = True
        'Chk5040
        Me.Chk5040.AutoSize = True
        Me.Chk5040.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5040.Location = New System.Drawing.Point(49, 124)
        Me.Chk5040.Name = "Chk5040"
        Me.Chk5040.Size = New System.Drawing.Size(15, 14)
        Me.Chk5040.TabIndex = 305
        Me.Chk5040.UseVisualStyleBackColor = True
        'Chk5039
        Me.Chk5039.AutoSize = True
        Me.Chk5039.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5039.Location = New System.Drawing.Point(100, 124)
        Me.Chk5039.Name = "Chk5039"
        Me.Chk5039.Size = New System.Drawing.Size(15, 14)
        Me.Chk5039.TabIndex = 304
        Me.Chk5039.UseVisualStyleBackColor = True
        'Chk5038
        Me.Chk5038.AutoSize = True
        Me.Chk5038.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5038.Location = New System.Drawing.Point(151, 124)
        Me.Chk5038.Name = "Chk5038"
        Me.Chk5038.Size = New System.Drawing.Size(15, 14)
        Me.Chk5038.TabIndex = 303
        Me.Chk5038.UseVisualStyleBackColor = True
        'Chk5037
        Me.Chk5037.AutoSize = True
        Me.Chk5037.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5037.Location = New System.Drawing.Point(202, 124)
        Me.Chk5037.Name = "Chk5037"
        Me.Chk5037.Size = New System.Drawing.Size(15, 14)
        Me.Chk5037.TabIndex = 302
        Me.Chk5037.UseVisualStyleBackColor = True
        'Chk5036
        Me.Chk5036.AutoSize = True
        Me.Chk5036.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5036.Location = New System.Drawing.Point(253, 124)
        Me.Chk5036.Name = "Chk5036"
        Me.Chk5036.Size = New System.Drawing.Size(15, 14)
        Me.Chk5036.TabIndex = 301
        Me.Chk5036.UseVisualStyleBackColor = True
        'Chk5035
        Me.Chk5035.AutoSize = True
        Me.Chk5035.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5035.Location = New System.Drawing.Point(304, 124)
        Me.Chk5035.Name = "Chk5035"
        Me.Chk5035.Size = New System.Drawing.Size(15, 14)
        Me.Chk5035.TabIndex = 300
        Me.Chk5035.UseVisualStyleBackColor = True
        'Chk5034
        Me.Chk5034.AutoSize = True
        Me.Chk5034.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5034.Location = New System.Drawing.Point(355, 124)
        Me.Chk5034.Name = "Chk5034"
        Me.Chk5034.Size = New System.Drawing.Size(15, 14)
        Me.Chk5034.TabIndex = 299
        Me.Chk5034.UseVisualStyleBackColor = True
        'Chk5033
        Me.Chk5033.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5033.Location = New System.Drawing.Point(378, 123)
        Me.Chk5033.Name = "Chk5033"
        Me.Chk5033.Size = New System.Drawing.Size(200, 22)
        Me.Chk5033.TabIndex = 298
        Me.Chk5033.Text = "الصيانة الدورية للسيارات"
        Me.Chk5033.UseVisualStyleBackColor = True
        'Chk5032
        Me.Chk5032.AutoSize = True
        Me.Chk5032.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5032.Location = New System.Drawing.Point(49, 104)
        Me.Chk5032.Name = "Chk5032"
        Me.Chk5032.Size = New System.Drawing.Size(15, 14)
        Me.Chk5032.TabIndex = 297
        Me.Chk5032.UseVisualStyleBackColor = True
        'Chk5031
        Me.Chk5031.AutoSize = True
    End Sub

End Class
