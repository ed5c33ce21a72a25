<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form42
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form42))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Lst1 = New System.Windows.Forms.ListBox()
        Me.TxtCrAcc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtDist = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblInvNo = New System.Windows.Forms.Label()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.TxtTo = New System.Windows.Forms.TextBox()
        Me.TxtFrom = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Pgr1 = New System.Windows.Forms.ProgressBar()
        Me.BtnDbSearch = New System.Windows.Forms.Button()
        Me.TxtCrAccName = New System.Windows.Forms.TextBox()
        Me.TxtVatAccName = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TxtVatAcc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnExeOld = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TextBox1.Location = New System.Drawing.Point(187, 260)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBox1.Size = New System.Drawing.Size(353, 86)
        Me.TextBox1.TabIndex = 334
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lst1
        '
        Me.Lst1.FormattingEnabled = True
        Me.Lst1.Location = New System.Drawing.Point(7, 243)
        Me.Lst1.Name = "Lst1"
        Me.Lst1.Size = New System.Drawing.Size(164, 121)
        Me.Lst1.TabIndex = 333
        '
        'TxtCrAcc
        '
        Me.TxtCrAcc.BackColor = System.Drawing.Color.White
        Me.TxtCrAcc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCrAcc.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCrAcc.Location = New System.Drawing.Point(289, 80)
        Me.TxtCrAcc.MaxLength = 50
        Me.TxtCrAcc.Name = "TxtCrAcc"
        Me.TxtCrAcc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtCrAcc.Size = New System.Drawing.Size(94, 24)
        Me.TxtCrAcc.TabIndex = 331
        Me.TxtCrAcc.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Khaki
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(387, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(160, 24)
        Me.Label2.TabIndex = 332
        Me.Label2.Text = "رقم الحساب الدائن"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtDist
        '
        Me.TxtDist.BackColor = System.Drawing.Color.White
        Me.TxtDist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDist.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDist.Location = New System.Drawing.Point(55, 15)
        Me.TxtDist.MaxLength = 100
        Me.TxtDist.Name = "TxtDist"
        Me.TxtDist.Size = New System.Drawing.Size(328, 24)
        Me.TxtDist.TabIndex = 329
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Khaki
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(387, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(160, 24)
        Me.Label1.TabIndex = 330
        Me.Label1.Text = "مسار ملف المصدر"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblInvNo
        '
        Me.LblInvNo.AutoSize = True
        Me.LblInvNo.Location = New System.Drawing.Point(305, 172)
        Me.LblInvNo.Name = "LblInvNo"
        Me.LblInvNo.Size = New System.Drawing.Size(38, 13)
        Me.LblInvNo.TabIndex = 328
        Me.LblInvNo.Text = "Label1"
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnOk.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOk.Location = New System.Drawing.Point(7, 147)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(141, 32)
        Me.BtnOk.TabIndex = 327
        Me.BtnOk.Text = "تنفيـــــذ - جديد"
        Me.BtnOk.UseVisualStyleBackColor = False
        '
        'TxtTo
        '
        Me.TxtTo.BackColor = System.Drawing.Color.White
        Me.TxtTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtTo.Location = New System.Drawing.Point(170, 47)
        Me.TxtTo.MaxLength = 50
        Me.TxtTo.Name = "TxtTo"
        Me.TxtTo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtTo.Size = New System.Drawing.Size(94, 24)
        Me.TxtTo.TabIndex = 325
        '
        'TxtFrom
        '
        Me.TxtFrom.BackColor = System.Drawing.Color.White
        Me.TxtFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFrom.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtFrom.Location = New System.Drawing.Point(289, 47)
        Me.TxtFrom.MaxLength = 50
        Me.TxtFrom.Name = "TxtFrom"
        Me.TxtFrom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtFrom.Size = New System.Drawing.Size(94, 24)
        Me.TxtFrom.TabIndex = 324
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Khaki
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.Location = New System.Drawing.Point(387, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(160, 24)
        Me.Label18.TabIndex = 326
        Me.Label18.Text = " ارقام الفواتير  من  .. الي "
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pgr1
        '
        Me.Pgr1.Location = New System.Drawing.Point(7, 210)
        Me.Pgr1.Name = "Pgr1"
        Me.Pgr1.Size = New System.Drawing.Size(543, 25)
        Me.Pgr1.TabIndex = 323
        '
        'BtnDbSearch
        '
        Me.BtnDbSearch.Location = New System.Drawing.Point(10, 73)
        Me.BtnDbSearch.Name = "BtnDbSearch"
        Me.BtnDbSearch.Size = New System.Drawing.Size(29, 34)
        Me.BtnDbSearch.TabIndex = 335
        Me.BtnDbSearch.TabStop = False
        Me.BtnDbSearch.UseVisualStyleBackColor = True
        Me.BtnDbSearch.Visible = False
        '
        'TxtCrAccName
        '
        Me.TxtCrAccName.BackColor = System.Drawing.Color.White
        Me.TxtCrAccName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCrAccName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCrAccName.Location = New System.Drawing.Point(55, 80)
        Me.TxtCrAccName.MaxLength = 50
        Me.TxtCrAccName.Name = "TxtCrAccName"
        Me.TxtCrAccName.Size = New System.Drawing.Size(228, 24)
        Me.TxtCrAccName.TabIndex = 336
        Me.TxtCrAccName.Visible = False
        '
        'TxtVatAccName
        '
        Me.TxtVatAccName.BackColor = System.Drawing.Color.White
        Me.TxtVatAccName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVatAccName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtVatAccName.Location = New System.Drawing.Point(55, 117)
        Me.TxtVatAccName.MaxLength = 50
        Me.TxtVatAccName.Name = "TxtVatAccName"
        Me.TxtVatAccName.Size = New System.Drawing.Size(228, 24)
        Me.TxtVatAccName.TabIndex = 340
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(10, 110)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(29, 34)
        Me.Button1.TabIndex = 339
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TxtVatAcc
        '
        Me.TxtVatAcc.BackColor = System.Drawing.Color.White
        Me.TxtVatAcc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVatAcc.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtVatAcc.Location = New System.Drawing.Point(289, 117)
        Me.TxtVatAcc.MaxLength = 50
        Me.TxtVatAcc.Name = "TxtVatAcc"
        Me.TxtVatAcc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtVatAcc.Size = New System.Drawing.Size(94, 24)
        Me.TxtVatAcc.TabIndex = 337
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Khaki
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(387, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(160, 24)
        Me.Label3.TabIndex = 338
        Me.Label3.Text = "رقم الحساب الضرائب"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExeOld
        '
        Me.BtnExeOld.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnExeOld.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExeOld.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExeOld.Location = New System.Drawing.Point(7, 178)
        Me.BtnExeOld.Name = "BtnExeOld"
        Me.BtnExeOld.Size = New System.Drawing.Size(141, 32)
        Me.BtnExeOld.TabIndex = 341
        Me.BtnExeOld.Text = "تنفيـــــذ - قديم"
        Me.BtnExeOld.UseVisualStyleBackColor = False
        '
        'Form42
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(557, 365)
        Me.Controls.Add(Me.BtnExeOld)
        Me.Controls.Add(Me.TxtVatAccName)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TxtVatAcc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtCrAccName)
        Me.Controls.Add(Me.BtnDbSearch)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Lst1)
        Me.Controls.Add(Me.TxtCrAcc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtDist)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblInvNo)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.TxtTo)
        Me.Controls.Add(Me.TxtFrom)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Pgr1)
        Me.Name = "Form42"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form42"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Lst1 As System.Windows.Forms.ListBox
    Friend WithEvents TxtCrAcc As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtDist As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblInvNo As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents TxtTo As System.Windows.Forms.TextBox
    Friend WithEvents TxtFrom As System.Windows.Forms.TextBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Pgr1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnDbSearch As System.Windows.Forms.Button
    Friend WithEvents TxtCrAccName As System.Windows.Forms.TextBox
    Friend WithEvents TxtVatAccName As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TxtVatAcc As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnExeOld As Button
End Class
