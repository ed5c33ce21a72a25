<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form58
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form58))
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GBR1 = New System.Windows.Forms.GroupBox()
        Me.CmbPlAccs = New System.Windows.Forms.ComboBox()
        Me.LblBrn = New System.Windows.Forms.Label()
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.P1 = New System.Windows.Forms.ProgressBar()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LblPLAccNo = New System.Windows.Forms.Label()
        Me.GBR1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.ImageIndex = 0
        Me.Button2.Location = New System.Drawing.Point(92, 332)
        Me.Button2.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button2.Size = New System.Drawing.Size(119, 29)
        Me.Button2.TabIndex = 108
        Me.Button2.Text = "حفظ            "
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button2.UseVisualStyleBackColor = False
        '
        'GBR1
        '
        Me.GBR1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.GBR1.Controls.Add(Me.LblPLAccNo)
        Me.GBR1.Controls.Add(Me.CmbPlAccs)
        Me.GBR1.Controls.Add(Me.LblBrn)
        Me.GBR1.Controls.Add(Me.Btn1)
        Me.GBR1.Controls.Add(Me.P1)
        Me.GBR1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GBR1.Location = New System.Drawing.Point(4, 4)
        Me.GBR1.Name = "GBR1"
        Me.GBR1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GBR1.Size = New System.Drawing.Size(545, 324)
        Me.GBR1.TabIndex = 107
        Me.GBR1.TabStop = False
        '
        'CmbPlAccs
        '
        Me.CmbPlAccs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPlAccs.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.CmbPlAccs.FormattingEnabled = True
        Me.CmbPlAccs.Location = New System.Drawing.Point(147, 65)
        Me.CmbPlAccs.Name = "CmbPlAccs"
        Me.CmbPlAccs.Size = New System.Drawing.Size(271, 26)
        Me.CmbPlAccs.TabIndex = 326
        '
        'LblBrn
        '
        Me.LblBrn.BackColor = System.Drawing.Color.Khaki
        Me.LblBrn.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LblBrn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblBrn.Location = New System.Drawing.Point(420, 66)
        Me.LblBrn.Name = "LblBrn"
        Me.LblBrn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblBrn.Size = New System.Drawing.Size(117, 24)
        Me.LblBrn.TabIndex = 325
        Me.LblBrn.Text = "الارباح والخسائر"
        Me.LblBrn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Btn1
        '
        Me.Btn1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Btn1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Btn1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btn1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn1.ImageIndex = 0
        Me.Btn1.Location = New System.Drawing.Point(9, 15)
        Me.Btn1.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Btn1.Size = New System.Drawing.Size(528, 43)
        Me.Btn1.TabIndex = 104
        Me.Btn1.Text = "اعدادت القــوائـــم"
        Me.Btn1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Btn1.UseVisualStyleBackColor = False
        '
        'P1
        '
        Me.P1.Location = New System.Drawing.Point(4, 458)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(338, 12)
        Me.P1.TabIndex = 84
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Icojoy-Enjoyment-Money.ico")
        Me.ImageList1.Images.SetKeyName(1, "WareHouse.ico")
        Me.ImageList1.Images.SetKeyName(2, "Showoom.ico")
        Me.ImageList1.Images.SetKeyName(3, "Est.ico")
        Me.ImageList1.Images.SetKeyName(4, "sub02.ico")
        Me.ImageList1.Images.SetKeyName(5, "Sub01.ico")
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.ImageIndex = 0
        Me.Button3.Location = New System.Drawing.Point(4, 332)
        Me.Button3.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button3.Size = New System.Drawing.Size(82, 29)
        Me.Button3.TabIndex = 109
        Me.Button3.Text = "خروج"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button3.UseVisualStyleBackColor = False
        '
        'LblPLAccNo
        '
        Me.LblPLAccNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblPLAccNo.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.LblPLAccNo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblPLAccNo.Location = New System.Drawing.Point(9, 66)
        Me.LblPLAccNo.Name = "LblPLAccNo"
        Me.LblPLAccNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPLAccNo.Size = New System.Drawing.Size(135, 24)
        Me.LblPLAccNo.TabIndex = 327
        Me.LblPLAccNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form58
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(553, 369)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GBR1)
        Me.Controls.Add(Me.Button3)
        Me.Name = "Form58"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form58"
        Me.GBR1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GBR1 As System.Windows.Forms.GroupBox
    Friend WithEvents Btn1 As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents P1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CmbPlAccs As System.Windows.Forms.ComboBox
    Public WithEvents LblBrn As System.Windows.Forms.Label
    Public WithEvents LblPLAccNo As System.Windows.Forms.Label
End Class
