Partial Class Form84
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form84))
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MSK0802.Size = New System.Drawing.Size(81, 20)
        Me.MSK0802.TabIndex = 412
        Me.MSK0802.ValidatingType = GetType(Date)
        Me.MSK0801.Location = New System.Drawing.Point(141, 231)
        Me.MSK0801.Mask = "00 /00 /0000"
        Me.MSK0801.Name = "MSK0801"
        Me.MSK0801.Size = New System.Drawing.Size(81, 20)
        Me.MSK0801.TabIndex = 411
        Me.MSK0801.ValidatingType = GetType(Date)
        Me.MSK0702.Location = New System.Drawing.Point(46, 205)
        Me.MSK0702.Mask = "00 /00 /0000"
        Me.MSK0702.Name = "MSK0702"
        Me.MSK0702.Size = New System.Drawing.Size(81, 20)
        Me.MSK0702.TabIndex = 410
        Me.MSK0702.ValidatingType = GetType(Date)
        Me.MSK0701.Location = New System.Drawing.Point(141, 205)
        Me.MSK0701.Mask = "00 /00 /0000"
        Me.MSK0701.Name = "MSK0701"
        Me.MSK0701.Size = New System.Drawing.Size(81, 20)
        Me.MSK0701.TabIndex = 409
        Me.MSK0701.ValidatingType = GetType(Date)
        Me.MSK0602.Location = New System.Drawing.Point(46, 179)
        Me.MSK0602.Mask = "00 /00 /0000"
        Me.MSK0602.Name = "MSK0602"
        Me.MSK0602.Size = New System.Drawing.Size(81, 20)
        Me.MSK0602.TabIndex = 408
        Me.MSK0602.ValidatingType = GetType(Date)
        Me.MSK0601.Location = New System.Drawing.Point(141, 179)
        Me.MSK0601.Mask = "00 /00 /0000"
        Me.MSK0601.Name = "MSK0601"
        Me.MSK0601.Size = New System.Drawing.Size(81, 20)
        Me.MSK0601.TabIndex = 407
        Me.MSK0601.ValidatingType = GetType(Date)
        Me.MSK0502.Location = New System.Drawing.Point(46, 153)
        Me.MSK0502.Mask = "00 /00 /0000"
        Me.MSK0502.Name = "MSK0502"
        Me.MSK0502.Size = New System.Drawing.Size(81, 20)
        Me.MSK0502.TabIndex = 406
        Me.MSK0502.ValidatingType = GetType(Date)
        Me.MSK0501.Location = New System.Drawing.Point(141, 153)
        Me.MSK0501.Mask = "00 /00 /0000"
        Me.MSK0501.Name = "MSK0501"
        Me.MSK0501.Size = New System.Drawing.Size(81, 20)
        Me.MSK0501.TabIndex = 405
        Me.MSK0501.ValidatingType = GetType(Date)
        Me.MSK0402.Location = New System.Drawing.Point(46, 127)
        Me.MSK0402.Mask = "00 /00 /0000"
        Me.MSK0402.Name = "MSK0402"
        Me.MSK0402.Size = New System.Drawing.Size(81, 20)
        Me.MSK0402.TabIndex = 404
        Me.MSK0402.ValidatingType = GetType(Date)
        Me.MSK0401.Location = New System.Drawing.Point(141, 127)
        Me.MSK0401.Mask = "00 /00 /0000"
        Me.MSK0401.Name = "MSK0401"
        Me.MSK0401.Size = New System.Drawing.Size(81, 20)
        Me.MSK0401.TabIndex = 403
        Me.MSK0401.ValidatingType = GetType(Date)
        Me.MSK0302.Location = New System.Drawing.Point(46, 101)
        Me.MSK0302.Mask = "00 /00 /0000"
        Me.MSK0302.Name = "MSK0302"
        Me.MSK0302.Size = New System.Drawing.Size(81, 20)
        Me.MSK0302.TabIndex = 402
        Me.MSK0302.ValidatingType = GetType(Date)
        Me.MSK0301.Location = New System.Drawing.Point(141, 101)
        Me.MSK0301.Mask = "00 /00 /0000"
        Me.MSK0301.Name = "MSK0301"
        Me.MSK0301.Size = New System.Drawing.Size(81, 20)
        Me.MSK0301.TabIndex = 401
        Me.MSK0301.ValidatingType = GetType(Date)
        Me.MSK0202.Location = New System.Drawing.Point(46, 75)
        Me.MSK0202.Mask = "00 /00 /0000"
        Me.MSK0202.Name = "MSK0202"
        Me.MSK0202.Size = New System.Drawing.Size(81, 20)
        Me.MSK0202.TabIndex = 400
        Me.MSK0202.ValidatingType = GetType(Date)
        Me.MSK0201.Location = New System.Drawing.Point(141, 75)
        Me.MSK0201.Mask = "00 /00 /0000"
        Me.MSK0201.Name = "MSK0201"
        Me.MSK0201.Size = New System.Drawing.Size(81, 20)
        Me.MSK0201.TabIndex = 399
        Me.MSK0201.ValidatingType = GetType(Date)
        Me.MSK0102.Location = New System.Drawing.Point(46, 49)
        Me.MSK0102.Mask = "00 /00 /0000"
        Me.MSK0102.Name = "MSK0102"
        Me.MSK0102.Size = New System.Drawing.Size(81, 20)
        Me.MSK0102.TabIndex = 398
        Me.MSK0102.ValidatingType = GetType(Date)
        Me.MSK0101.Location = New System.Drawing.Point(141, 49)
        Me.MSK0101.Mask = "00 /00 /0000"
        Me.MSK0101.Name = "MSK0101"
        Me.MSK0101.Size = New System.Drawing.Size(81, 20)
        Me.MSK0101.TabIndex = 397
        Me.MSK0101.ValidatingType = GetType(Date)
        Me.Chk02.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Chk02.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Chk02.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Chk02.Location = New System.Drawing.Point(3, 357)
        Me.Chk02.Name = "Chk02"
        Me.Chk02.Size = New System.Drawing.Size(364, 20)
        Me.Chk02.TabIndex = 396
        Me.Chk02.Text = "أوافق  ..  حفظ التغيرات بتقرير الارصدة الشهرية للعملاء"
        Me.Chk02.UseVisualStyleBackColor = False
        '
        'Label0212
        '
        Me.Label0212.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0212.Location = New System.Drawing.Point(228, 334)
        Me.Label0212.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0212.Name = "Label0212"
        Me.Label0212.Size = New System.Drawing.Size(136, 18)
        Me.Label0212.TabIndex = 395
        Me.Label0212.Text = "الفتره 12"
        Me.Label0212.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0211
        '
        Me.Label0211.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0211.Location = New System.Drawing.Point(228, 308)
        Me.Label0211.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0211.Name = "Label0211"
        Me.Label0211.Size = New System.Drawing.Size(136, 18)
        Me.Label0211.TabIndex = 394
        Me.Label0211.Text = "الفتره 11"
        Me.Label0211.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0210
        '
        Me.Label0210.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0210.Location = New System.Drawing.Point(228, 282)
        Me.Label0210.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0210.Name = "Label0210"
        Me.Label0210.Size = New System.Drawing.Size(136, 18)
        Me.Label0210.TabIndex = 393
        Me.Label0210.Text = "الفتره 10"
        Me.Label0210.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0209
        '
        Me.Label0209.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0209.Location = New System.Drawing.Point(228, 256)
        Me.Label0209.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0209.Name = "Label0209"
        Me.Label0209.Size = New System.Drawing.Size(136, 18)
        Me.Label0209.TabIndex = 392
        Me.Label0209.Text = "الفتره 09"
        Me.Label0209.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0208
        '
        Me.Label0208.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0208.Location = New System.Drawing.Point(228, 230)
        Me.Label0208.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0208.Name = "Label0208"
        Me.Label0208.Size = New System.Drawing.Size(136, 18)
        Me.Label0208.TabIndex = 391
        Me.Label0208.Text = "الفتره 08"
        Me.Label0208.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0207
        '
        Me.Label0207.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0207.Location = New System.Drawing.Point(228, 204)
        Me.Label0207.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0207.Name = "Label0207"
        Me.Label0207.Size = New System.Drawing.Size(136, 18)
        Me.Label0207.TabIndex = 390
        Me.Label0207.Text = "الفتره 07"
        Me.Label0207.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0206
        '
        Me.Label0206.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0206.Location = New System.Drawing.Point(228, 178)
        Me.Label0206.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0206.Name = "Label0206"
        Me.Label0206.Size = New System.Drawing.Size(136, 18)
        Me.Label0206.TabIndex = 389
        Me.Label0206.Text = "الفتره 06"
        Me.Label0206.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0205
        '
        Me.Label0205.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0205.Location = New System.Drawing.Point(228, 152)
        Me.Label0205.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0205.Name = "Label0205"
        Me.Label0205.Size = New System.Drawing.Size(136, 18)
        Me.Label0205.TabIndex = 388
        Me.Label0205.Text = "الفتره 05"
        Me.Label0205.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0204
        '
        Me.Label0204.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0204.Location = New System.Drawing.Point(228, 125)
        Me.Label0204.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0204.Name = "Label0204"
        Me.Label0204.Size = New System.Drawing.Size(136, 18)
        Me.Label0204.TabIndex = 387
        Me.Label0204.Text = "الفتره 04"
        Me.Label0204.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0203
        '
        Me.Label0203.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0203.Location = New System.Drawing.Point(228, 100)
        Me.Label0203.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0203.Name = "Label0203"
        Me.Label0203.Size = New System.Drawing.Size(136, 18)
        Me.Label0203.TabIndex = 386
        Me.Label0203.Text = "الفتره 03"
        Me.Label0203.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0202
        '
        Me.Label0202.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0202.Location = New System.Drawing.Point(228, 74)
        Me.Label0202.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0202.Name = "Label0202"
        Me.Label0202.Size = New System.Drawing.Size(136, 18)
        Me.Label0202.TabIndex = 385
        Me.Label0202.Text = "الفتره 02"
        Me.Label0202.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0201
        '
        Me.Label0201.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0201.Location = New System.Drawing.Point(228, 48)
        Me.Label0201.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0201.Name = "Label0201"
        Me.Label0201.Size = New System.Drawing.Size(136, 18)
        Me.Label0201.TabIndex = 384
        Me.Label0201.Text = "الفتره 01"
        Me.Label0201.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.FlowLayoutPanel2.Controls.Add(Me.Label50)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label51)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label52)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(364, 26)
        Me.FlowLayoutPanel2.TabIndex = 0
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(225, 4)
        Me.Label50.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(136, 18)
        Me.Label50.TabIndex = 1
        Me.Label50.Text = "الفتره بالتـــاريخ"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label51.Location = New System.Drawing.Point(138, 4)
        Me.Label51.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(81, 18)
        Me.Label51.TabIndex = 3
        Me.Label51.Text = "من تاريخ"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label52.Location = New System.Drawing.Point(44, 4)
        Me.Label52.Margin = New System.Windows.Forms.Padding(10, 4, 3, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(81, 18)
        Me.Label52.TabIndex = 4
        Me.Label52.Text = "الي تاريخ"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FLP51
        '
        Me.FLP51.BackColor = System.Drawing.Color.LightSteelBlue
        Me.FLP51.Controls.Add(Me.Label35)
        Me.FLP51.Controls.Add(Me.Label36)
        Me.FLP51.Dock = System.Windows.Forms.DockStyle.Top
        Me.FLP51.Location = New System.Drawing.Point(3, 3)
        Me.FLP51.Name = "FLP51"
        Me.FLP51.Size = New System.Drawing.Size(744, 26)
        Me.FLP51.TabIndex = 12
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(381, 4)
        Me.Label35.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(360, 18)
        Me.Label35.TabIndex = 1
        Me.Label35.Text = "تقرير اعمار الديون"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(15, 4)
        Me.Label36.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(360, 18)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "   تقرير الارصدة الشهرية "
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn05Exit
        '
        Me.Btn05Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn05Exit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Btn05Exit.Image = CType(resources.GetObject("Btn05Exit.Image"), System.Drawing.Image)
        Me.Btn05Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn05Exit.Location = New System.Drawing.Point(6, 413)
        Me.Btn05Exit.Name = "Btn05Exit"
        Me.Btn05Exit.Size = New System.Drawing.Size(126, 30)
        Me.Btn05Exit.TabIndex = 11
        Me.Btn05Exit.Text = "الغاء الامر"
        Me.Btn05Exit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn05Exit.UseVisualStyleBackColor = False
        '
        'Btn05ReprsSave
        '
        Me.Btn05ReprsSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn05ReprsSave.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Btn05ReprsSave.Image = CType(resources.GetObject("Btn05ReprsSave.Image"), System.Drawing.Image)
        Me.Btn05ReprsSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn05ReprsSave.Location = New System.Drawing.Point(138, 413)
        Me.Btn05ReprsSave.Name = "Btn05ReprsSave"
        Me.Btn05ReprsSave.Size = New System.Drawing.Size(172, 30)
        Me.Btn05ReprsSave.TabIndex = 10
        Me.Btn05ReprsSave.Text = "حفظ التصميم"
        Me.Btn05ReprsSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn05ReprsSave.UseVisualStyleBackColor = False
        '
        'GRB0501
        '
        Me.GRB0501.Controls.Add(Me.Chk01)
        Me.GRB0501.Controls.Add(Me.Label0112)
        Me.GRB0501.Controls.Add(Me.Label0111)
        Me.GRB0501.Controls.Add(Me.Label0110)
        Me.GRB0501.Controls.Add(Me.Label0109)
        Me.GRB0501.Controls.Add(Me.Label0108)
        Me.GRB0501.Controls.Add(Me.Label0107)
        Me.GRB0501.Controls.Add(Me.Label0106)
        Me.GRB0501.Controls.Add(Me.Label0105)
        Me.GRB0501.Controls.Add(Me.Label0104)
        Me.GRB0501.Controls.Add(Me.Label0103)
        Me.GRB0501.Controls.Add(Me.Label0102)
        Me.GRB0501.Controls.Add(Me.Label0101)
        Me.GRB0501.Controls.Add(Me.NUD0101)
        Me.GRB0501.Controls.Add(Me.NUD0801)
        Me.GRB0501.Controls.Add(Me.NUD0701)
        Me.GRB0501.Controls.Add(Me.NUD0601)
        Me.GRB0501.Controls.Add(Me.NUD0501)
        Me.GRB0501.Controls.Add(Me.NUD0401)
        Me.GRB0501.Controls.Add(Me.NUD0301)
        Me.GRB0501.Controls.Add(Me.NUD0201)
        Me.GRB0501.Controls.Add(Me.NUD0802)
        Me.GRB0501.Controls.Add(Me.NUD0702)
        Me.GRB0501.Controls.Add(Me.NUD0602)
        Me.GRB0501.Controls.Add(Me.NUD0502)
        Me.GRB0501.Controls.Add(Me.NUD1202)
        Me.GRB0501.Controls.Add(Me.NUD1201)
        Me.GRB0501.Controls.Add(Me.NUD0402)
        Me.GRB0501.Controls.Add(Me.NUD1102)
        Me.GRB0501.Controls.Add(Me.NUD1101)
        Me.GRB0501.Controls.Add(Me.NUD0302)
        Me.GRB0501.Controls.Add(Me.NUD1002)
        Me.GRB0501.Controls.Add(Me.NUD1001)
        Me.GRB0501.Controls.Add(Me.NUD0202)
        Me.GRB0501.Controls.Add(Me.NUD0902)
        Me.GRB0501.Controls.Add(Me.NUD0901)
        Me.GRB0501.Controls.Add(Me.NUD0102)
        Me.GRB0501.Controls.Add(Me.FlowLayoutPanel3)
        Me.GRB0501.Location = New System.Drawing.Point(377, 29)
        Me.GRB0501.Name = "GRB0501"
        Me.GRB0501.Size = New System.Drawing.Size(370, 380)
        Me.GRB0501.TabIndex = 8
        Me.GRB0501.TabStop = False
        '
        'Chk01
        '
        Me.Chk01.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Chk01.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Chk01.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Chk01.Location = New System.Drawing.Point(3, 357)
        Me.Chk01.Name = "Chk01"
        Me.Chk01.Size = New System.Drawing.Size(364, 20)
        Me.Chk01.TabIndex = 396
        Me.Chk01.Text = "أوافق  ..  حفظ التغيرات  بتقرير اعمار الديون"
        Me.Chk01.UseVisualStyleBackColor = False
        '
        'Label0112
        '
        Me.Label0112.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0112.Location = New System.Drawing.Point(228, 334)
        Me.Label0112.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0112.Name = "Label0112"
        Me.Label0112.Size = New System.Drawing.Size(136, 18)
        Me.Label0112.TabIndex = 395
        Me.Label0112.Text = "الفتره 12"
        Me.Label0112.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0111
        '
        Me.Label0111.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0111.Location = New System.Drawing.Point(228, 308)
        Me.Label0111.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0111.Name = "Label0111"
        Me.Label0111.Size = New System.Drawing.Size(136, 18)
        Me.Label0111.TabIndex = 394
        Me.Label0111.Text = "الفتره 11"
        Me.Label0111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0110
        '
        Me.Label0110.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0110.Location = New System.Drawing.Point(228, 282)
        Me.Label0110.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0110.Name = "Label0110"
        Me.Label0110.Size = New System.Drawing.Size(136, 18)
        Me.Label0110.TabIndex = 393
        Me.Label0110.Text = "الفتره 10"
        Me.Label0110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0109
        '
        Me.Label0109.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0109.Location = New System.Drawing.Point(228, 256)
        Me.Label0109.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0109.Name = "Label0109"
        Me.Label0109.Size = New System.Drawing.Size(136, 18)
        Me.Label0109.TabIndex = 392
        Me.Label0109.Text = "الفتره 09"
        Me.Label0109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0108
        '
        Me.Label0108.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0108.Location = New System.Drawing.Point(228, 230)
        Me.Label0108.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0108.Name = "Label0108"
        Me.Label0108.Size = New System.Drawing.Size(136, 18)
        Me.Label0108.TabIndex = 391
        Me.Label0108.Text = "الفتره 08"
        Me.Label0108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0107
        '
        Me.Label0107.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0107.Location = New System.Drawing.Point(228, 204)
        Me.Label0107.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0107.Name = "Label0107"
        Me.Label0107.Size = New System.Drawing.Size(136, 18)
        Me.Label0107.TabIndex = 390
        Me.Label0107.Text = "الفتره 07"
        Me.Label0107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0106
        '
        Me.Label0106.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0106.Location = New System.Drawing.Point(228, 178)
        Me.Label0106.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0106.Name = "Label0106"
        Me.Label0106.Size = New System.Drawing.Size(136, 18)
        Me.Label0106.TabIndex = 389
        Me.Label0106.Text = "الفتره 06"
        Me.Label0106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0105
        '
        Me.Label0105.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0105.Location = New System.Drawing.Point(228, 152)
        Me.Label0105.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0105.Name = "Label0105"
        Me.Label0105.Size = New System.Drawing.Size(136, 18)
        Me.Label0105.TabIndex = 388
        Me.Label0105.Text = "الفتره 05"
        Me.Label0105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0104
        '
        Me.Label0104.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0104.Location = New System.Drawing.Point(228, 125)
        Me.Label0104.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0104.Name = "Label0104"
        Me.Label0104.Size = New System.Drawing.Size(136, 18)
        Me.Label0104.TabIndex = 387
        Me.Label0104.Text = "الفتره 04"
        Me.Label0104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0103
        '
        Me.Label0103.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0103.Location = New System.Drawing.Point(228, 100)
        Me.Label0103.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0103.Name = "Label0103"
        Me.Label0103.Size = New System.Drawing.Size(136, 18)
        Me.Label0103.TabIndex = 386
        Me.Label0103.Text = "الفتره 03"
        Me.Label0103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0102
        '
        Me.Label0102.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0102.Location = New System.Drawing.Point(228, 74)
        Me.Label0102.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0102.Name = "Label0102"
        Me.Label0102.Size = New System.Drawing.Size(136, 18)
        Me.Label0102.TabIndex = 385
        Me.Label0102.Text = "الفتره 02"
        Me.Label0102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label0101
        '
        Me.Label0101.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label0101.Location = New System.Drawing.Point(228, 48)
        Me.Label0101.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label0101.Name = "Label0101"
        Me.Label0101.Size = New System.Drawing.Size(136, 18)
        Me.Label0101.TabIndex = 384
        Me.Label0101.Text = "الفتره 01"
        Me.Label0101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NUD0101
        '
        Me.NUD0101.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0101.Location = New System.Drawing.Point(174, 45)
        Me.NUD0101.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0101.Name = "NUD0101"
        Me.NUD0101.Size = New System.Drawing.Size(48, 24)
        Me.NUD0101.TabIndex = 342
        '
        'NUD0801
        '
        Me.NUD0801.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0801.Location = New System.Drawing.Point(174, 227)
        Me.NUD0801.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0801.Name = "NUD0801"
        Me.NUD0801.Size = New System.Drawing.Size(48, 24)
        Me.NUD0801.TabIndex = 380
        '
        'NUD0701
        '
        Me.NUD0701.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0701.Location = New System.Drawing.Point(174, 201)
        Me.NUD0701.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0701.Name = "NUD0701"
        Me.NUD0701.Size = New System.Drawing.Size(48, 24)
        Me.NUD0701.TabIndex = 375
        '
        'NUD0601
        '
        Me.NUD0601.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0601.Location = New System.Drawing.Point(174, 175)
        Me.NUD0601.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0601.Name = "NUD0601"
        Me.NUD0601.Size = New System.Drawing.Size(48, 24)
        Me.NUD0601.TabIndex = 369
        '
        'NUD0501
        '
        Me.NUD0501.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0501.Location = New System.Drawing.Point(174, 149)
        Me.NUD0501.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0501.Name = "NUD0501"
        Me.NUD0501.Size = New System.Drawing.Size(48, 24)
        Me.NUD0501.TabIndex = 364
        '
        'NUD0401
        '
        Me.NUD0401.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0401.Location = New System.Drawing.Point(174, 123)
        Me.NUD0401.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0401.Name = "NUD0401"
        Me.NUD0401.Size = New System.Drawing.Size(48, 24)
        Me.NUD0401.TabIndex = 358
        '
        'NUD0301
        '
        Me.NUD0301.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0301.Location = New System.Drawing.Point(174, 97)
        Me.NUD0301.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0301.Name = "NUD0301"
        Me.NUD0301.Size = New System.Drawing.Size(48, 24)
        Me.NUD0301.TabIndex = 353
        '
        'NUD0201
        '
        Me.NUD0201.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0201.Location = New System.Drawing.Point(174, 71)
        Me.NUD0201.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0201.Name = "NUD0201"
        Me.NUD0201.Size = New System.Drawing.Size(48, 24)
        Me.NUD0201.TabIndex = 347
        '
        'NUD0802
        '
        Me.NUD0802.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0802.Location = New System.Drawing.Point(120, 227)
        Me.NUD0802.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0802.Name = "NUD0802"
        Me.NUD0802.Size = New System.Drawing.Size(48, 24)
        Me.NUD0802.TabIndex = 381
        '
        'NUD0702
        '
        Me.NUD0702.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0702.Location = New System.Drawing.Point(120, 201)
        Me.NUD0702.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0702.Name = "NUD0702"
        Me.NUD0702.Size = New System.Drawing.Size(48, 24)
        Me.NUD0702.TabIndex = 376
        '
        'NUD0602
        '
        Me.NUD0602.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0602.Location = New System.Drawing.Point(120, 175)
        Me.NUD0602.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0602.Name = "NUD0602"
        Me.NUD0602.Size = New System.Drawing.Size(48, 24)
        Me.NUD0602.TabIndex = 370
        '
        'NUD0502
        '
        Me.NUD0502.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0502.Location = New System.Drawing.Point(120, 149)
        Me.NUD0502.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0502.Name = "NUD0502"
        Me.NUD0502.Size = New System.Drawing.Size(48, 24)
        Me.NUD0502.TabIndex = 365
        '
        'NUD1202
        '
        Me.NUD1202.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD1202.Location = New System.Drawing.Point(120, 331)
        Me.NUD1202.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD1202.Name = "NUD1202"
        Me.NUD1202.Size = New System.Drawing.Size(48, 24)
        Me.NUD1202.TabIndex = 361
        '
        'NUD1201
        '
        Me.NUD1201.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD1201.Location = New System.Drawing.Point(174, 331)
        Me.NUD1201.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD1201.Name = "NUD1201"
        Me.NUD1201.Size = New System.Drawing.Size(48, 24)
        Me.NUD1201.TabIndex = 360
        '
        'NUD0402
        '
        Me.NUD0402.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0402.Location = New System.Drawing.Point(120, 123)
        Me.NUD0402.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0402.Name = "NUD0402"
        Me.NUD0402.Size = New System.Drawing.Size(48, 24)
        Me.NUD0402.TabIndex = 359
        '
        'NUD1102
        '
        Me.NUD1102.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD1102.Location = New System.Drawing.Point(120, 305)
        Me.NUD1102.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD1102.Name = "NUD1102"
        Me.NUD1102.Size = New System.Drawing.Size(48, 24)
        Me.NUD1102.TabIndex = 356
        '
        'NUD1101
        '
        Me.NUD1101.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD1101.Location = New System.Drawing.Point(174, 305)
        Me.NUD1101.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD1101.Name = "NUD1101"
        Me.NUD1101.Size = New System.Drawing.Size(48, 24)
        Me.NUD1101.TabIndex = 355
        '
        'NUD0302
        '
        Me.NUD0302.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0302.Location = New System.Drawing.Point(120, 97)
        Me.NUD0302.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0302.Name = "NUD0302"
        Me.NUD0302.Size = New System.Drawing.Size(48, 24)
        Me.NUD0302.TabIndex = 354
        '
        'NUD1002
        '
        Me.NUD1002.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD1002.Location = New System.Drawing.Point(120, 279)
        Me.NUD1002.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD1002.Name = "NUD1002"
        Me.NUD1002.Size = New System.Drawing.Size(48, 24)
        Me.NUD1002.TabIndex = 350
        '
        'NUD1001
        '
        Me.NUD1001.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD1001.Location = New System.Drawing.Point(174, 279)
        Me.NUD1001.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD1001.Name = "NUD1001"
        Me.NUD1001.Size = New System.Drawing.Size(48, 24)
        Me.NUD1001.TabIndex = 349
        '
        'NUD0202
        '
        Me.NUD0202.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0202.Location = New System.Drawing.Point(120, 71)
        Me.NUD0202.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0202.Name = "NUD0202"
        Me.NUD0202.Size = New System.Drawing.Size(48, 24)
        Me.NUD0202.TabIndex = 348
        '
        'NUD0902
        '
        Me.NUD0902.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0902.Location = New System.Drawing.Point(120, 253)
        Me.NUD0902.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0902.Name = "NUD0902"
        Me.NUD0902.Size = New System.Drawing.Size(48, 24)
        Me.NUD0902.TabIndex = 345
        '
        'NUD0901
        '
        Me.NUD0901.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0901.Location = New System.Drawing.Point(174, 253)
        Me.NUD0901.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0901.Name = "NUD0901"
        Me.NUD0901.Size = New System.Drawing.Size(48, 24)
        Me.NUD0901.TabIndex = 344
        '
        'NUD0102
        '
        Me.NUD0102.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.NUD0102.Location = New System.Drawing.Point(120, 45)
        Me.NUD0102.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NUD0102.Name = "NUD0102"
        Me.NUD0102.Size = New System.Drawing.Size(48, 24)
        Me.NUD0102.TabIndex = 343
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.FlowLayoutPanel3.Controls.Add(Me.Label25)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label26)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label27)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 16)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(364, 26)
        Me.FlowLayoutPanel3.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(225, 4)
        Me.Label25.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(136, 18)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "الفتره بالايــام "
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label26.Location = New System.Drawing.Point(171, 4)
        Me.Label26.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 18)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "من يوم "
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("Arial", 11.0!)
        Me.Label27.Location = New System.Drawing.Point(117, 4)
        Me.Label27.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 18)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "الي يوم"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TP6
        '
        Me.TP6.Controls.Add(Me.LblInfo06)
        Me.TP6.Controls.Add(Me.Button11)
        Me.TP6.Controls.Add(Me.BtnStokPrepSave)
        Me.TP6.Controls.Add(Me.GroupBox4)
        Me.TP6.Controls.Add(Me.GroupBox3)
        Me.TP6.Location = New System.Drawing.Point(4, 22)
        Me.TP6.Name = "TP6"
        Me.TP6.Padding = New System.Windows.Forms.Padding(3)
        Me.TP6.Size = New System.Drawing.Size(750, 461)
        Me.TP6.TabIndex = 5
        Me.TP6.Text = "نظام الجرد"
        Me.TP6.UseVisualStyleBackColor = True
        '
        'LblInfo06
        '
        Me.LblInfo06.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo06.Location = New System.Drawing.Point(316, 415)
        Me.LblInfo06.Name = "LblInfo06"
        Me.LblInfo06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInfo06.Size = New System.Drawing.Size(428, 24)
        Me.LblInfo06.TabIndex = 399
        Me.LblInfo06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button11.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button11.Location = New System.Drawing.Point(6, 413)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(126, 30)
        Me.Button11.TabIndex = 369
        Me.Button11.Text = "الغاء الامر"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button11.UseVisualStyleBackColor = False
        '
        'BtnStokPrepSave
        '
        Me.BtnStokPrepSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnStokPrepSave.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnStokPrepSave.Image = CType(resources.GetObject("BtnStokPrepSave.Image"), System.Drawing.Image)
        Me.BtnStokPrepSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnStokPrepSave.Location = New System.Drawing.Point(138, 413)
        Me.BtnStokPrepSave.Name = "BtnStokPrepSave"
        Me.BtnStokPrepSave.Size = New System.Drawing.Size(172, 30)
        Me.BtnStokPrepSave.TabIndex = 368
        Me.BtnStokPrepSave.Text = "حفظ الاعدادات"
        Me.BtnStokPrepSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStokPrepSave.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CmbAccSselect)
        Me.GroupBox4.Controls.Add(Me.DGV5)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 147)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(739, 260)
        Me.GroupBox4.TabIndex = 367
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "اختر حســابات الجــرد"
        '
        'CmbAccSselect
        '
        Me.CmbAccSselect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAccSselect.FormattingEnabled = True
        Me.CmbAccSselect.Location = New System.Drawing.Point(327, 119)
        Me.CmbAccSselect.Name = "CmbAccSselect"
        Me.CmbAccSselect.Size = New System.Drawing.Size(85, 22)
        Me.CmbAccSselect.TabIndex = 6
        '
        'DGV5
        '
        Me.DGV5.AllowUserToAddRows = False
        Me.DGV5.AllowUserToDeleteRows = False
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV5.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle49
        Me.DGV5.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV5.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle50.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle50
        Me.DGV5.ColumnHeadersHeight = 25
        Me.DGV5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV5.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV5.EnableHeadersVisualStyles = False
        Me.DGV5.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV5.Location = New System.Drawing.Point(3, 18)
        Me.DGV5.MultiSelect = False
        Me.DGV5.Name = "DGV5"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle52.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle52.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle52.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV5.RowHeadersDefaultCellStyle = DataGridViewCellStyle52
        Me.DGV5.RowHeadersVisible = False
        Me.DGV5.RowHeadersWidth = 25
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV5.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV5.Size = New System.Drawing.Size(733, 239)
        Me.DGV5.TabIndex = 5
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LblLosPrftAcc)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.CmbLosPrftAcc)
        Me.GroupBox3.Controls.Add(Me.Label53)
        Me.GroupBox3.Controls.Add(Me.CmbStkSysType)
        Me.GroupBox3.Controls.Add(Me.ChkStokRelate)
        Me.GroupBox3.Controls.Add(Me.ChkOneAcc)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GroupBox3.Location = New System.Drawing.Point(376, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(366, 135)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "اختر نظــام الجــرد"
        '
        'LblLosPrftAcc
        '
        Me.LblLosPrftAcc.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblLosPrftAcc.Location = New System.Drawing.Point(14, 85)
        Me.LblLosPrftAcc.Name = "LblLosPrftAcc"
        Me.LblLosPrftAcc.Size = New System.Drawing.Size(189, 20)
        Me.LblLosPrftAcc.TabIndex = 367
        Me.LblLosPrftAcc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(242, 60)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(118, 14)
        Me.Label54.TabIndex = 366
        Me.Label54.Text = "حساب الارياح/الخسائر"
        '
        'CmbLosPrftAcc
        '
        Me.CmbLosPrftAcc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbLosPrftAcc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbLosPrftAcc.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbLosPrftAcc.FormattingEnabled = True
        Me.CmbLosPrftAcc.Location = New System.Drawing.Point(14, 58)
        Me.CmbLosPrftAcc.Name = "CmbLosPrftAcc"
        Me.CmbLosPrftAcc.Size = New System.Drawing.Size(222, 24)
        Me.CmbLosPrftAcc.TabIndex = 365
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(269, 30)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(90, 14)
        Me.Label53.TabIndex = 364
        Me.Label53.Text = "نظام الجرد المتبع"
        '
        'CmbStkSysType
        '
        Me.CmbStkSysType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbStkSysType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbStkSysType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbStkSysType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStkSysType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbStkSysType.FormattingEnabled = True
        Me.CmbStkSysType.Location = New System.Drawing.Point(14, 28)
        Me.CmbStkSysType.Name = "CmbStkSysType"
        Me.CmbStkSysType.Size = New System.Drawing.Size(222, 24)
        Me.CmbStkSysType.TabIndex = 363
        '
        'ChkStokRelate
        '
        Me.ChkStokRelate.BackColor = System.Drawing.Color.Transparent
        Me.ChkStokRelate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ChkStokRelate.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ChkStokRelate.Location = New System.Drawing.Point(3, 88)
        Me.ChkStokRelate.Name = "ChkStokRelate"
        Me.ChkStokRelate.Size = New System.Drawing.Size(360, 22)
        Me.ChkStokRelate.TabIndex = 399
        Me.ChkStokRelate.Text = "الحصول علي قيمة البضاعة من المراكز التجارية"
        Me.ChkStokRelate.UseVisualStyleBackColor = False
        '
        'ChkOneAcc
        '
        Me.ChkOneAcc.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ChkOneAcc.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ChkOneAcc.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ChkOneAcc.Location = New System.Drawing.Point(3, 110)
        Me.ChkOneAcc.Name = "ChkOneAcc"
        Me.ChkOneAcc.Size = New System.Drawing.Size(360, 22)
        Me.ChkOneAcc.TabIndex = 398
        Me.ChkOneAcc.Text = "حسابات خاصه لكل مواقع بالفرع "
        Me.ChkOneAcc.UseVisualStyleBackColor = False
        '
        'TP7
        '
        Me.TP7.Controls.Add(Me.GRB904)
        Me.TP7.Controls.Add(Me.RdCurrBlnce)
        Me.TP7.Controls.Add(Me.RdOpenBlnce)
        Me.TP7.Controls.Add(Me.PRG7)
        Me.TP7.Controls.Add(Me.GroupBox5)
        Me.TP7.Controls.Add(Me.GRB71)
        Me.TP7.Controls.Add(Me.LblInfo07)
        Me.TP7.Controls.Add(Me.Btn07Exit)
        Me.TP7.Controls.Add(Me.Btn07Save)
        Me.TP7.Location = New System.Drawing.Point(4, 22)
        Me.TP7.Name = "TP7"
        Me.TP7.Padding = New System.Windows.Forms.Padding(3)
        Me.TP7.Size = New System.Drawing.Size(750, 461)
        Me.TP7.TabIndex = 6
        Me.TP7.Text = "تطبيق الجرد"
        Me.TP7.UseVisualStyleBackColor = True
        '
        'GRB904
        '
        Me.GRB904.Controls.Add(Me.Msk09TO)
        Me.GRB904.Controls.Add(Me.Msk09FROM)
        Me.GRB904.Controls.Add(Me.RDSELECT)
        Me.GRB904.Controls.Add(Me.RDALL)
        Me.GRB904.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB904.Location = New System.Drawing.Point(6, 198)
        Me.GRB904.Name = "GRB904"
        Me.GRB904.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB904.Size = New System.Drawing.Size(380, 68)
        Me.GRB904.TabIndex = 409
        Me.GRB904.TabStop = False
        Me.GRB904.Text = "بيانات الفترة"
        '
        'Msk09TO
        '
        Me.Msk09TO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk09TO.Location = New System.Drawing.Point(180, 41)
        Me.Msk09TO.Mask = "00 /00 /0000"
        Me.Msk09TO.Name = "Msk09TO"
        Me.Msk09TO.Size = New System.Drawing.Size(109, 22)
        Me.Msk09TO.TabIndex = 5
        Me.Msk09TO.ValidatingType = GetType(Date)
        '
        'Msk09FROM
        '
        Me.Msk09FROM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk09FROM.Location = New System.Drawing.Point(6, 15)
        Me.Msk09FROM.Mask = "00 /00 /0000"
        Me.Msk09FROM.Name = "Msk09FROM"
        Me.Msk09FROM.Size = New System.Drawing.Size(109, 22)
        Me.Msk09FROM.TabIndex = 3
        Me.Msk09FROM.ValidatingType = GetType(Date)
        '
        'RDSELECT
        '
        Me.RDSELECT.Location = New System.Drawing.Point(291, 42)
        Me.RDSELECT.Name = "RDSELECT"
        Me.RDSELECT.Size = New System.Drawing.Size(75, 18)
        Me.RDSELECT.TabIndex = 1
        Me.RDSELECT.TabStop = True
        Me.RDSELECT.Text = "الي تـاريخ"
        Me.RDSELECT.UseVisualStyleBackColor = True
        '
        'RDALL
        '
        Me.RDALL.Location = New System.Drawing.Point(285, 19)
        Me.RDALL.Name = "RDALL"
        Me.RDALL.Size = New System.Drawing.Size(81, 18)
        Me.RDALL.TabIndex = 0
        Me.RDALL.TabStop = True
        Me.RDALL.Text = "اليــوم"
        Me.RDALL.UseVisualStyleBackColor = True
        '
        'RdCurrBlnce
        '
        Me.RdCurrBlnce.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.RdCurrBlnce.Location = New System.Drawing.Point(6, 166)
        Me.RdCurrBlnce.Name = "RdCurrBlnce"
        Me.RdCurrBlnce.Size = New System.Drawing.Size(380, 22)
        Me.RdCurrBlnce.TabIndex = 408
        Me.RdCurrBlnce.TabStop = True
        Me.RdCurrBlnce.Text = "تطبيق الجرد الي تاريخ"
        Me.RdCurrBlnce.UseVisualStyleBackColor = True
        '
        'RdOpenBlnce
        '
        Me.RdOpenBlnce.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.RdOpenBlnce.Location = New System.Drawing.Point(6, 138)
        Me.RdOpenBlnce.Name = "RdOpenBlnce"
        Me.RdOpenBlnce.Size = New System.Drawing.Size(380, 22)
        Me.RdOpenBlnce.TabIndex = 407
        Me.RdOpenBlnce.TabStop = True
        Me.RdOpenBlnce.Text = "تطبيق الارصدة الافتتاحية ( جرد البضاعة ) "
        Me.RdOpenBlnce.UseVisualStyleBackColor = True
        '
        'PRG7
        '
        Me.PRG7.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.PRG7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PRG7.Location = New System.Drawing.Point(3, 444)
        Me.PRG7.Name = "PRG7"
        Me.PRG7.Size = New System.Drawing.Size(744, 14)
        Me.PRG7.TabIndex = 405
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LblWhsName)
        Me.GroupBox5.Controls.Add(Me.CmbWhsName)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 13)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(380, 119)
        Me.GroupBox5.TabIndex = 404
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Tag = ""
        Me.GroupBox5.Text = "اختر موقع التطبيق"
        '
        'LblWhsName
        '
        Me.LblWhsName.AutoSize = True
        Me.LblWhsName.Location = New System.Drawing.Point(268, 34)
        Me.LblWhsName.Name = "LblWhsName"
        Me.LblWhsName.Size = New System.Drawing.Size(90, 14)
        Me.LblWhsName.TabIndex = 366
        Me.LblWhsName.Text = "نظام الجرد المتبع"
        '
        'CmbWhsName
        '
        Me.CmbWhsName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbWhsName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbWhsName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbWhsName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbWhsName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbWhsName.FormattingEnabled = True
        Me.CmbWhsName.Location = New System.Drawing.Point(32, 31)
        Me.CmbWhsName.Name = "CmbWhsName"
        Me.CmbWhsName.Size = New System.Drawing.Size(222, 24)
        Me.CmbWhsName.TabIndex = 365
        '
        'GRB71
        '
        Me.GRB71.Controls.Add(Me.Lbl09WhsNo)
        Me.GRB71.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB71.Location = New System.Drawing.Point(392, 6)
        Me.GRB71.Name = "GRB71"
        Me.GRB71.Size = New System.Drawing.Size(350, 394)
        Me.GRB71.TabIndex = 403
        Me.GRB71.TabStop = False
        Me.GRB71.Tag = ""
        Me.GRB71.Text = "اختر سندات الجرد اليدوي"
        '
        'Lbl09WhsNo
        '
        Me.Lbl09WhsNo.AutoSize = True
        Me.Lbl09WhsNo.Location = New System.Drawing.Point(6, 336)
        Me.Lbl09WhsNo.Name = "Lbl09WhsNo"
        Me.Lbl09WhsNo.Size = New System.Drawing.Size(61, 14)
        Me.Lbl09WhsNo.TabIndex = 367
        Me.Lbl09WhsNo.Text = "LblWhsNo"
        '
        'LblInfo07
        '
        Me.LblInfo07.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo07.Location = New System.Drawing.Point(316, 419)
        Me.LblInfo07.Name = "LblInfo07"
        Me.LblInfo07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInfo07.Size = New System.Drawing.Size(428, 24)
        Me.LblInfo07.TabIndex = 402
        Me.LblInfo07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn07Exit
        '
        Me.Btn07Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn07Exit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Btn07Exit.Image = CType(resources.GetObject("Btn07Exit.Image"), System.Drawing.Image)
        Me.Btn07Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn07Exit.Location = New System.Drawing.Point(6, 413)
        Me.Btn07Exit.Name = "Btn07Exit"
        Me.Btn07Exit.Size = New System.Drawing.Size(126, 30)
        Me.Btn07Exit.TabIndex = 401
        Me.Btn07Exit.Text = "الغاء الامر"
        Me.Btn07Exit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn07Exit.UseVisualStyleBackColor = False
        '
        'Btn07Save
        '
        Me.Btn07Save.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn07Save.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Btn07Save.Image = CType(resources.GetObject("Btn07Save.Image"), System.Drawing.Image)
        Me.Btn07Save.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn07Save.Location = New System.Drawing.Point(138, 413)
        Me.Btn07Save.Name = "Btn07Save"
        Me.Btn07Save.Size = New System.Drawing.Size(172, 30)
        Me.Btn07Save.TabIndex = 400
        Me.Btn07Save.Text = "تطبيق الجرد"
        Me.Btn07Save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn07Save.UseVisualStyleBackColor = False
        '
        'TP8
        '
        Me.TP8.Controls.Add(Me.Btn08Del)
        Me.TP8.Controls.Add(Me.Btn08Exit)
        Me.TP8.Controls.Add(Me.GRB02)
        Me.TP8.Controls.Add(Me.GRB01)
        Me.TP8.Location = New System.Drawing.Point(4, 22)
        Me.TP8.Name = "TP8"
        Me.TP8.Padding = New System.Windows.Forms.Padding(3)
        Me.TP8.Size = New System.Drawing.Size(750, 461)
        Me.TP8.TabIndex = 7
        Me.TP8.Text = "انواع الدفع النقدي"
        Me.TP8.UseVisualStyleBackColor = True
        '
        'Btn08Del
        '
        Me.Btn08Del.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn08Del.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Btn08Del.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn08Del.ImageKey = "Awicons-Vista-Artistic-Delete.ico"
        Me.Btn08Del.ImageList = Me.ImageList1
        Me.Btn08Del.Location = New System.Drawing.Point(637, 428)
        Me.Btn08Del.Name = "Btn08Del"
        Me.Btn08Del.Size = New System.Drawing.Size(108, 30)
        Me.Btn08Del.TabIndex = 212
        Me.Btn08Del.TabStop = False
        Me.Btn08Del.Text = "حذف"
        Me.Btn08Del.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn08Del.UseVisualStyleBackColor = False
        '
        'Btn08Exit
        '
        Me.Btn08Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn08Exit.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Btn08Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn08Exit.ImageIndex = 2
        Me.Btn08Exit.ImageList = Me.ImageList1
        Me.Btn08Exit.Location = New System.Drawing.Point(3, 428)
        Me.Btn08Exit.Name = "Btn08Exit"
        Me.Btn08Exit.Size = New System.Drawing.Size(108, 30)
        Me.Btn08Exit.TabIndex = 213
        Me.Btn08Exit.TabStop = False
        Me.Btn08Exit.Text = "خــروج"
        Me.Btn08Exit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn08Exit.UseVisualStyleBackColor = False
        '
        'GRB02
        '
        Me.GRB02.Controls.Add(Me.DGV801)
        Me.GRB02.Controls.Add(Me.Btn8AddWay)
        Me.GRB02.Location = New System.Drawing.Point(3, 203)
        Me.GRB02.Name = "GRB02"
        Me.GRB02.Size = New System.Drawing.Size(749, 222)
        Me.GRB02.TabIndex = 207
        Me.GRB02.TabStop = False
        '
        'DGV801
        '
        Me.DGV801.AllowUserToAddRows = False
        Me.DGV801.AllowUserToDeleteRows = False
        Me.DGV801.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV801.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGV801.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV801.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV801.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGV801.ColumnHeadersHeight = 25
        Me.DGV801.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV801.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGV801.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DGV801.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV801.EnableHeadersVisualStyles = False
        Me.DGV801.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV801.Location = New System.Drawing.Point(3, 50)
        Me.DGV801.MultiSelect = False
        Me.DGV801.Name = "DGV801"
        Me.DGV801.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV801.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV801.RowHeadersVisible = False
        Me.DGV801.RowHeadersWidth = 25
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV801.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV801.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV801.Size = New System.Drawing.Size(743, 169)
        Me.DGV801.TabIndex = 211
        '
        'Btn8AddWay
        '
        Me.Btn8AddWay.BackColor = System.Drawing.Color.SkyBlue
        Me.Btn8AddWay.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Btn8AddWay.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn8AddWay.ImageKey = "1498964720_arrow-down.ico"
        Me.Btn8AddWay.ImageList = Me.ImageList1
        Me.Btn8AddWay.Location = New System.Drawing.Point(140, 10)
        Me.Btn8AddWay.Name = "Btn8AddWay"
        Me.Btn8AddWay.Size = New System.Drawing.Size(461, 34)
        Me.Btn8AddWay.TabIndex = 210
        Me.Btn8AddWay.TabStop = False
        Me.Btn8AddWay.Text = "اضافة طريقة الدفع النقدي الي قائمة اساليب الدفع النقدي"
    End Sub
End Class
