Partial Class Form22
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'Chk5031
        '
        Me.Chk5031.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5031.Location = New System.Drawing.Point(100, 104)
        Me.Chk5031.Name = "Chk5031"
        Me.Chk5031.Size = New System.Drawing.Size(15, 14)
        Me.Chk5031.TabIndex = 296
        Me.Chk5031.UseVisualStyleBackColor = True
        '
        'Chk5030
        '
        Me.Chk5030.AutoSize = True
        Me.Chk5030.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5030.Location = New System.Drawing.Point(151, 104)
        Me.Chk5030.Name = "Chk5030"
        Me.Chk5030.Size = New System.Drawing.Size(15, 14)
        Me.Chk5030.TabIndex = 295
        Me.Chk5030.UseVisualStyleBackColor = True
        '
        'Chk5029
        '
        Me.Chk5029.AutoSize = True
        Me.Chk5029.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5029.Location = New System.Drawing.Point(202, 104)
        Me.Chk5029.Name = "Chk5029"
        Me.Chk5029.Size = New System.Drawing.Size(15, 14)
        Me.Chk5029.TabIndex = 294
        Me.Chk5029.UseVisualStyleBackColor = True
        '
        'Chk5028
        '
        Me.Chk5028.AutoSize = True
        Me.Chk5028.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5028.Location = New System.Drawing.Point(253, 104)
        Me.Chk5028.Name = "Chk5028"
        Me.Chk5028.Size = New System.Drawing.Size(15, 14)
        Me.Chk5028.TabIndex = 293
        Me.Chk5028.UseVisualStyleBackColor = True
        '
        'Chk5027
        '
        Me.Chk5027.AutoSize = True
        Me.Chk5027.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5027.Location = New System.Drawing.Point(304, 104)
        Me.Chk5027.Name = "Chk5027"
        Me.Chk5027.Size = New System.Drawing.Size(15, 14)
        Me.Chk5027.TabIndex = 292
        Me.Chk5027.UseVisualStyleBackColor = True
        '
        'Chk5026
        '
        Me.Chk5026.AutoSize = True
        Me.Chk5026.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5026.Location = New System.Drawing.Point(355, 104)
        Me.Chk5026.Name = "Chk5026"
        Me.Chk5026.Size = New System.Drawing.Size(15, 14)
        Me.Chk5026.TabIndex = 291
        Me.Chk5026.UseVisualStyleBackColor = True
        '
        'Chk5025
        '
        Me.Chk5025.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5025.Location = New System.Drawing.Point(378, 101)
        Me.Chk5025.Name = "Chk5025"
        Me.Chk5025.Size = New System.Drawing.Size(200, 22)
        Me.Chk5025.TabIndex = 290
        Me.Chk5025.Text = "بطاقة الاصناف"
        Me.Chk5025.UseVisualStyleBackColor = True
        '
        'Chk5024
        '
        Me.Chk5024.AutoSize = True
        Me.Chk5024.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5024.Location = New System.Drawing.Point(49, 81)
        Me.Chk5024.Name = "Chk5024"
        Me.Chk5024.Size = New System.Drawing.Size(15, 14)
        Me.Chk5024.TabIndex = 289
        Me.Chk5024.UseVisualStyleBackColor = True
        '
        'Chk5023
        '
        Me.Chk5023.AutoSize = True
        Me.Chk5023.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5023.Location = New System.Drawing.Point(100, 81)
        Me.Chk5023.Name = "Chk5023"
        Me.Chk5023.Size = New System.Drawing.Size(15, 14)
        Me.Chk5023.TabIndex = 288
        Me.Chk5023.UseVisualStyleBackColor = True
        '
        'Chk5022
        '
        Me.Chk5022.AutoSize = True
        Me.Chk5022.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5022.Location = New System.Drawing.Point(151, 81)
        Me.Chk5022.Name = "Chk5022"
        Me.Chk5022.Size = New System.Drawing.Size(15, 14)
        Me.Chk5022.TabIndex = 287
        Me.Chk5022.UseVisualStyleBackColor = True
        '
        'Chk5021
        '
        Me.Chk5021.AutoSize = True
        Me.Chk5021.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5021.Location = New System.Drawing.Point(202, 81)
        Me.Chk5021.Name = "Chk5021"
        Me.Chk5021.Size = New System.Drawing.Size(15, 14)
        Me.Chk5021.TabIndex = 286
        Me.Chk5021.UseVisualStyleBackColor = True
        '
        'Chk5020
        '
        Me.Chk5020.AutoSize = True
        Me.Chk5020.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5020.Location = New System.Drawing.Point(253, 81)
        Me.Chk5020.Name = "Chk5020"
        Me.Chk5020.Size = New System.Drawing.Size(15, 14)
        Me.Chk5020.TabIndex = 285
        Me.Chk5020.UseVisualStyleBackColor = True
        '
        'Chk5019
        '
        Me.Chk5019.AutoSize = True
        Me.Chk5019.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5019.Location = New System.Drawing.Point(304, 81)
        Me.Chk5019.Name = "Chk5019"
        Me.Chk5019.Size = New System.Drawing.Size(15, 14)
        Me.Chk5019.TabIndex = 284
        Me.Chk5019.UseVisualStyleBackColor = True
        '
        'Chk5018
        '
        Me.Chk5018.AutoSize = True
        Me.Chk5018.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5018.Location = New System.Drawing.Point(355, 81)
        Me.Chk5018.Name = "Chk5018"
        Me.Chk5018.Size = New System.Drawing.Size(15, 14)
        Me.Chk5018.TabIndex = 283
        Me.Chk5018.UseVisualStyleBackColor = True
        '
        'Chk5017
        '
        Me.Chk5017.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5017.Location = New System.Drawing.Point(378, 78)
        Me.Chk5017.Name = "Chk5017"
        Me.Chk5017.Size = New System.Drawing.Size(200, 22)
        Me.Chk5017.TabIndex = 282
        Me.Chk5017.Text = "بطاقة العميل"
        Me.Chk5017.UseVisualStyleBackColor = True
        '
        'Chk5016
        '
        Me.Chk5016.AutoSize = True
        Me.Chk5016.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5016.Location = New System.Drawing.Point(49, 58)
        Me.Chk5016.Name = "Chk5016"
        Me.Chk5016.Size = New System.Drawing.Size(15, 14)
        Me.Chk5016.TabIndex = 281
        Me.Chk5016.UseVisualStyleBackColor = True
        '
        'Chk5015
        '
        Me.Chk5015.AutoSize = True
        Me.Chk5015.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5015.Location = New System.Drawing.Point(100, 58)
        Me.Chk5015.Name = "Chk5015"
        Me.Chk5015.Size = New System.Drawing.Size(15, 14)
        Me.Chk5015.TabIndex = 280
        Me.Chk5015.UseVisualStyleBackColor = True
        '
        'Chk5014
        '
        Me.Chk5014.AutoSize = True
        Me.Chk5014.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5014.Location = New System.Drawing.Point(151, 58)
        Me.Chk5014.Name = "Chk5014"
        Me.Chk5014.Size = New System.Drawing.Size(15, 14)
        Me.Chk5014.TabIndex = 279
        Me.Chk5014.UseVisualStyleBackColor = True
        '
        'Chk5013
        '
        Me.Chk5013.AutoSize = True
        Me.Chk5013.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5013.Location = New System.Drawing.Point(202, 58)
        Me.Chk5013.Name = "Chk5013"
        Me.Chk5013.Size = New System.Drawing.Size(15, 14)
        Me.Chk5013.TabIndex = 278
        Me.Chk5013.UseVisualStyleBackColor = True
        '
        'Chk5012
        '
        Me.Chk5012.AutoSize = True
        Me.Chk5012.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5012.Location = New System.Drawing.Point(253, 58)
        Me.Chk5012.Name = "Chk5012"
        Me.Chk5012.Size = New System.Drawing.Size(15, 14)
        Me.Chk5012.TabIndex = 277
        Me.Chk5012.UseVisualStyleBackColor = True
        '
        'Chk5011
        '
        Me.Chk5011.AutoSize = True
        Me.Chk5011.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5011.Location = New System.Drawing.Point(304, 58)
        Me.Chk5011.Name = "Chk5011"
        Me.Chk5011.Size = New System.Drawing.Size(15, 14)
        Me.Chk5011.TabIndex = 276
        Me.Chk5011.UseVisualStyleBackColor = True
        '
        'Chk5010
        '
        Me.Chk5010.AutoSize = True
        Me.Chk5010.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5010.Location = New System.Drawing.Point(355, 58)
        Me.Chk5010.Name = "Chk5010"
        Me.Chk5010.Size = New System.Drawing.Size(15, 14)
        Me.Chk5010.TabIndex = 275
        Me.Chk5010.UseVisualStyleBackColor = True
        '
        'Chk5009
        '
        Me.Chk5009.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5009.Location = New System.Drawing.Point(378, 55)
        Me.Chk5009.Name = "Chk5009"
        Me.Chk5009.Size = New System.Drawing.Size(200, 22)
        Me.Chk5009.TabIndex = 274
        Me.Chk5009.Text = "القوائم المنسدله "
        Me.Chk5009.UseVisualStyleBackColor = True
        '
        'Chk5008
        '
        Me.Chk5008.AutoSize = True
        Me.Chk5008.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5008.Location = New System.Drawing.Point(49, 37)
        Me.Chk5008.Name = "Chk5008"
        Me.Chk5008.Size = New System.Drawing.Size(15, 14)
        Me.Chk5008.TabIndex = 182
        Me.Chk5008.UseVisualStyleBackColor = True
        '
        'Chk5007
        '
        Me.Chk5007.AutoSize = True
        Me.Chk5007.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5007.Location = New System.Drawing.Point(100, 37)
        Me.Chk5007.Name = "Chk5007"
        Me.Chk5007.Size = New System.Drawing.Size(15, 14)
        Me.Chk5007.TabIndex = 181
        Me.Chk5007.UseVisualStyleBackColor = True
        '
        'Chk5006
        '
        Me.Chk5006.AutoSize = True
        Me.Chk5006.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5006.Location = New System.Drawing.Point(151, 37)
        Me.Chk5006.Name = "Chk5006"
        Me.Chk5006.Size = New System.Drawing.Size(15, 14)
        Me.Chk5006.TabIndex = 180
        Me.Chk5006.UseVisualStyleBackColor = True
        '
        'Chk5005
        '
        Me.Chk5005.AutoSize = True
        Me.Chk5005.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5005.Location = New System.Drawing.Point(202, 37)
        Me.Chk5005.Name = "Chk5005"
        Me.Chk5005.Size = New System.Drawing.Size(15, 14)
        Me.Chk5005.TabIndex = 179
        Me.Chk5005.UseVisualStyleBackColor = True
        '
        'Chk5004
        '
        Me.Chk5004.AutoSize = True
        Me.Chk5004.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5004.Location = New System.Drawing.Point(253, 37)
        Me.Chk5004.Name = "Chk5004"
        Me.Chk5004.Size = New System.Drawing.Size(15, 14)
        Me.Chk5004.TabIndex = 178
        Me.Chk5004.UseVisualStyleBackColor = True
        '
        'Chk5003
        '
        Me.Chk5003.AutoSize = True
        Me.Chk5003.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5003.Location = New System.Drawing.Point(304, 37)
        Me.Chk5003.Name = "Chk5003"
        Me.Chk5003.Size = New System.Drawing.Size(15, 14)
        Me.Chk5003.TabIndex = 177
        Me.Chk5003.UseVisualStyleBackColor = True
        '
        'Chk5002
        '
        Me.Chk5002.AutoSize = True
        Me.Chk5002.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5002.Location = New System.Drawing.Point(355, 37)
        Me.Chk5002.Name = "Chk5002"
        Me.Chk5002.Size = New System.Drawing.Size(15, 14)
        Me.Chk5002.TabIndex = 176
        Me.Chk5002.UseVisualStyleBackColor = True
        '
        'Chk5001
        '
        Me.Chk5001.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk5001.Location = New System.Drawing.Point(378, 32)
        Me.Chk5001.Name = "Chk5001"
        Me.Chk5001.Size = New System.Drawing.Size(200, 22)
        Me.Chk5001.TabIndex = 175
        Me.Chk5001.Text = "المركبات"
        Me.Chk5001.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel10
        '
        Me.FlowLayoutPanel10.BackColor = System.Drawing.Color.SkyBlue
        Me.FlowLayoutPanel10.Controls.Add(Me.Label22)
        Me.FlowLayoutPanel10.Controls.Add(Me.Label23)
        Me.FlowLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel10.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel10.Name = "FlowLayoutPanel10"
        Me.FlowLayoutPanel10.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FlowLayoutPanel10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel10.Size = New System.Drawing.Size(579, 26)
        Me.FlowLayoutPanel10.TabIndex = 174
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label22.Location = New System.Drawing.Point(376, 3)
        Me.Label22.Margin = New System.Windows.Forms.Padding(0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(200, 20)
        Me.Label22.TabIndex = 126
        Me.Label22.Text = "     البيـــــــــــــان     "
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label23.Location = New System.Drawing.Point(6, 3)
        Me.Label23.Margin = New System.Windows.Forms.Padding(0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(370, 20)
        Me.Label23.TabIndex = 127
        Me.Label23.Text = "عـام  |  اضافة  |  تعديل  |  حذف  |  عرض  |  حفظ  |  طباعة "
        '
        'ChkAll7
        '
        Me.ChkAll7.AutoSize = True
        Me.ChkAll7.BackColor = System.Drawing.Color.PowderBlue
        Me.ChkAll7.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ChkAll7.Location = New System.Drawing.Point(556, 506)
        Me.ChkAll7.Name = "ChkAll7"
        Me.ChkAll7.Size = New System.Drawing.Size(39, 21)
        Me.ChkAll7.TabIndex = 121
        Me.ChkAll7.Text = "All"
        Me.ChkAll7.UseVisualStyleBackColor = False
        '
        'BtnSave05
        '
        Me.BtnSave05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnSave05.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSave05.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnSave05.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave05.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave05.ImageIndex = 0
        Me.BtnSave05.Location = New System.Drawing.Point(92, 499)
        Me.BtnSave05.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BtnSave05.Name = "BtnSave05"
        Me.BtnSave05.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnSave05.Size = New System.Drawing.Size(148, 30)
        Me.BtnSave05.TabIndex = 119
        Me.BtnSave05.Text = "حفــظ"
        Me.BtnSave05.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnSave05.UseVisualStyleBackColor = False
        '
        'BtnExit05
        '
        Me.BtnExit05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnExit05.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnExit05.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit05.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit05.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit05.ImageIndex = 0
        Me.BtnExit05.Location = New System.Drawing.Point(4, 499)
        Me.BtnExit05.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BtnExit05.Name = "BtnExit05"
        Me.BtnExit05.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnExit05.Size = New System.Drawing.Size(82, 30)
        Me.BtnExit05.TabIndex = 118
        Me.BtnExit05.Text = "خــروج"
        Me.BtnExit05.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnExit05.UseVisualStyleBackColor = False
        '
        'BrnCarAll07
        '
        Me.BrnCarAll07.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BrnCarAll07.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BrnCarAll07.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BrnCarAll07.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BrnCarAll07.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BrnCarAll07.ImageIndex = 0
        Me.BrnCarAll07.Location = New System.Drawing.Point(442, 500)
        Me.BrnCarAll07.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BrnCarAll07.Name = "BrnCarAll07"
        Me.BrnCarAll07.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BrnCarAll07.Size = New System.Drawing.Size(111, 30)
        Me.BrnCarAll07.TabIndex = 117
        Me.BrnCarAll07.Text = "اختيار الجميع"
        Me.BrnCarAll07.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BrnCarAll07.UseVisualStyleBackColor = False
        '
        'BrnResCar07
        '
        Me.BrnResCar07.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BrnResCar07.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BrnResCar07.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BrnResCar07.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BrnResCar07.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BrnResCar07.ImageIndex = 0
        Me.BrnResCar07.Location = New System.Drawing.Point(339, 500)
        Me.BrnResCar07.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BrnResCar07.Name = "BrnResCar07"
        Me.BrnResCar07.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BrnResCar07.Size = New System.Drawing.Size(104, 30)
        Me.BrnResCar07.TabIndex = 116
        Me.BrnResCar07.Text = "عكس الاختيار"
        Me.BrnResCar07.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BrnResCar07.UseVisualStyleBackColor = False
        '
        'Form22
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(959, 638)
        Me.Controls.Add(Me.GRB5)
        Me.Controls.Add(Me.GRB4)
        Me.Controls.Add(Me.GRB7)
        Me.Controls.Add(Me.Lnkexit)
        Me.Controls.Add(Me.LblUser)
        Me.Controls.Add(Me.LblLocName)
        Me.Controls.Add(Me.Chk10106)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.GRB6)
        Me.Name = "Form22"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form22"
        Me.GRB1.ResumeLayout(False)
        Me.GRB2.ResumeLayout(False)
        Me.GRB3.ResumeLayout(False)
        Me.GRB4.ResumeLayout(False)
        Me.GRB4.PerformLayout()
        Me.TabCtrl00.ResumeLayout(False)
        Me.TPg2.ResumeLayout(False)
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.TPg1.ResumeLayout(False)
        Me.TPg1.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        Me.GRB6.ResumeLayout(False)
        Me.GRB6.PerformLayout()
        Me.TabCtrl06.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.FlowLayoutPanel9.ResumeLayout(False)
        Me.GRB5.ResumeLayout(False)
        Me.GRB5.PerformLayout()
        Me.TabCtr05.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.FlowLayoutPanel8.ResumeLayout(False)
        Me.GRB7.ResumeLayout(False)
        Me.GRB7.PerformLayout()
        Me.TabCtrl07.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.FlowLayoutPanel11.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.FlowLayoutPanel12.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.FlowLayoutPanel13.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.FlowLayoutPanel10.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
