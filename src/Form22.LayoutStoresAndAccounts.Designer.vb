Partial Class Form22
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form22))
        Me.Chk6055.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6055.Location = New System.Drawing.Point(100, 177)
        Me.Chk6055.Name = "Chk6055"
        Me.Chk6055.Size = New System.Drawing.Size(15, 14)
        Me.Chk6055.TabIndex = 270
        Me.Chk6055.UseVisualStyleBackColor = True
        '
        'Chk6054
        '
        Me.Chk6054.AutoSize = True
        Me.Chk6054.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6054.Location = New System.Drawing.Point(151, 177)
        Me.Chk6054.Name = "Chk6054"
        Me.Chk6054.Size = New System.Drawing.Size(15, 14)
        Me.Chk6054.TabIndex = 269
        Me.Chk6054.UseVisualStyleBackColor = True
        '
        'Chk6053
        '
        Me.Chk6053.AutoSize = True
        Me.Chk6053.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6053.Location = New System.Drawing.Point(202, 177)
        Me.Chk6053.Name = "Chk6053"
        Me.Chk6053.Size = New System.Drawing.Size(15, 14)
        Me.Chk6053.TabIndex = 268
        Me.Chk6053.UseVisualStyleBackColor = True
        '
        'Chk6052
        '
        Me.Chk6052.AutoSize = True
        Me.Chk6052.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6052.Location = New System.Drawing.Point(253, 177)
        Me.Chk6052.Name = "Chk6052"
        Me.Chk6052.Size = New System.Drawing.Size(15, 14)
        Me.Chk6052.TabIndex = 267
        Me.Chk6052.UseVisualStyleBackColor = True
        '
        'Chk6051
        '
        Me.Chk6051.AutoSize = True
        Me.Chk6051.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6051.Location = New System.Drawing.Point(304, 177)
        Me.Chk6051.Name = "Chk6051"
        Me.Chk6051.Size = New System.Drawing.Size(15, 14)
        Me.Chk6051.TabIndex = 266
        Me.Chk6051.UseVisualStyleBackColor = True
        '
        'Chk6050
        '
        Me.Chk6050.AutoSize = True
        Me.Chk6050.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6050.Location = New System.Drawing.Point(355, 177)
        Me.Chk6050.Name = "Chk6050"
        Me.Chk6050.Size = New System.Drawing.Size(15, 14)
        Me.Chk6050.TabIndex = 265
        Me.Chk6050.UseVisualStyleBackColor = True
        '
        'Chk6049
        '
        Me.Chk6049.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6049.Location = New System.Drawing.Point(379, 172)
        Me.Chk6049.Name = "Chk6049"
        Me.Chk6049.Size = New System.Drawing.Size(200, 22)
        Me.Chk6049.TabIndex = 264
        Me.Chk6049.Text = "مشتريات اجله"
        Me.Chk6049.UseVisualStyleBackColor = True
        '
        'Chk6048
        '
        Me.Chk6048.AutoSize = True
        Me.Chk6048.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6048.Location = New System.Drawing.Point(49, 147)
        Me.Chk6048.Name = "Chk6048"
        Me.Chk6048.Size = New System.Drawing.Size(15, 14)
        Me.Chk6048.TabIndex = 263
        Me.Chk6048.UseVisualStyleBackColor = True
        '
        'Chk6047
        '
        Me.Chk6047.AutoSize = True
        Me.Chk6047.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6047.Location = New System.Drawing.Point(100, 149)
        Me.Chk6047.Name = "Chk6047"
        Me.Chk6047.Size = New System.Drawing.Size(15, 14)
        Me.Chk6047.TabIndex = 262
        Me.Chk6047.UseVisualStyleBackColor = True
        '
        'Chk6046
        '
        Me.Chk6046.AutoSize = True
        Me.Chk6046.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6046.Location = New System.Drawing.Point(151, 149)
        Me.Chk6046.Name = "Chk6046"
        Me.Chk6046.Size = New System.Drawing.Size(15, 14)
        Me.Chk6046.TabIndex = 261
        Me.Chk6046.UseVisualStyleBackColor = True
        '
        'Chk6045
        '
        Me.Chk6045.AutoSize = True
        Me.Chk6045.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6045.Location = New System.Drawing.Point(202, 149)
        Me.Chk6045.Name = "Chk6045"
        Me.Chk6045.Size = New System.Drawing.Size(15, 14)
        Me.Chk6045.TabIndex = 260
        Me.Chk6045.UseVisualStyleBackColor = True
        '
        'Chk6044
        '
        Me.Chk6044.AutoSize = True
        Me.Chk6044.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6044.Location = New System.Drawing.Point(253, 149)
        Me.Chk6044.Name = "Chk6044"
        Me.Chk6044.Size = New System.Drawing.Size(15, 14)
        Me.Chk6044.TabIndex = 259
        Me.Chk6044.UseVisualStyleBackColor = True
        '
        'Chk6043
        '
        Me.Chk6043.AutoSize = True
        Me.Chk6043.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6043.Location = New System.Drawing.Point(304, 149)
        Me.Chk6043.Name = "Chk6043"
        Me.Chk6043.Size = New System.Drawing.Size(15, 14)
        Me.Chk6043.TabIndex = 258
        Me.Chk6043.UseVisualStyleBackColor = True
        '
        'Chk6042
        '
        Me.Chk6042.AutoSize = True
        Me.Chk6042.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6042.Location = New System.Drawing.Point(355, 149)
        Me.Chk6042.Name = "Chk6042"
        Me.Chk6042.Size = New System.Drawing.Size(15, 14)
        Me.Chk6042.TabIndex = 257
        Me.Chk6042.UseVisualStyleBackColor = True
        '
        'Chk6041
        '
        Me.Chk6041.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6041.Location = New System.Drawing.Point(379, 144)
        Me.Chk6041.Name = "Chk6041"
        Me.Chk6041.Size = New System.Drawing.Size(200, 22)
        Me.Chk6041.TabIndex = 256
        Me.Chk6041.Text = "مشتريات نقدية "
        Me.Chk6041.UseVisualStyleBackColor = True
        '
        'Chk6040
        '
        Me.Chk6040.AutoSize = True
        Me.Chk6040.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6040.Location = New System.Drawing.Point(49, 119)
        Me.Chk6040.Name = "Chk6040"
        Me.Chk6040.Size = New System.Drawing.Size(15, 14)
        Me.Chk6040.TabIndex = 255
        Me.Chk6040.UseVisualStyleBackColor = True
        '
        'Chk6039
        '
        Me.Chk6039.AutoSize = True
        Me.Chk6039.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6039.Location = New System.Drawing.Point(100, 121)
        Me.Chk6039.Name = "Chk6039"
        Me.Chk6039.Size = New System.Drawing.Size(15, 14)
        Me.Chk6039.TabIndex = 254
        Me.Chk6039.UseVisualStyleBackColor = True
        '
        'Chk6038
        '
        Me.Chk6038.AutoSize = True
        Me.Chk6038.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6038.Location = New System.Drawing.Point(151, 121)
        Me.Chk6038.Name = "Chk6038"
        Me.Chk6038.Size = New System.Drawing.Size(15, 14)
        Me.Chk6038.TabIndex = 253
        Me.Chk6038.UseVisualStyleBackColor = True
        '
        'Chk6037
        '
        Me.Chk6037.AutoSize = True
        Me.Chk6037.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6037.Location = New System.Drawing.Point(202, 121)
        Me.Chk6037.Name = "Chk6037"
        Me.Chk6037.Size = New System.Drawing.Size(15, 14)
        Me.Chk6037.TabIndex = 252
        Me.Chk6037.UseVisualStyleBackColor = True
        '
        'Chk6036
        '
        Me.Chk6036.AutoSize = True
        Me.Chk6036.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6036.Location = New System.Drawing.Point(253, 121)
        Me.Chk6036.Name = "Chk6036"
        Me.Chk6036.Size = New System.Drawing.Size(15, 14)
        Me.Chk6036.TabIndex = 251
        Me.Chk6036.UseVisualStyleBackColor = True
        '
        'Chk6035
        '
        Me.Chk6035.AutoSize = True
        Me.Chk6035.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6035.Location = New System.Drawing.Point(304, 121)
        Me.Chk6035.Name = "Chk6035"
        Me.Chk6035.Size = New System.Drawing.Size(15, 14)
        Me.Chk6035.TabIndex = 250
        Me.Chk6035.UseVisualStyleBackColor = True
        '
        'Chk6034
        '
        Me.Chk6034.AutoSize = True
        Me.Chk6034.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6034.Location = New System.Drawing.Point(355, 121)
        Me.Chk6034.Name = "Chk6034"
        Me.Chk6034.Size = New System.Drawing.Size(15, 14)
        Me.Chk6034.TabIndex = 249
        Me.Chk6034.UseVisualStyleBackColor = True
        '
        'Chk6033
        '
        Me.Chk6033.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6033.Location = New System.Drawing.Point(379, 116)
        Me.Chk6033.Name = "Chk6033"
        Me.Chk6033.Size = New System.Drawing.Size(200, 22)
        Me.Chk6033.TabIndex = 248
        Me.Chk6033.Text = "مردود مبيعات اجل"
        Me.Chk6033.UseVisualStyleBackColor = True
        '
        'Chk6032
        '
        Me.Chk6032.AutoSize = True
        Me.Chk6032.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6032.Location = New System.Drawing.Point(49, 91)
        Me.Chk6032.Name = "Chk6032"
        Me.Chk6032.Size = New System.Drawing.Size(15, 14)
        Me.Chk6032.TabIndex = 247
        Me.Chk6032.UseVisualStyleBackColor = True
        '
        'Chk6031
        '
        Me.Chk6031.AutoSize = True
        Me.Chk6031.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6031.Location = New System.Drawing.Point(100, 93)
        Me.Chk6031.Name = "Chk6031"
        Me.Chk6031.Size = New System.Drawing.Size(15, 14)
        Me.Chk6031.TabIndex = 246
        Me.Chk6031.UseVisualStyleBackColor = True
        '
        'Chk6030
        '
        Me.Chk6030.AutoSize = True
        Me.Chk6030.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6030.Location = New System.Drawing.Point(151, 93)
        Me.Chk6030.Name = "Chk6030"
        Me.Chk6030.Size = New System.Drawing.Size(15, 14)
        Me.Chk6030.TabIndex = 245
        Me.Chk6030.UseVisualStyleBackColor = True
        '
        'Chk6029
        '
        Me.Chk6029.AutoSize = True
        Me.Chk6029.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6029.Location = New System.Drawing.Point(202, 93)
        Me.Chk6029.Name = "Chk6029"
        Me.Chk6029.Size = New System.Drawing.Size(15, 14)
        Me.Chk6029.TabIndex = 244
        Me.Chk6029.UseVisualStyleBackColor = True
        '
        'Chk6028
        '
        Me.Chk6028.AutoSize = True
        Me.Chk6028.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6028.Location = New System.Drawing.Point(253, 93)
        Me.Chk6028.Name = "Chk6028"
        Me.Chk6028.Size = New System.Drawing.Size(15, 14)
        Me.Chk6028.TabIndex = 243
        Me.Chk6028.UseVisualStyleBackColor = True
        '
        'Chk6027
        '
        Me.Chk6027.AutoSize = True
        Me.Chk6027.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6027.Location = New System.Drawing.Point(304, 93)
        Me.Chk6027.Name = "Chk6027"
        Me.Chk6027.Size = New System.Drawing.Size(15, 14)
        Me.Chk6027.TabIndex = 242
        Me.Chk6027.UseVisualStyleBackColor = True
        '
        'Chk6026
        '
        Me.Chk6026.AutoSize = True
        Me.Chk6026.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6026.Location = New System.Drawing.Point(355, 93)
        Me.Chk6026.Name = "Chk6026"
        Me.Chk6026.Size = New System.Drawing.Size(15, 14)
        Me.Chk6026.TabIndex = 241
        Me.Chk6026.UseVisualStyleBackColor = True
        '
        'Chk6025
        '
        Me.Chk6025.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6025.Location = New System.Drawing.Point(379, 88)
        Me.Chk6025.Name = "Chk6025"
        Me.Chk6025.Size = New System.Drawing.Size(200, 22)
        Me.Chk6025.TabIndex = 240
        Me.Chk6025.Text = "مردود مبيعات نقدية "
        Me.Chk6025.UseVisualStyleBackColor = True
        '
        'Chk6024
        '
        Me.Chk6024.AutoSize = True
        Me.Chk6024.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6024.Location = New System.Drawing.Point(49, 63)
        Me.Chk6024.Name = "Chk6024"
        Me.Chk6024.Size = New System.Drawing.Size(15, 14)
        Me.Chk6024.TabIndex = 239
        Me.Chk6024.UseVisualStyleBackColor = True
        '
        'Chk6023
        '
        Me.Chk6023.AutoSize = True
        Me.Chk6023.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6023.Location = New System.Drawing.Point(100, 65)
        Me.Chk6023.Name = "Chk6023"
        Me.Chk6023.Size = New System.Drawing.Size(15, 14)
        Me.Chk6023.TabIndex = 238
        Me.Chk6023.UseVisualStyleBackColor = True
        '
        'Chk6022
        '
        Me.Chk6022.AutoSize = True
        Me.Chk6022.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6022.Location = New System.Drawing.Point(151, 65)
        Me.Chk6022.Name = "Chk6022"
        Me.Chk6022.Size = New System.Drawing.Size(15, 14)
        Me.Chk6022.TabIndex = 237
        Me.Chk6022.UseVisualStyleBackColor = True
        '
        'Chk6021
        '
        Me.Chk6021.AutoSize = True
        Me.Chk6021.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6021.Location = New System.Drawing.Point(202, 65)
        Me.Chk6021.Name = "Chk6021"
        Me.Chk6021.Size = New System.Drawing.Size(15, 14)
        Me.Chk6021.TabIndex = 236
        Me.Chk6021.UseVisualStyleBackColor = True
        '
        'Chk6020
        '
        Me.Chk6020.AutoSize = True
        Me.Chk6020.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6020.Location = New System.Drawing.Point(253, 65)
        Me.Chk6020.Name = "Chk6020"
        Me.Chk6020.Size = New System.Drawing.Size(15, 14)
        Me.Chk6020.TabIndex = 235
        Me.Chk6020.UseVisualStyleBackColor = True
        '
        'Chk6019
        '
        Me.Chk6019.AutoSize = True
        Me.Chk6019.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6019.Location = New System.Drawing.Point(304, 65)
        Me.Chk6019.Name = "Chk6019"
        Me.Chk6019.Size = New System.Drawing.Size(15, 14)
        Me.Chk6019.TabIndex = 234
        Me.Chk6019.UseVisualStyleBackColor = True
        '
        'Chk6018
        '
        Me.Chk6018.AutoSize = True
        Me.Chk6018.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6018.Location = New System.Drawing.Point(355, 65)
        Me.Chk6018.Name = "Chk6018"
        Me.Chk6018.Size = New System.Drawing.Size(15, 14)
        Me.Chk6018.TabIndex = 233
        Me.Chk6018.UseVisualStyleBackColor = True
        '
        'Chk6017
        '
        Me.Chk6017.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6017.Location = New System.Drawing.Point(379, 60)
        Me.Chk6017.Name = "Chk6017"
        Me.Chk6017.Size = New System.Drawing.Size(200, 22)
        Me.Chk6017.TabIndex = 232
        Me.Chk6017.Text = "مبيعات اجله"
        Me.Chk6017.UseVisualStyleBackColor = True
        '
        'Chk6016
        '
        Me.Chk6016.AutoSize = True
        Me.Chk6016.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6016.Location = New System.Drawing.Point(49, 35)
        Me.Chk6016.Name = "Chk6016"
        Me.Chk6016.Size = New System.Drawing.Size(15, 14)
        Me.Chk6016.TabIndex = 231
        Me.Chk6016.UseVisualStyleBackColor = True
        '
        'Chk6015
        '
        Me.Chk6015.AutoSize = True
        Me.Chk6015.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6015.Location = New System.Drawing.Point(100, 37)
        Me.Chk6015.Name = "Chk6015"
        Me.Chk6015.Size = New System.Drawing.Size(15, 14)
        Me.Chk6015.TabIndex = 230
        Me.Chk6015.UseVisualStyleBackColor = True
        '
        'Chk6014
        '
        Me.Chk6014.AutoSize = True
        Me.Chk6014.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6014.Location = New System.Drawing.Point(151, 37)
        Me.Chk6014.Name = "Chk6014"
        Me.Chk6014.Size = New System.Drawing.Size(15, 14)
        Me.Chk6014.TabIndex = 229
        Me.Chk6014.UseVisualStyleBackColor = True
        '
        'Chk6013
        '
        Me.Chk6013.AutoSize = True
        Me.Chk6013.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6013.Location = New System.Drawing.Point(202, 37)
        Me.Chk6013.Name = "Chk6013"
        Me.Chk6013.Size = New System.Drawing.Size(15, 14)
        Me.Chk6013.TabIndex = 228
        Me.Chk6013.UseVisualStyleBackColor = True
        '
        'Chk6012
        '
        Me.Chk6012.AutoSize = True
        Me.Chk6012.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6012.Location = New System.Drawing.Point(253, 37)
        Me.Chk6012.Name = "Chk6012"
        Me.Chk6012.Size = New System.Drawing.Size(15, 14)
        Me.Chk6012.TabIndex = 227
        Me.Chk6012.UseVisualStyleBackColor = True
        '
        'Chk6011
        '
        Me.Chk6011.AutoSize = True
        Me.Chk6011.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6011.Location = New System.Drawing.Point(304, 37)
        Me.Chk6011.Name = "Chk6011"
        Me.Chk6011.Size = New System.Drawing.Size(15, 14)
        Me.Chk6011.TabIndex = 226
        Me.Chk6011.UseVisualStyleBackColor = True
        '
        'Chk6010
        '
        Me.Chk6010.AutoSize = True
        Me.Chk6010.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6010.Location = New System.Drawing.Point(355, 37)
        Me.Chk6010.Name = "Chk6010"
        Me.Chk6010.Size = New System.Drawing.Size(15, 14)
        Me.Chk6010.TabIndex = 225
        Me.Chk6010.UseVisualStyleBackColor = True
        '
        'Chk6009
        '
        Me.Chk6009.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6009.Location = New System.Drawing.Point(379, 32)
        Me.Chk6009.Name = "Chk6009"
        Me.Chk6009.Size = New System.Drawing.Size(200, 22)
        Me.Chk6009.TabIndex = 224
        Me.Chk6009.Text = "مبيعات نقدية"
        Me.Chk6009.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BackColor = System.Drawing.Color.SkyBlue
        Me.FlowLayoutPanel2.Controls.Add(Me.Label6)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label7)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FlowLayoutPanel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(585, 26)
        Me.FlowLayoutPanel2.TabIndex = 223
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label6.Location = New System.Drawing.Point(382, 3)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 20)
        Me.Label6.TabIndex = 126
        Me.Label6.Text = "     البيـــــــــــــان     "
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label7.Location = New System.Drawing.Point(12, 3)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(370, 20)
        Me.Label7.TabIndex = 127
        Me.Label7.Text = "عـام  |  اضافة  |  تعديل  |  حذف  |  عرض  |  حفظ  |  طباعة "
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Chk6117)
        Me.TabPage4.Controls.Add(Me.Chk6113)
        Me.TabPage4.Controls.Add(Me.Chk6112)
        Me.TabPage4.Controls.Add(Me.Chk6111)
        Me.TabPage4.Controls.Add(Me.Chk6110)
        Me.TabPage4.Controls.Add(Me.Chk6109)
        Me.TabPage4.Controls.Add(Me.Chk6108)
        Me.TabPage4.Controls.Add(Me.Chk6107)
        Me.TabPage4.Controls.Add(Me.Chk6106)
        Me.TabPage4.Controls.Add(Me.Chk6105)
        Me.TabPage4.Controls.Add(Me.FlowLayoutPanel3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(585, 456)
        Me.TabPage4.TabIndex = 5
        Me.TabPage4.Text = "التقارير"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Chk6117
        '
        Me.Chk6117.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6117.Location = New System.Drawing.Point(377, 264)
        Me.Chk6117.Name = "Chk6117"
        Me.Chk6117.Size = New System.Drawing.Size(200, 22)
        Me.Chk6117.TabIndex = 374
        Me.Chk6117.Text = "تحليل حركة الأصناف"
        Me.Chk6117.UseVisualStyleBackColor = True
        '
        'Chk6113
        '
        Me.Chk6113.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6113.Location = New System.Drawing.Point(377, 240)
        Me.Chk6113.Name = "Chk6113"
        Me.Chk6113.Size = New System.Drawing.Size(200, 22)
        Me.Chk6113.TabIndex = 373
        Me.Chk6113.Text = "تقرير الارصدة الشهرية للعملاء "
        Me.Chk6113.UseVisualStyleBackColor = True
        '
        'Chk6112
        '
        Me.Chk6112.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6112.Location = New System.Drawing.Point(377, 214)
        Me.Chk6112.Name = "Chk6112"
        Me.Chk6112.Size = New System.Drawing.Size(200, 22)
        Me.Chk6112.TabIndex = 371
        Me.Chk6112.Text = "تقرير اعمار الديون"
        Me.Chk6112.UseVisualStyleBackColor = True
        '
        'Chk6111
        '
        Me.Chk6111.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6111.Location = New System.Drawing.Point(377, 188)
        Me.Chk6111.Name = "Chk6111"
        Me.Chk6111.Size = New System.Drawing.Size(200, 22)
        Me.Chk6111.TabIndex = 369
        Me.Chk6111.Text = "تقرير حركة الأصناف"
        Me.Chk6111.UseVisualStyleBackColor = True
        '
        'Chk6110
        '
        Me.Chk6110.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6110.Location = New System.Drawing.Point(377, 162)
        Me.Chk6110.Name = "Chk6110"
        Me.Chk6110.Size = New System.Drawing.Size(200, 22)
        Me.Chk6110.TabIndex = 361
        Me.Chk6110.Text = "تقرير حركة المشتريات"
        Me.Chk6110.UseVisualStyleBackColor = True
        '
        'Chk6109
        '
        Me.Chk6109.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6109.Location = New System.Drawing.Point(377, 136)
        Me.Chk6109.Name = "Chk6109"
        Me.Chk6109.Size = New System.Drawing.Size(200, 22)
        Me.Chk6109.TabIndex = 353
        Me.Chk6109.Text = "تقرير النشاط التجاري"
        Me.Chk6109.UseVisualStyleBackColor = True
        '
        'Chk6108
        '
        Me.Chk6108.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6108.Location = New System.Drawing.Point(377, 110)
        Me.Chk6108.Name = "Chk6108"
        Me.Chk6108.Size = New System.Drawing.Size(200, 22)
        Me.Chk6108.TabIndex = 345
        Me.Chk6108.Text = "الحركة التجارية الأصناف"
        Me.Chk6108.UseVisualStyleBackColor = True
        '
        'Chk6107
        '
        Me.Chk6107.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6107.Location = New System.Drawing.Point(377, 84)
        Me.Chk6107.Name = "Chk6107"
        Me.Chk6107.Size = New System.Drawing.Size(200, 22)
        Me.Chk6107.TabIndex = 337
        Me.Chk6107.Text = "مبيعات المندوبين"
        Me.Chk6107.UseVisualStyleBackColor = True
        '
        'Chk6106
        '
        Me.Chk6106.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6106.Location = New System.Drawing.Point(377, 58)
        Me.Chk6106.Name = "Chk6106"
        Me.Chk6106.Size = New System.Drawing.Size(200, 22)
        Me.Chk6106.TabIndex = 329
        Me.Chk6106.Text = "كشف الحركة للصنف "
        Me.Chk6106.UseVisualStyleBackColor = True
        '
        'Chk6105
        '
        Me.Chk6105.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6105.Location = New System.Drawing.Point(377, 32)
        Me.Chk6105.Name = "Chk6105"
        Me.Chk6105.Size = New System.Drawing.Size(200, 22)
        Me.Chk6105.TabIndex = 321
        Me.Chk6105.Text = "جرد البضاعة "
        Me.Chk6105.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.BackColor = System.Drawing.Color.SkyBlue
        Me.FlowLayoutPanel3.Controls.Add(Me.Label8)
        Me.FlowLayoutPanel3.Controls.Add(Me.Label9)
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FlowLayoutPanel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(579, 26)
        Me.FlowLayoutPanel3.TabIndex = 320
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label8.Location = New System.Drawing.Point(376, 3)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(200, 20)
        Me.Label8.TabIndex = 126
        Me.Label8.Text = "     البيـــــــــــــان     "
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label9.Location = New System.Drawing.Point(6, 3)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(370, 20)
        Me.Label9.TabIndex = 127
        Me.Label9.Text = "اطــلاع"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox5)
        Me.TabPage5.Controls.Add(Me.Chk6128)
        Me.TabPage5.Controls.Add(Me.Chk6127)
        Me.TabPage5.Controls.Add(Me.Chk6118)
        Me.TabPage5.Controls.Add(Me.Chk6116)
        Me.TabPage5.Controls.Add(Me.Chk6115)
        Me.TabPage5.Controls.Add(Me.FlowLayoutPanel9)
        Me.TabPage5.Controls.Add(Me.Chk6114)
        Me.TabPage5.Controls.Add(Me.Chk6129)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(585, 456)
        Me.TabPage5.TabIndex = 6
        Me.TabPage5.Text = "خيارات"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LblAccnfo)
        Me.GroupBox5.Controls.Add(Me.ChkAcc02)
        Me.GroupBox5.Controls.Add(Me.TxtAcc02No)
        Me.GroupBox5.Controls.Add(Me.CmbAcc02Name)
        Me.GroupBox5.Controls.Add(Me.ChkAcc01)
        Me.GroupBox5.Controls.Add(Me.LblWhsName)
        Me.GroupBox5.Controls.Add(Me.CmbDocsName)
        Me.GroupBox5.Controls.Add(Me.TxtAcc01No)
        Me.GroupBox5.Controls.Add(Me.CmbAcc01Name)
        Me.GroupBox5.Controls.Add(Me.BtnAccSave)
        Me.GroupBox5.Controls.Add(Me.BtnAcc02Search)
        Me.GroupBox5.Controls.Add(Me.BtnAcc01Search)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GroupBox5.Location = New System.Drawing.Point(5, 39)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(400, 169)
        Me.GroupBox5.TabIndex = 405
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Tag = ""
        Me.GroupBox5.Text = "خيارات حسابات السندات"
        '
        'LblAccnfo
        '
        Me.LblAccnfo.BackColor = System.Drawing.Color.Transparent
        Me.LblAccnfo.Location = New System.Drawing.Point(154, 140)
        Me.LblAccnfo.Name = "LblAccnfo"
        Me.LblAccnfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblAccnfo.Size = New System.Drawing.Size(242, 24)
        Me.LblAccnfo.TabIndex = 403
        Me.LblAccnfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkAcc02
        '
        Me.ChkAcc02.BackColor = System.Drawing.Color.SkyBlue
        Me.ChkAcc02.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ChkAcc02.Location = New System.Drawing.Point(296, 99)
        Me.ChkAcc02.Name = "ChkAcc02"
        Me.ChkAcc02.Size = New System.Drawing.Size(100, 25)
        Me.ChkAcc02.TabIndex = 374
        Me.ChkAcc02.Text = "اختر الحساب"
        Me.ChkAcc02.UseVisualStyleBackColor = False
        '
        'TxtAcc02No
        '
        Me.TxtAcc02No.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.TxtAcc02No.Location = New System.Drawing.Point(50, 99)
        Me.TxtAcc02No.Name = "TxtAcc02No"
        Me.TxtAcc02No.ReadOnly = True
        Me.TxtAcc02No.Size = New System.Drawing.Size(85, 24)
        Me.TxtAcc02No.TabIndex = 372
        '
        'CmbAcc02Name
        '
        Me.CmbAcc02Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbAcc02Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbAcc02Name.Enabled = False
        Me.CmbAcc02Name.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CmbAcc02Name.FormattingEnabled = True
        Me.CmbAcc02Name.Location = New System.Drawing.Point(136, 99)
        Me.CmbAcc02Name.Name = "CmbAcc02Name"
        Me.CmbAcc02Name.Size = New System.Drawing.Size(159, 23)
        Me.CmbAcc02Name.TabIndex = 371
        '
        'ChkAcc01
        '
        Me.ChkAcc01.BackColor = System.Drawing.Color.SkyBlue
        Me.ChkAcc01.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ChkAcc01.Location = New System.Drawing.Point(296, 69)
        Me.ChkAcc01.Name = "ChkAcc01"
        Me.ChkAcc01.Size = New System.Drawing.Size(100, 25)
        Me.ChkAcc01.TabIndex = 370
        Me.ChkAcc01.Text = "اختر الحساب"
        Me.ChkAcc01.UseVisualStyleBackColor = False
        '
        'LblWhsName
        '
        Me.LblWhsName.Location = New System.Drawing.Point(289, 34)
        Me.LblWhsName.Name = "LblWhsName"
        Me.LblWhsName.Size = New System.Drawing.Size(90, 18)
        Me.LblWhsName.TabIndex = 366
        Me.LblWhsName.Text = "اختر السند"
        '
        'CmbDocsName
        '
        Me.CmbDocsName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbDocsName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbDocsName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbDocsName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDocsName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbDocsName.FormattingEnabled = True
        Me.CmbDocsName.Location = New System.Drawing.Point(32, 31)
        Me.CmbDocsName.Name = "CmbDocsName"
        Me.CmbDocsName.Size = New System.Drawing.Size(251, 24)
        Me.CmbDocsName.TabIndex = 365
        '
        'TxtAcc01No
        '
        Me.TxtAcc01No.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.TxtAcc01No.Location = New System.Drawing.Point(50, 69)
        Me.TxtAcc01No.Name = "TxtAcc01No"
        Me.TxtAcc01No.ReadOnly = True
        Me.TxtAcc01No.Size = New System.Drawing.Size(85, 24)
        Me.TxtAcc01No.TabIndex = 368
        '
        'CmbAcc01Name
        '
        Me.CmbAcc01Name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbAcc01Name.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbAcc01Name.Enabled = False
        Me.CmbAcc01Name.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CmbAcc01Name.FormattingEnabled = True
        Me.CmbAcc01Name.Location = New System.Drawing.Point(136, 69)
        Me.CmbAcc01Name.Name = "CmbAcc01Name"
        Me.CmbAcc01Name.Size = New System.Drawing.Size(159, 23)
        Me.CmbAcc01Name.TabIndex = 367
        '
        'BtnAccSave
        '
        Me.BtnAccSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnAccSave.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnAccSave.Image = CType(resources.GetObject("BtnAccSave.Image"), System.Drawing.Image)
        Me.BtnAccSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAccSave.Location = New System.Drawing.Point(4, 138)
        Me.BtnAccSave.Name = "BtnAccSave"
        Me.BtnAccSave.Size = New System.Drawing.Size(148, 28)
        Me.BtnAccSave.TabIndex = 375
        Me.BtnAccSave.Text = "حفــظ"
        Me.BtnAccSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAccSave.UseVisualStyleBackColor = False
        '
        'BtnAcc02Search
        '
        Me.BtnAcc02Search.BackgroundImage = CType(resources.GetObject("BtnAcc02Search.BackgroundImage"), System.Drawing.Image)
        Me.BtnAcc02Search.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAcc02Search.ImageIndex = 5
        Me.BtnAcc02Search.Location = New System.Drawing.Point(4, 96)
        Me.BtnAcc02Search.Name = "BtnAcc02Search"
        Me.BtnAcc02Search.Size = New System.Drawing.Size(46, 30)
        Me.BtnAcc02Search.TabIndex = 373
        Me.BtnAcc02Search.TabStop = False
        Me.BtnAcc02Search.UseVisualStyleBackColor = True
        '
        'BtnAcc01Search
        '
        Me.BtnAcc01Search.BackgroundImage = CType(resources.GetObject("BtnAcc01Search.BackgroundImage"), System.Drawing.Image)
        Me.BtnAcc01Search.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAcc01Search.ImageIndex = 5
        Me.BtnAcc01Search.Location = New System.Drawing.Point(4, 66)
        Me.BtnAcc01Search.Name = "BtnAcc01Search"
        Me.BtnAcc01Search.Size = New System.Drawing.Size(46, 30)
        Me.BtnAcc01Search.TabIndex = 369
        Me.BtnAcc01Search.TabStop = False
        Me.BtnAcc01Search.UseVisualStyleBackColor = True
        '
        'Chk6128
        '
        Me.Chk6128.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6128.Location = New System.Drawing.Point(376, 162)
        Me.Chk6128.Name = "Chk6128"
        Me.Chk6128.Size = New System.Drawing.Size(200, 22)
        Me.Chk6128.TabIndex = 346
        Me.Chk6128.Text = "تطبيق الجرد"
        Me.Chk6128.UseVisualStyleBackColor = True
        '
        'Chk6127
        '
        Me.Chk6127.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6127.Location = New System.Drawing.Point(376, 136)
        Me.Chk6127.Name = "Chk6127"
        Me.Chk6127.Size = New System.Drawing.Size(200, 22)
        Me.Chk6127.TabIndex = 345
        Me.Chk6127.Text = "تصميم طباعة الباكود"
        Me.Chk6127.UseVisualStyleBackColor = True
        '
        'Chk6118
        '
        Me.Chk6118.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6118.Location = New System.Drawing.Point(376, 110)
        Me.Chk6118.Name = "Chk6118"
        Me.Chk6118.Size = New System.Drawing.Size(200, 22)
        Me.Chk6118.TabIndex = 344
        Me.Chk6118.Text = "اعدادات خاصة "
        Me.Chk6118.UseVisualStyleBackColor = True
        '
        'Chk6116
        '
        Me.Chk6116.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6116.Location = New System.Drawing.Point(376, 84)
        Me.Chk6116.Name = "Chk6116"
        Me.Chk6116.Size = New System.Drawing.Size(200, 22)
        Me.Chk6116.TabIndex = 343
        Me.Chk6116.Text = "تصميم طباعة السندات"
        Me.Chk6116.UseVisualStyleBackColor = True
        '
        'Chk6115
        '
        Me.Chk6115.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6115.Location = New System.Drawing.Point(376, 58)
        Me.Chk6115.Name = "Chk6115"
        Me.Chk6115.Size = New System.Drawing.Size(200, 22)
        Me.Chk6115.TabIndex = 342
        Me.Chk6115.Text = "ارسال الرساله"
        Me.Chk6115.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel9
        '
        Me.FlowLayoutPanel9.BackColor = System.Drawing.Color.SkyBlue
        Me.FlowLayoutPanel9.Controls.Add(Me.Label20)
        Me.FlowLayoutPanel9.Controls.Add(Me.Label21)
        Me.FlowLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel9.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel9.Name = "FlowLayoutPanel9"
        Me.FlowLayoutPanel9.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FlowLayoutPanel9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel9.Size = New System.Drawing.Size(579, 26)
        Me.FlowLayoutPanel9.TabIndex = 341
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label20.Location = New System.Drawing.Point(376, 3)
        Me.Label20.Margin = New System.Windows.Forms.Padding(0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(200, 20)
        Me.Label20.TabIndex = 126
        Me.Label20.Text = "     البيـــــــــــــان     "
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label21.Location = New System.Drawing.Point(6, 3)
        Me.Label21.Margin = New System.Windows.Forms.Padding(0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(370, 20)
        Me.Label21.TabIndex = 127
        Me.Label21.Text = "اطــلاع"
        '
        'Chk6114
        '
        Me.Chk6114.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6114.Location = New System.Drawing.Point(376, 32)
        Me.Chk6114.Name = "Chk6114"
        Me.Chk6114.Size = New System.Drawing.Size(200, 22)
        Me.Chk6114.TabIndex = 340
        Me.Chk6114.Text = "الارشيف الالكتروني"
        Me.Chk6114.UseVisualStyleBackColor = True
        '
        'Chk6129
        '
        Me.Chk6129.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk6129.Location = New System.Drawing.Point(376, 186)
        Me.Chk6129.Name = "Chk6129"
        Me.Chk6129.Size = New System.Drawing.Size(200, 22)
        Me.Chk6129.TabIndex = 406
        Me.Chk6129.Text = "حجب التكلفة"
        Me.Chk6129.UseVisualStyleBackColor = True
        '
        'GRB5
        '
        Me.GRB5.Controls.Add(Me.ChkAll5)
        Me.GRB5.Controls.Add(Me.BtnSave01)
        Me.GRB5.Controls.Add(Me.BtnExit01)
        Me.GRB5.Controls.Add(Me.BrnSelAll05)
        Me.GRB5.Controls.Add(Me.BrnResSel05)
        Me.GRB5.Controls.Add(Me.TabCtr05)
        Me.GRB5.Location = New System.Drawing.Point(13, 86)
        Me.GRB5.Name = "GRB5"
        Me.GRB5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB5.Size = New System.Drawing.Size(601, 535)
        Me.GRB5.TabIndex = 128
        Me.GRB5.TabStop = False
        '
        'ChkAll5
        '
        Me.ChkAll5.AutoSize = True
        Me.ChkAll5.BackColor = System.Drawing.Color.PowderBlue
        Me.ChkAll5.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ChkAll5.Location = New System.Drawing.Point(556, 506)
        Me.ChkAll5.Name = "ChkAll5"
        Me.ChkAll5.Size = New System.Drawing.Size(39, 21)
        Me.ChkAll5.TabIndex = 121
        Me.ChkAll5.Text = "All"
        Me.ChkAll5.UseVisualStyleBackColor = False
        '
        'BtnSave01
        '
        Me.BtnSave01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnSave01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSave01.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnSave01.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave01.ImageIndex = 0
        Me.BtnSave01.Location = New System.Drawing.Point(92, 499)
        Me.BtnSave01.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BtnSave01.Name = "BtnSave01"
        Me.BtnSave01.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnSave01.Size = New System.Drawing.Size(148, 30)
        Me.BtnSave01.TabIndex = 119
        Me.BtnSave01.Text = "حفــظ"
        Me.BtnSave01.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnSave01.UseVisualStyleBackColor = False
        '
        'BtnExit01
        '
        Me.BtnExit01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnExit01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnExit01.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit01.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit01.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit01.ImageIndex = 0
        Me.BtnExit01.Location = New System.Drawing.Point(4, 499)
        Me.BtnExit01.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BtnExit01.Name = "BtnExit01"
        Me.BtnExit01.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnExit01.Size = New System.Drawing.Size(82, 30)
        Me.BtnExit01.TabIndex = 118
        Me.BtnExit01.Text = "خــروج"
        Me.BtnExit01.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnExit01.UseVisualStyleBackColor = False
        '
        'BrnSelAll05
        '
        Me.BrnSelAll05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BrnSelAll05.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BrnSelAll05.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BrnSelAll05.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BrnSelAll05.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BrnSelAll05.ImageIndex = 0
        Me.BrnSelAll05.Location = New System.Drawing.Point(442, 500)
        Me.BrnSelAll05.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BrnSelAll05.Name = "BrnSelAll05"
        Me.BrnSelAll05.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BrnSelAll05.Size = New System.Drawing.Size(111, 30)
        Me.BrnSelAll05.TabIndex = 117
        Me.BrnSelAll05.Text = "اختيار الجميع"
        Me.BrnSelAll05.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BrnSelAll05.UseVisualStyleBackColor = False
        '
        'BrnResSel05
        '
        Me.BrnResSel05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BrnResSel05.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BrnResSel05.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BrnResSel05.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BrnResSel05.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BrnResSel05.ImageIndex = 0
        Me.BrnResSel05.Location = New System.Drawing.Point(339, 500)
        Me.BrnResSel05.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.BrnResSel05.Name = "BrnResSel05"
        Me.BrnResSel05.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BrnResSel05.Size = New System.Drawing.Size(104, 30)
        Me.BrnResSel05.TabIndex = 116
        Me.BrnResSel05.Text = "عكس الاختيار"
        Me.BrnResSel05.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BrnResSel05.UseVisualStyleBackColor = False
        '
        'TabCtr05
        '
        Me.TabCtr05.Controls.Add(Me.TabPage3)
        Me.TabCtr05.Controls.Add(Me.TabPage6)
        Me.TabCtr05.Controls.Add(Me.TabPage7)
        Me.TabCtr05.Controls.Add(Me.TabPage8)
        Me.TabCtr05.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TabCtr05.Location = New System.Drawing.Point(4, 12)
        Me.TabCtr05.Name = "TabCtr05"
        Me.TabCtr05.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabCtr05.RightToLeftLayout = True
        Me.TabCtr05.SelectedIndex = 0
        Me.TabCtr05.Size = New System.Drawing.Size(593, 485)
        Me.TabCtr05.TabIndex = 85
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Chk4133)
        Me.TabPage3.Controls.Add(Me.Chk4132)
        Me.TabPage3.Controls.Add(Me.Chk4131)
        Me.TabPage3.Controls.Add(Me.Chk4123)
        Me.TabPage3.Controls.Add(Me.Chk4085)
        Me.TabPage3.Controls.Add(Me.Chk4084)
        Me.TabPage3.Controls.Add(Me.Chk4083)
        Me.TabPage3.Controls.Add(Me.Chk4024)
        Me.TabPage3.Controls.Add(Me.Chk4023)
        Me.TabPage3.Controls.Add(Me.Chk4022)
        Me.TabPage3.Controls.Add(Me.Chk4021)
        Me.TabPage3.Controls.Add(Me.Chk4020)
        Me.TabPage3.Controls.Add(Me.Chk4019)
        Me.TabPage3.Controls.Add(Me.Chk4018)
        Me.TabPage3.Controls.Add(Me.Chk4017)
        Me.TabPage3.Controls.Add(Me.Chk4016)
        Me.TabPage3.Controls.Add(Me.Chk4015)
        Me.TabPage3.Controls.Add(Me.Chk4014)
        Me.TabPage3.Controls.Add(Me.Chk4013)
        Me.TabPage3.Controls.Add(Me.Chk4012)
        Me.TabPage3.Controls.Add(Me.Chk4011)
        Me.TabPage3.Controls.Add(Me.Chk4010)
        Me.TabPage3.Controls.Add(Me.Chk4009)
        Me.TabPage3.Controls.Add(Me.Chk4008)
        Me.TabPage3.Controls.Add(Me.Chk4007)
        Me.TabPage3.Controls.Add(Me.Chk4006)
        Me.TabPage3.Controls.Add(Me.Chk4005)
        Me.TabPage3.Controls.Add(Me.Chk4004)
        Me.TabPage3.Controls.Add(Me.Chk4003)
        Me.TabPage3.Controls.Add(Me.Chk4002)
        Me.TabPage3.Controls.Add(Me.Chk4001)
        Me.TabPage3.Controls.Add(Me.FlowLayoutPanel4)
        Me.TabPage3.ImageIndex = 0
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(585, 456)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "الحسابات"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Chk4133
        '
        Me.Chk4133.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4133.Location = New System.Drawing.Point(378, 257)
        Me.Chk4133.Name = "Chk4133"
        Me.Chk4133.Size = New System.Drawing.Size(200, 22)
        Me.Chk4133.TabIndex = 342
        Me.Chk4133.Text = "الدفع النقدي"
        Me.Chk4133.UseVisualStyleBackColor = True
        '
        'Chk4132
        '
        Me.Chk4132.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4132.Location = New System.Drawing.Point(378, 232)
        Me.Chk4132.Name = "Chk4132"
        Me.Chk4132.Size = New System.Drawing.Size(200, 22)
        Me.Chk4132.TabIndex = 341
        Me.Chk4132.Text = "بطاقـة العميـــل"
        Me.Chk4132.UseVisualStyleBackColor = True
        '
        'Chk4131
        '
        Me.Chk4131.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4131.Location = New System.Drawing.Point(378, 207)
        Me.Chk4131.Name = "Chk4131"
        Me.Chk4131.Size = New System.Drawing.Size(200, 22)
        Me.Chk4131.TabIndex = 340
        Me.Chk4131.Text = "القيد الافتتاحي"
        Me.Chk4131.UseVisualStyleBackColor = True
        '
        'Chk4123
        '
        Me.Chk4123.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4123.Location = New System.Drawing.Point(378, 182)
        Me.Chk4123.Name = "Chk4123"
        Me.Chk4123.Size = New System.Drawing.Size(200, 22)
        Me.Chk4123.TabIndex = 339
        Me.Chk4123.Text = "الارشيف الالكتروني"
        Me.Chk4123.UseVisualStyleBackColor = True
        '
        'Chk4085
        '
        Me.Chk4085.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4085.Location = New System.Drawing.Point(378, 157)
        Me.Chk4085.Name = "Chk4085"
        Me.Chk4085.Size = New System.Drawing.Size(200, 22)
        Me.Chk4085.TabIndex = 338
        Me.Chk4085.Text = "استيراد الاصناف من الاكسل"
        Me.Chk4085.UseVisualStyleBackColor = True
        '
        'Chk4084
        '
        Me.Chk4084.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4084.Location = New System.Drawing.Point(378, 132)
        Me.Chk4084.Name = "Chk4084"
        Me.Chk4084.Size = New System.Drawing.Size(200, 22)
        Me.Chk4084.TabIndex = 337
        Me.Chk4084.Text = "اعداد القوائم المالية"
        Me.Chk4084.UseVisualStyleBackColor = True
        '
        'Chk4083
        '
        Me.Chk4083.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4083.Location = New System.Drawing.Point(378, 107)
        Me.Chk4083.Name = "Chk4083"
        Me.Chk4083.Size = New System.Drawing.Size(200, 22)
        Me.Chk4083.TabIndex = 336
        Me.Chk4083.Text = "تبديل ارقام الحسابات"
        Me.Chk4083.UseVisualStyleBackColor = True
        '
        'Chk4024
        '
        Me.Chk4024.AutoSize = True
        Me.Chk4024.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4024.Location = New System.Drawing.Point(49, 90)
        Me.Chk4024.Name = "Chk4024"
        Me.Chk4024.Size = New System.Drawing.Size(15, 14)
        Me.Chk4024.TabIndex = 335
        Me.Chk4024.UseVisualStyleBackColor = True
        '
        'Chk4023
        '
        Me.Chk4023.AutoSize = True
        Me.Chk4023.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4023.Location = New System.Drawing.Point(100, 90)
        Me.Chk4023.Name = "Chk4023"
        Me.Chk4023.Size = New System.Drawing.Size(15, 14)
        Me.Chk4023.TabIndex = 334
        Me.Chk4023.UseVisualStyleBackColor = True
        '
        'Chk4022
        '
        Me.Chk4022.AutoSize = True
        Me.Chk4022.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4022.Location = New System.Drawing.Point(151, 90)
        Me.Chk4022.Name = "Chk4022"
        Me.Chk4022.Size = New System.Drawing.Size(15, 14)
        Me.Chk4022.TabIndex = 333
        Me.Chk4022.UseVisualStyleBackColor = True
        '
        'Chk4021
        '
        Me.Chk4021.AutoSize = True
        Me.Chk4021.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4021.Location = New System.Drawing.Point(202, 90)
        Me.Chk4021.Name = "Chk4021"
        Me.Chk4021.Size = New System.Drawing.Size(15, 14)
        Me.Chk4021.TabIndex = 332
        Me.Chk4021.UseVisualStyleBackColor = True
        '
        'Chk4020
        '
        Me.Chk4020.AutoSize = True
        Me.Chk4020.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4020.Location = New System.Drawing.Point(253, 90)
        Me.Chk4020.Name = "Chk4020"
        Me.Chk4020.Size = New System.Drawing.Size(15, 14)
        Me.Chk4020.TabIndex = 331
        Me.Chk4020.UseVisualStyleBackColor = True
        '
        'Chk4019
        '
        Me.Chk4019.AutoSize = True
        Me.Chk4019.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4019.Location = New System.Drawing.Point(304, 90)
        Me.Chk4019.Name = "Chk4019"
        Me.Chk4019.Size = New System.Drawing.Size(15, 14)
        Me.Chk4019.TabIndex = 330
        Me.Chk4019.UseVisualStyleBackColor = True
        '
        'Chk4018
        '
        Me.Chk4018.AutoSize = True
        Me.Chk4018.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4018.Location = New System.Drawing.Point(355, 90)
        Me.Chk4018.Name = "Chk4018"
        Me.Chk4018.Size = New System.Drawing.Size(15, 14)
        Me.Chk4018.TabIndex = 329
        Me.Chk4018.UseVisualStyleBackColor = True
        '
        'Chk4017
        '
        Me.Chk4017.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4017.Location = New System.Drawing.Point(378, 82)
        Me.Chk4017.Name = "Chk4017"
        Me.Chk4017.Size = New System.Drawing.Size(200, 22)
        Me.Chk4017.TabIndex = 328
        Me.Chk4017.Text = "حسابات تحليلية"
        Me.Chk4017.UseVisualStyleBackColor = True
        '
        'Chk4016
        '
        Me.Chk4016.AutoSize = True
        Me.Chk4016.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4016.Location = New System.Drawing.Point(49, 62)
        Me.Chk4016.Name = "Chk4016"
        Me.Chk4016.Size = New System.Drawing.Size(15, 14)
        Me.Chk4016.TabIndex = 327
        Me.Chk4016.UseVisualStyleBackColor = True
        '
        'Chk4015
        '
        Me.Chk4015.AutoSize = True
        Me.Chk4015.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4015.Location = New System.Drawing.Point(100, 62)
        Me.Chk4015.Name = "Chk4015"
        Me.Chk4015.Size = New System.Drawing.Size(15, 14)
        Me.Chk4015.TabIndex = 326
        Me.Chk4015.UseVisualStyleBackColor = True
        '
        'Chk4014
        '
        Me.Chk4014.AutoSize = True
        Me.Chk4014.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4014.Location = New System.Drawing.Point(151, 62)
        Me.Chk4014.Name = "Chk4014"
        Me.Chk4014.Size = New System.Drawing.Size(15, 14)
        Me.Chk4014.TabIndex = 325
        Me.Chk4014.UseVisualStyleBackColor = True
        '
        'Chk4013
        '
        Me.Chk4013.AutoSize = True
        Me.Chk4013.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4013.Location = New System.Drawing.Point(202, 62)
        Me.Chk4013.Name = "Chk4013"
        Me.Chk4013.Size = New System.Drawing.Size(15, 14)
        Me.Chk4013.TabIndex = 324
        Me.Chk4013.UseVisualStyleBackColor = True
        '
        'Chk4012
        '
        Me.Chk4012.AutoSize = True
        Me.Chk4012.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4012.Location = New System.Drawing.Point(253, 62)
        Me.Chk4012.Name = "Chk4012"
        Me.Chk4012.Size = New System.Drawing.Size(15, 14)
        Me.Chk4012.TabIndex = 323
        Me.Chk4012.UseVisualStyleBackColor = True
        '
        'Chk4011
        '
        Me.Chk4011.AutoSize = True
        Me.Chk4011.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4011.Location = New System.Drawing.Point(304, 62)
        Me.Chk4011.Name = "Chk4011"
        Me.Chk4011.Size = New System.Drawing.Size(15, 14)
        Me.Chk4011.TabIndex = 322
        Me.Chk4011.UseVisualStyleBackColor = True
        '
        'Chk4010
        '
        Me.Chk4010.AutoSize = True
        Me.Chk4010.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4010.Location = New System.Drawing.Point(355, 62)
        Me.Chk4010.Name = "Chk4010"
        Me.Chk4010.Size = New System.Drawing.Size(15, 14)
        Me.Chk4010.TabIndex = 321
        Me.Chk4010.UseVisualStyleBackColor = True
        '
        'Chk4009
        '
        Me.Chk4009.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4009.Location = New System.Drawing.Point(378, 57)
        Me.Chk4009.Name = "Chk4009"
        Me.Chk4009.Size = New System.Drawing.Size(200, 22)
        Me.Chk4009.TabIndex = 320
        Me.Chk4009.Text = "مركز التكلفة"
        Me.Chk4009.UseVisualStyleBackColor = True
        '
        'Chk4008
        '
        Me.Chk4008.AutoSize = True
        Me.Chk4008.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4008.Location = New System.Drawing.Point(49, 37)
        Me.Chk4008.Name = "Chk4008"
        Me.Chk4008.Size = New System.Drawing.Size(15, 14)
        Me.Chk4008.TabIndex = 182
        Me.Chk4008.UseVisualStyleBackColor = True
        '
        'Chk4007
        '
        Me.Chk4007.AutoSize = True
        Me.Chk4007.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4007.Location = New System.Drawing.Point(100, 37)
        Me.Chk4007.Name = "Chk4007"
        Me.Chk4007.Size = New System.Drawing.Size(15, 14)
        Me.Chk4007.TabIndex = 181
        Me.Chk4007.UseVisualStyleBackColor = True
        '
        'Chk4006
        '
        Me.Chk4006.AutoSize = True
        Me.Chk4006.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4006.Location = New System.Drawing.Point(151, 37)
        Me.Chk4006.Name = "Chk4006"
        Me.Chk4006.Size = New System.Drawing.Size(15, 14)
        Me.Chk4006.TabIndex = 180
        Me.Chk4006.UseVisualStyleBackColor = True
        '
        'Chk4005
        '
        Me.Chk4005.AutoSize = True
        Me.Chk4005.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4005.Location = New System.Drawing.Point(202, 37)
        Me.Chk4005.Name = "Chk4005"
        Me.Chk4005.Size = New System.Drawing.Size(15, 14)
        Me.Chk4005.TabIndex = 179
        Me.Chk4005.UseVisualStyleBackColor = True
        '
        'Chk4004
        '
        Me.Chk4004.AutoSize = True
        Me.Chk4004.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4004.Location = New System.Drawing.Point(253, 37)
        Me.Chk4004.Name = "Chk4004"
        Me.Chk4004.Size = New System.Drawing.Size(15, 14)
        Me.Chk4004.TabIndex = 178
        Me.Chk4004.UseVisualStyleBackColor = True
        '
        'Chk4003
        '
        Me.Chk4003.AutoSize = True
        Me.Chk4003.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4003.Location = New System.Drawing.Point(304, 37)
        Me.Chk4003.Name = "Chk4003"
        Me.Chk4003.Size = New System.Drawing.Size(15, 14)
        Me.Chk4003.TabIndex = 177
        Me.Chk4003.UseVisualStyleBackColor = True
        '
        'Chk4002
        '
        Me.Chk4002.AutoSize = True
        Me.Chk4002.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4002.Location = New System.Drawing.Point(355, 37)
        Me.Chk4002.Name = "Chk4002"
        Me.Chk4002.Size = New System.Drawing.Size(15, 14)
        Me.Chk4002.TabIndex = 176
        Me.Chk4002.UseVisualStyleBackColor = True
        '
        'Chk4001
        '
        Me.Chk4001.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk4001.Location = New System.Drawing.Point(378, 32)
        Me.Chk4001.Name = "Chk4001"
        Me.Chk4001.Size = New System.Drawing.Size(200, 22)
        Me.Chk4001.TabIndex = 175
        Me.Chk4001.Text = "شجرة الحسابات"
        Me.Chk4001.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.BackColor = System.Drawing.Color.SkyBlue
        Me.FlowLayoutPanel4.Controls.Add(Me.Label10)
        Me.FlowLayoutPanel4.Controls.Add(Me.Label11)
        Me.FlowLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FlowLayoutPanel4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(579, 26)
        Me.FlowLayoutPanel4.TabIndex = 174
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label10.Location = New System.Drawing.Point(376, 3)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(200, 20)
        Me.Label10.TabIndex = 126
        Me.Label10.Text = "     البيـــــــــــــان     "
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label11.Location = New System.Drawing.Point(6, 3)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(370, 20)
        Me.Label11.TabIndex = 127
        Me.Label11.Text = "عـام  |  اضافة  |  تعديل  |  حذف  |  عرض  |  حفظ  |  طباعة "
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Chk4119)
        Me.TabPage6.Controls.Add(Me.Chk4118)
        Me.TabPage6.Controls.Add(Me.Chk4117)
        Me.TabPage6.Controls.Add(Me.Chk4116)
        Me.TabPage6.Controls.Add(Me.Chk4115)
        Me.TabPage6.Controls.Add(Me.Chk4114)
        Me.TabPage6.Controls.Add(Me.Chk4113)
        Me.TabPage6.Controls.Add(Me.Chk4112)
        Me.TabPage6.Controls.Add(Me.Chk4111)
        Me.TabPage6.Controls.Add(Me.Chk4110)
        Me.TabPage6.Controls.Add(Me.Chk4109)
        Me.TabPage6.Controls.Add(Me.Chk4108)
        Me.TabPage6.Controls.Add(Me.Chk4107)
        Me.TabPage6.Controls.Add(Me.Chk4106)
        Me.TabPage6.Controls.Add(Me.Chk4105)
        Me.TabPage6.Controls.Add(Me.Chk4104)
        Me.TabPage6.Controls.Add(Me.Chk4103)
        Me.TabPage6.Controls.Add(Me.Chk4102)
        Me.TabPage6.Controls.Add(Me.Chk4101)
        Me.TabPage6.Controls.Add(Me.Chk4100)
        Me.TabPage6.Controls.Add(Me.Chk4099)
        Me.TabPage6.Controls.Add(Me.Chk4098)
        Me.TabPage6.Controls.Add(Me.Chk4097)
        Me.TabPage6.Controls.Add(Me.Chk4096)
        Me.TabPage6.Controls.Add(Me.Chk4095)
        Me.TabPage6.Controls.Add(Me.Chk4094)
        Me.TabPage6.Controls.Add(Me.Chk4093)
        Me.TabPage6.Controls.Add(Me.Chk4092)
        Me.TabPage6.Controls.Add(Me.Chk4091)
        Me.TabPage6.Controls.Add(Me.Chk4090)
        Me.TabPage6.Controls.Add(Me.Chk4089)
        Me.TabPage6.Controls.Add(Me.Chk4088)
        Me.TabPage6.Controls.Add(Me.Chk4087)
        Me.TabPage6.Controls.Add(Me.Chk4086)
        Me.TabPage6.Controls.Add(Me.Chk4066)
        Me.TabPage6.Controls.Add(Me.Chk4065)
    End Sub
End Class
