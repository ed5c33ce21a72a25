<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form16
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form16))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MskTo = New System.Windows.Forms.MaskedTextBox()
        Me.LblTo = New System.Windows.Forms.Label()
        Me.MskFrom = New System.Windows.Forms.MaskedTextBox()
        Me.RdInd = New System.Windows.Forms.RadioButton()
        Me.RdAll = New System.Windows.Forms.RadioButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Lnk1 = New System.Windows.Forms.LinkLabel()
        Me.GRB2 = New System.Windows.Forms.Panel()
        Me.ChkSAll = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.lblText = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.B4 = New System.Windows.Forms.Button()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.ChkAllLocs = New System.Windows.Forms.CheckBox()
        Me.TxtSqlCond = New System.Windows.Forms.TextBox()
        Me.BtnCond = New System.Windows.Forms.Button()
        Me.ChkCond = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.MskTo)
        Me.GroupBox1.Controls.Add(Me.LblTo)
        Me.GroupBox1.Controls.Add(Me.MskFrom)
        Me.GroupBox1.Controls.Add(Me.RdInd)
        Me.GroupBox1.Controls.Add(Me.RdAll)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(15, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(466, 88)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "2 - اختر الفترة الزمنية "
        '
        'MskTo
        '
        Me.MskTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskTo.Location = New System.Drawing.Point(15, 56)
        Me.MskTo.Mask = "00 /00 /0000"
        Me.MskTo.Name = "MskTo"
        Me.MskTo.Size = New System.Drawing.Size(135, 23)
        Me.MskTo.TabIndex = 4
        Me.MskTo.ValidatingType = GetType(Date)
        '
        'LblTo
        '
        Me.LblTo.AutoSize = True
        Me.LblTo.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.LblTo.Location = New System.Drawing.Point(156, 57)
        Me.LblTo.Name = "LblTo"
        Me.LblTo.Size = New System.Drawing.Size(31, 18)
        Me.LblTo.TabIndex = 3
        Me.LblTo.Text = "الي"
        '
        'MskFrom
        '
        Me.MskFrom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskFrom.Location = New System.Drawing.Point(198, 56)
        Me.MskFrom.Mask = "00 /00 /0000"
        Me.MskFrom.Name = "MskFrom"
        Me.MskFrom.Size = New System.Drawing.Size(135, 23)
        Me.MskFrom.TabIndex = 2
        Me.MskFrom.ValidatingType = GetType(Date)
        '
        'RdInd
        '
        Me.RdInd.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdInd.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.RdInd.Location = New System.Drawing.Point(337, 57)
        Me.RdInd.Name = "RdInd"
        Me.RdInd.Size = New System.Drawing.Size(114, 22)
        Me.RdInd.TabIndex = 1
        Me.RdInd.TabStop = True
        Me.RdInd.Text = "فترة جزئية من "
        Me.RdInd.UseVisualStyleBackColor = False
        '
        'RdAll
        '
        Me.RdAll.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdAll.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.RdAll.Location = New System.Drawing.Point(245, 25)
        Me.RdAll.Name = "RdAll"
        Me.RdAll.Size = New System.Drawing.Size(206, 22)
        Me.RdAll.TabIndex = 0
        Me.RdAll.TabStop = True
        Me.RdAll.Text = "كامل الفترة "
        Me.RdAll.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "تنزيل (4).jpg")
        Me.ImageList1.Images.SetKeyName(1, "1482544701_Log Out.ico")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Lnk1
        '
        Me.Lnk1.BackColor = System.Drawing.Color.Transparent
        Me.Lnk1.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Underline)
        Me.Lnk1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.Lnk1.Location = New System.Drawing.Point(753, 434)
        Me.Lnk1.Name = "Lnk1"
        Me.Lnk1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lnk1.Size = New System.Drawing.Size(44, 26)
        Me.Lnk1.TabIndex = 13
        Me.Lnk1.TabStop = True
        Me.Lnk1.Text = "0"
        Me.Lnk1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GRB2
        '
        Me.GRB2.AutoScroll = True
        Me.GRB2.Location = New System.Drawing.Point(491, 28)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(304, 365)
        Me.GRB2.TabIndex = 15
        '
        'ChkSAll
        '
        Me.ChkSAll.BackColor = System.Drawing.Color.Transparent
        Me.ChkSAll.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ChkSAll.Location = New System.Drawing.Point(491, 399)
        Me.ChkSAll.Name = "ChkSAll"
        Me.ChkSAll.Size = New System.Drawing.Size(301, 21)
        Me.ChkSAll.TabIndex = 16
        Me.ChkSAll.Text = "اختيــــار الجميـــع"
        Me.ChkSAll.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(491, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(306, 22)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "اختــر السنــدات المطــلوبة"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(277, 435)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(475, 24)
        Me.Prg1.TabIndex = 18
        '
        'lblText
        '
        Me.lblText.AutoSize = True
        Me.lblText.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblText.Location = New System.Drawing.Point(277, 413)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(47, 17)
        Me.lblText.TabIndex = 19
        Me.lblText.Text = "Label2"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.ImageKey = "1482544701_Log Out.ico"
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(3, 431)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 30)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "خـــــروج"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'B4
        '
        Me.B4.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.B4.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.B4.Image = CType(resources.GetObject("B4.Image"), System.Drawing.Image)
        Me.B4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B4.Location = New System.Drawing.Point(113, 431)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(160, 30)
        Me.B4.TabIndex = 20
        Me.B4.Text = "تنفيذ"
        Me.B4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B4.UseVisualStyleBackColor = False
        '
        'GRB3
        '
        Me.GRB3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GRB3.Location = New System.Drawing.Point(15, 111)
        Me.GRB3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB3.Size = New System.Drawing.Size(147, 282)
        Me.GRB3.TabIndex = 22
        Me.GRB3.TabStop = False
        Me.GRB3.Text = "      المواقـــع      "
        '
        'ChkAllLocs
        '
        Me.ChkAllLocs.Location = New System.Drawing.Point(15, 396)
        Me.ChkAllLocs.Name = "ChkAllLocs"
        Me.ChkAllLocs.Size = New System.Drawing.Size(147, 22)
        Me.ChkAllLocs.TabIndex = 23
        Me.ChkAllLocs.Text = "جميع المواقـع"
        Me.ChkAllLocs.UseVisualStyleBackColor = True
        '
        'TxtSqlCond
        '
        Me.TxtSqlCond.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtSqlCond.Location = New System.Drawing.Point(171, 149)
        Me.TxtSqlCond.Name = "TxtSqlCond"
        Me.TxtSqlCond.Size = New System.Drawing.Size(32, 24)
        Me.TxtSqlCond.TabIndex = 297
        Me.TxtSqlCond.Visible = False
        '
        'BtnCond
        '
        Me.BtnCond.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnCond.BackgroundImage = CType(resources.GetObject("BtnCond.BackgroundImage"), System.Drawing.Image)
        Me.BtnCond.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCond.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnCond.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCond.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCond.ImageKey = "Iconshock-Real-Vista-Text-Search-b.ico"
        Me.BtnCond.Location = New System.Drawing.Point(171, 115)
        Me.BtnCond.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnCond.Name = "BtnCond"
        Me.BtnCond.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnCond.Size = New System.Drawing.Size(32, 33)
        Me.BtnCond.TabIndex = 296
        Me.BtnCond.Tag = ""
        Me.BtnCond.UseVisualStyleBackColor = False
        '
        'ChkCond
        '
        Me.ChkCond.AutoSize = True
        Me.ChkCond.Location = New System.Drawing.Point(205, 123)
        Me.ChkCond.Name = "ChkCond"
        Me.ChkCond.Size = New System.Drawing.Size(90, 17)
        Me.ChkCond.TabIndex = 295
        Me.ChkCond.Text = "شروط اضافية "
        Me.ChkCond.UseVisualStyleBackColor = True
        '
        'Form16
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(801, 465)
        Me.Controls.Add(Me.TxtSqlCond)
        Me.Controls.Add(Me.BtnCond)
        Me.Controls.Add(Me.ChkCond)
        Me.Controls.Add(Me.ChkAllLocs)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.B4)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.Prg1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChkSAll)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.Lnk1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form16"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تقرير : دفتر القيود اليومية "
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RdInd As System.Windows.Forms.RadioButton
    Friend WithEvents RdAll As System.Windows.Forms.RadioButton
    Friend WithEvents MskTo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblTo As System.Windows.Forms.Label
    Friend WithEvents MskFrom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Lnk1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GRB2 As System.Windows.Forms.Panel
    Friend WithEvents ChkSAll As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents B4 As System.Windows.Forms.Button
    Friend WithEvents GRB3 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkAllLocs As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSqlCond As System.Windows.Forms.TextBox
    Friend WithEvents BtnCond As System.Windows.Forms.Button
    Friend WithEvents ChkCond As System.Windows.Forms.CheckBox
End Class
