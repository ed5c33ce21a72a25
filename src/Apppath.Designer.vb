<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Apppath
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Apppath))
        Me.GBR1 = New System.Windows.Forms.GroupBox()
        Me.Btn7 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Txt7 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BTN6 = New System.Windows.Forms.Button()
        Me.Txt6 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BTN5 = New System.Windows.Forms.Button()
        Me.Txt5 = New System.Windows.Forms.TextBox()
        Me.LblTemp = New System.Windows.Forms.Label()
        Me.BTN4 = New System.Windows.Forms.Button()
        Me.TXT4 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BTN3 = New System.Windows.Forms.Button()
        Me.BTN2 = New System.Windows.Forms.Button()
        Me.BTN1 = New System.Windows.Forms.Button()
        Me.TXT3 = New System.Windows.Forms.TextBox()
        Me.TXT2 = New System.Windows.Forms.TextBox()
        Me.TXT1 = New System.Windows.Forms.TextBox()
        Me.L3 = New System.Windows.Forms.Label()
        Me.L2 = New System.Windows.Forms.Label()
        Me.L1 = New System.Windows.Forms.Label()
        Me.OpenD1 = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FBD1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.BTNNO = New System.Windows.Forms.Button()
        Me.BTNOK = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TxtNetworkPath = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Btn8 = New System.Windows.Forms.Button()
        Me.Txt8 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GBR1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBR1
        '
        Me.GBR1.BackColor = System.Drawing.Color.SeaShell
        Me.GBR1.Controls.Add(Me.Btn8)
        Me.GBR1.Controls.Add(Me.Txt8)
        Me.GBR1.Controls.Add(Me.Label5)
        Me.GBR1.Controls.Add(Me.Btn7)
        Me.GBR1.Controls.Add(Me.Txt7)
        Me.GBR1.Controls.Add(Me.Label3)
        Me.GBR1.Controls.Add(Me.BTN6)
        Me.GBR1.Controls.Add(Me.Txt6)
        Me.GBR1.Controls.Add(Me.Label2)
        Me.GBR1.Controls.Add(Me.BTN5)
        Me.GBR1.Controls.Add(Me.Txt5)
        Me.GBR1.Controls.Add(Me.LblTemp)
        Me.GBR1.Controls.Add(Me.BTN4)
        Me.GBR1.Controls.Add(Me.TXT4)
        Me.GBR1.Controls.Add(Me.Label1)
        Me.GBR1.Controls.Add(Me.BTN3)
        Me.GBR1.Controls.Add(Me.BTN2)
        Me.GBR1.Controls.Add(Me.BTN1)
        Me.GBR1.Controls.Add(Me.TXT3)
        Me.GBR1.Controls.Add(Me.TXT2)
        Me.GBR1.Controls.Add(Me.TXT1)
        Me.GBR1.Controls.Add(Me.L3)
        Me.GBR1.Controls.Add(Me.L2)
        Me.GBR1.Controls.Add(Me.L1)
        Me.GBR1.Location = New System.Drawing.Point(0, 92)
        Me.GBR1.Name = "GBR1"
        Me.GBR1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GBR1.Size = New System.Drawing.Size(629, 271)
        Me.GBR1.TabIndex = 0
        Me.GBR1.TabStop = False
        Me.GBR1.Text = "إعــادة تعيين مسارات البرنامج"
        '
        'Btn7
        '
        Me.Btn7.ImageKey = "Hopstarter-Sleek-Xp-Basic-Windows-Magnifier.ico"
        Me.Btn7.ImageList = Me.ImageList1
        Me.Btn7.Location = New System.Drawing.Point(12, 203)
        Me.Btn7.Name = "Btn7"
        Me.Btn7.Size = New System.Drawing.Size(30, 30)
        Me.Btn7.TabIndex = 164
        Me.Btn7.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1498964720_arrow-down.ico")
        Me.ImageList1.Images.SetKeyName(1, "Awicons-Vista-Artistic-Delete.ico")
        Me.ImageList1.Images.SetKeyName(2, "1482544701_Log Out.ico")
        Me.ImageList1.Images.SetKeyName(3, "Designbolts-Seo-Search-Engine-Optimization.ico")
        Me.ImageList1.Images.SetKeyName(4, "‫Aha-Soft-Large-Business-Card-file - نسخة.ico")
        Me.ImageList1.Images.SetKeyName(5, "Hopstarter-Sleek-Xp-Basic-Windows-Magnifier.ico")
        Me.ImageList1.Images.SetKeyName(6, "Dtafalonso-Android-Lollipop-Downloads.ico")
        Me.ImageList1.Images.SetKeyName(7, "Artua-Mac-Safe.ico")
        Me.ImageList1.Images.SetKeyName(8, "Custom-Icon-Design-Flatastic-5-Binary-tree.ico")
        Me.ImageList1.Images.SetKeyName(9, "Designcontest-Ecommerce-Business-Bank.ico")
        Me.ImageList1.Images.SetKeyName(10, "network01.jpg")
        Me.ImageList1.Images.SetKeyName(11, "Iconshock-Vista-General-Network.ico")
        '
        'Txt7
        '
        Me.Txt7.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt7.Location = New System.Drawing.Point(44, 206)
        Me.Txt7.Name = "Txt7"
        Me.Txt7.ReadOnly = True
        Me.Txt7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txt7.Size = New System.Drawing.Size(380, 24)
        Me.Txt7.TabIndex = 163
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(435, 206)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(183, 24)
        Me.Label3.TabIndex = 162
        Me.Label3.Text = "مسار ملفات التحديث"
        '
        'BTN6
        '
        Me.BTN6.ImageKey = "Hopstarter-Sleek-Xp-Basic-Windows-Magnifier.ico"
        Me.BTN6.ImageList = Me.ImageList1
        Me.BTN6.Location = New System.Drawing.Point(12, 172)
        Me.BTN6.Name = "BTN6"
        Me.BTN6.Size = New System.Drawing.Size(30, 30)
        Me.BTN6.TabIndex = 161
        Me.BTN6.UseVisualStyleBackColor = True
        '
        'Txt6
        '
        Me.Txt6.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt6.Location = New System.Drawing.Point(44, 175)
        Me.Txt6.Name = "Txt6"
        Me.Txt6.ReadOnly = True
        Me.Txt6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txt6.Size = New System.Drawing.Size(380, 24)
        Me.Txt6.TabIndex = 160
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(435, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(183, 24)
        Me.Label2.TabIndex = 159
        Me.Label2.Text = "ملفات احتياطية"
        '
        'BTN5
        '
        Me.BTN5.ImageKey = "Hopstarter-Sleek-Xp-Basic-Windows-Magnifier.ico"
        Me.BTN5.ImageList = Me.ImageList1
        Me.BTN5.Location = New System.Drawing.Point(12, 141)
        Me.BTN5.Name = "BTN5"
        Me.BTN5.Size = New System.Drawing.Size(30, 30)
        Me.BTN5.TabIndex = 158
        Me.BTN5.UseVisualStyleBackColor = True
        '
        'Txt5
        '
        Me.Txt5.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt5.Location = New System.Drawing.Point(44, 144)
        Me.Txt5.Name = "Txt5"
        Me.Txt5.ReadOnly = True
        Me.Txt5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txt5.Size = New System.Drawing.Size(380, 24)
        Me.Txt5.TabIndex = 157
        '
        'LblTemp
        '
        Me.LblTemp.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LblTemp.ForeColor = System.Drawing.Color.Red
        Me.LblTemp.Location = New System.Drawing.Point(435, 144)
        Me.LblTemp.Name = "LblTemp"
        Me.LblTemp.Size = New System.Drawing.Size(183, 24)
        Me.LblTemp.TabIndex = 156
        Me.LblTemp.Text = "مسار الملفات المؤقتة"
        '
        'BTN4
        '
        Me.BTN4.ImageKey = "Hopstarter-Sleek-Xp-Basic-Windows-Magnifier.ico"
        Me.BTN4.ImageList = Me.ImageList1
        Me.BTN4.Location = New System.Drawing.Point(12, 110)
        Me.BTN4.Name = "BTN4"
        Me.BTN4.Size = New System.Drawing.Size(30, 30)
        Me.BTN4.TabIndex = 155
        Me.BTN4.UseVisualStyleBackColor = True
        '
        'TXT4
        '
        Me.TXT4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXT4.Location = New System.Drawing.Point(44, 113)
        Me.TXT4.Name = "TXT4"
        Me.TXT4.ReadOnly = True
        Me.TXT4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT4.Size = New System.Drawing.Size(380, 24)
        Me.TXT4.TabIndex = 154
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(435, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 24)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "مسار ملفـ الشعـــــــار"
        '
        'BTN3
        '
        Me.BTN3.ImageKey = "Hopstarter-Sleek-Xp-Basic-Windows-Magnifier.ico"
        Me.BTN3.ImageList = Me.ImageList1
        Me.BTN3.Location = New System.Drawing.Point(12, 79)
        Me.BTN3.Name = "BTN3"
        Me.BTN3.Size = New System.Drawing.Size(30, 30)
        Me.BTN3.TabIndex = 152
        Me.BTN3.UseVisualStyleBackColor = True
        '
        'BTN2
        '
        Me.BTN2.ImageKey = "Hopstarter-Sleek-Xp-Basic-Windows-Magnifier.ico"
        Me.BTN2.ImageList = Me.ImageList1
        Me.BTN2.Location = New System.Drawing.Point(12, 48)
        Me.BTN2.Name = "BTN2"
        Me.BTN2.Size = New System.Drawing.Size(30, 30)
        Me.BTN2.TabIndex = 151
        Me.BTN2.UseVisualStyleBackColor = True
        '
        'BTN1
        '
        Me.BTN1.ImageKey = "Hopstarter-Sleek-Xp-Basic-Windows-Magnifier.ico"
        Me.BTN1.ImageList = Me.ImageList1
        Me.BTN1.Location = New System.Drawing.Point(12, 17)
        Me.BTN1.Name = "BTN1"
        Me.BTN1.Size = New System.Drawing.Size(30, 30)
        Me.BTN1.TabIndex = 150
        Me.BTN1.UseVisualStyleBackColor = True
        '
        'TXT3
        '
        Me.TXT3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXT3.Location = New System.Drawing.Point(44, 82)
        Me.TXT3.Name = "TXT3"
        Me.TXT3.ReadOnly = True
        Me.TXT3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT3.Size = New System.Drawing.Size(380, 24)
        Me.TXT3.TabIndex = 5
        '
        'TXT2
        '
        Me.TXT2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXT2.Location = New System.Drawing.Point(44, 51)
        Me.TXT2.Name = "TXT2"
        Me.TXT2.ReadOnly = True
        Me.TXT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT2.Size = New System.Drawing.Size(380, 24)
        Me.TXT2.TabIndex = 4
        '
        'TXT1
        '
        Me.TXT1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXT1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TXT1.Location = New System.Drawing.Point(44, 20)
        Me.TXT1.Name = "TXT1"
        Me.TXT1.ReadOnly = True
        Me.TXT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT1.Size = New System.Drawing.Size(380, 24)
        Me.TXT1.TabIndex = 3
        '
        'L3
        '
        Me.L3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.L3.ForeColor = System.Drawing.Color.Red
        Me.L3.Location = New System.Drawing.Point(435, 82)
        Me.L3.Name = "L3"
        Me.L3.Size = New System.Drawing.Size(183, 24)
        Me.L3.TabIndex = 2
        Me.L3.Text = "مسار ملفـات الصور"
        '
        'L2
        '
        Me.L2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.L2.ForeColor = System.Drawing.Color.Red
        Me.L2.Location = New System.Drawing.Point(435, 51)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(183, 24)
        Me.L2.TabIndex = 1
        Me.L2.Text = "مسار ملفـات التصميم"
        '
        'L1
        '
        Me.L1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.L1.ForeColor = System.Drawing.Color.Red
        Me.L1.Location = New System.Drawing.Point(435, 20)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(183, 24)
        Me.L1.TabIndex = 0
        Me.L1.Text = "مسار ملفـات البيانات"
        '
        'OpenD1
        '
        Me.OpenD1.FileName = "OpenFileDialog1"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'BTNNO
        '
        Me.BTNNO.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BTNNO.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BTNNO.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BTNNO.ImageIndex = 2
        Me.BTNNO.ImageList = Me.ImageList1
        Me.BTNNO.Location = New System.Drawing.Point(8, 369)
        Me.BTNNO.Name = "BTNNO"
        Me.BTNNO.Size = New System.Drawing.Size(111, 30)
        Me.BTNNO.TabIndex = 334
        Me.BTNNO.TabStop = False
        Me.BTNNO.Text = "خــروج"
        Me.BTNNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNNO.UseVisualStyleBackColor = False
        '
        'BTNOK
        '
        Me.BTNOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BTNOK.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BTNOK.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BTNOK.ImageKey = "‫Aha-Soft-Large-Business-Card-file - نسخة.ico"
        Me.BTNOK.ImageList = Me.ImageList1
        Me.BTNOK.Location = New System.Drawing.Point(132, 369)
        Me.BTNOK.Name = "BTNOK"
        Me.BTNOK.Size = New System.Drawing.Size(172, 30)
        Me.BTNOK.TabIndex = 333
        Me.BTNOK.TabStop = False
        Me.BTNOK.Text = "حفــظ"
        Me.BTNOK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNOK.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Linen
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.TxtNetworkPath)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(629, 85)
        Me.GroupBox1.TabIndex = 335
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "اختيار مجلد البرنــامج علي الشبكة "
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.ImageKey = "Iconshock-Vista-General-Network.ico"
        Me.Button3.ImageList = Me.ImageList1
        Me.Button3.Location = New System.Drawing.Point(43, 47)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(227, 35)
        Me.Button3.TabIndex = 172
        Me.Button3.Text = "اعتماد مسار الشبكة "
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.ImageKey = "Designbolts-Seo-Search-Engine-Optimization.ico"
        Me.Button2.ImageList = Me.ImageList1
        Me.Button2.Location = New System.Drawing.Point(6, 11)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(35, 35)
        Me.Button2.TabIndex = 171
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TxtNetworkPath
        '
        Me.TxtNetworkPath.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtNetworkPath.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtNetworkPath.Location = New System.Drawing.Point(43, 22)
        Me.TxtNetworkPath.Name = "TxtNetworkPath"
        Me.TxtNetworkPath.ReadOnly = True
        Me.TxtNetworkPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtNetworkPath.Size = New System.Drawing.Size(380, 24)
        Me.TxtNetworkPath.TabIndex = 170
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.Label4.ForeColor = System.Drawing.Color.Brown
        Me.Label4.Location = New System.Drawing.Point(429, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(194, 24)
        Me.Label4.TabIndex = 169
        Me.Label4.Text = "اختر مجلد البرنامج علي السيرفر "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.ImageKey = "Artua-Mac-Safe.ico"
        Me.Button4.ImageList = Me.ImageList1
        Me.Button4.Location = New System.Drawing.Point(388, 369)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(227, 30)
        Me.Button4.TabIndex = 173
        Me.Button4.Text = "اعتماد المسار المحلي"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Btn8
        '
        Me.Btn8.ImageKey = "Hopstarter-Sleek-Xp-Basic-Windows-Magnifier.ico"
        Me.Btn8.ImageList = Me.ImageList1
        Me.Btn8.Location = New System.Drawing.Point(11, 235)
        Me.Btn8.Name = "Btn8"
        Me.Btn8.Size = New System.Drawing.Size(30, 30)
        Me.Btn8.TabIndex = 167
        Me.Btn8.UseVisualStyleBackColor = True
        '
        'Txt8
        '
        Me.Txt8.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt8.Location = New System.Drawing.Point(43, 238)
        Me.Txt8.Name = "Txt8"
        Me.Txt8.ReadOnly = True
        Me.Txt8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txt8.Size = New System.Drawing.Size(380, 24)
        Me.Txt8.TabIndex = 166
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(434, 238)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(183, 24)
        Me.Label5.TabIndex = 165
        Me.Label5.Text = "مسار ملفات الاكسل"
        '
        'Apppath
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(629, 409)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BTNNO)
        Me.Controls.Add(Me.BTNOK)
        Me.Controls.Add(Me.GBR1)
        Me.Name = "Apppath"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "path"
        Me.GBR1.ResumeLayout(False)
        Me.GBR1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GBR1 As System.Windows.Forms.GroupBox
    Friend WithEvents L3 As System.Windows.Forms.Label
    Friend WithEvents L2 As System.Windows.Forms.Label
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents TXT2 As System.Windows.Forms.TextBox
    Friend WithEvents TXT1 As System.Windows.Forms.TextBox
    Friend WithEvents TXT3 As System.Windows.Forms.TextBox
    Friend WithEvents BTN3 As System.Windows.Forms.Button
    Friend WithEvents BTN2 As System.Windows.Forms.Button
    Friend WithEvents BTN1 As System.Windows.Forms.Button
    Friend WithEvents OpenD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents FBD1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BTN4 As System.Windows.Forms.Button
    Friend WithEvents TXT4 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BTN5 As System.Windows.Forms.Button
    Friend WithEvents Txt5 As System.Windows.Forms.TextBox
    Friend WithEvents LblTemp As System.Windows.Forms.Label
    Friend WithEvents BTN6 As System.Windows.Forms.Button
    Friend WithEvents Txt6 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Btn7 As System.Windows.Forms.Button
    Friend WithEvents Txt7 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BTNNO As System.Windows.Forms.Button
    Friend WithEvents BTNOK As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TxtNetworkPath As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Btn8 As System.Windows.Forms.Button
    Friend WithEvents Txt8 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
