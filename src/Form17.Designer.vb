<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form17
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
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.TxtParAccNo = New System.Windows.Forms.TextBox()
        Me.TxtAccCr = New System.Windows.Forms.TextBox()
        Me.TxtAccDb = New System.Windows.Forms.TextBox()
        Me.TxtAccOldCr = New System.Windows.Forms.TextBox()
        Me.TxtAccOldDB = New System.Windows.Forms.TextBox()
        Me.MRdGeneal = New System.Windows.Forms.RadioButton()
        Me.MRdIndividual = New System.Windows.Forms.RadioButton()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.MAccAddress = New System.Windows.Forms.TextBox()
        Me.MAccName = New System.Windows.Forms.TextBox()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.MAccNo = New System.Windows.Forms.TextBox()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.LblMToLevel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbMovTo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtMToAccName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtMToAccno = New System.Windows.Forms.TextBox()
        Me.B4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TxtMToAcctype0 = New System.Windows.Forms.TextBox()
        Me.TxtMToAcctype = New System.Windows.Forms.TextBox()
        Me.GRB1.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GRB1
        '
        Me.GRB1.BackColor = System.Drawing.Color.SkyBlue
        Me.GRB1.Controls.Add(Me.TxtParAccNo)
        Me.GRB1.Controls.Add(Me.TxtAccCr)
        Me.GRB1.Controls.Add(Me.TxtAccDb)
        Me.GRB1.Controls.Add(Me.TxtAccOldCr)
        Me.GRB1.Controls.Add(Me.TxtAccOldDB)
        Me.GRB1.Controls.Add(Me.MRdGeneal)
        Me.GRB1.Controls.Add(Me.MRdIndividual)
        Me.GRB1.Controls.Add(Me.Button2)
        Me.GRB1.Controls.Add(Me.Lbl3)
        Me.GRB1.Controls.Add(Me.Lbl2)
        Me.GRB1.Controls.Add(Me.MAccAddress)
        Me.GRB1.Controls.Add(Me.MAccName)
        Me.GRB1.Controls.Add(Me.Lbl1)
        Me.GRB1.Controls.Add(Me.MAccNo)
        Me.GRB1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB1.Location = New System.Drawing.Point(4, 4)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB1.Size = New System.Drawing.Size(690, 97)
        Me.GRB1.TabIndex = 0
        Me.GRB1.TabStop = False
        Me.GRB1.Text = "بيانات الحساب المنقول "
        '
        'TxtParAccNo
        '
        Me.TxtParAccNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtParAccNo.Location = New System.Drawing.Point(226, 70)
        Me.TxtParAccNo.Name = "TxtParAccNo"
        Me.TxtParAccNo.Size = New System.Drawing.Size(55, 24)
        Me.TxtParAccNo.TabIndex = 77
        Me.TxtParAccNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtParAccNo.Visible = False
        '
        'TxtAccCr
        '
        Me.TxtAccCr.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtAccCr.Location = New System.Drawing.Point(165, 70)
        Me.TxtAccCr.Name = "TxtAccCr"
        Me.TxtAccCr.Size = New System.Drawing.Size(55, 24)
        Me.TxtAccCr.TabIndex = 76
        Me.TxtAccCr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtAccCr.Visible = False
        '
        'TxtAccDb
        '
        Me.TxtAccDb.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtAccDb.Location = New System.Drawing.Point(112, 70)
        Me.TxtAccDb.Name = "TxtAccDb"
        Me.TxtAccDb.Size = New System.Drawing.Size(52, 24)
        Me.TxtAccDb.TabIndex = 75
        Me.TxtAccDb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtAccDb.Visible = False
        '
        'TxtAccOldCr
        '
        Me.TxtAccOldCr.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtAccOldCr.Location = New System.Drawing.Point(54, 70)
        Me.TxtAccOldCr.Name = "TxtAccOldCr"
        Me.TxtAccOldCr.Size = New System.Drawing.Size(49, 24)
        Me.TxtAccOldCr.TabIndex = 74
        Me.TxtAccOldCr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtAccOldCr.Visible = False
        '
        'TxtAccOldDB
        '
        Me.TxtAccOldDB.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtAccOldDB.Location = New System.Drawing.Point(6, 70)
        Me.TxtAccOldDB.Name = "TxtAccOldDB"
        Me.TxtAccOldDB.Size = New System.Drawing.Size(47, 24)
        Me.TxtAccOldDB.TabIndex = 73
        Me.TxtAccOldDB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtAccOldDB.Visible = False
        '
        'MRdGeneal
        '
        Me.MRdGeneal.Enabled = False
        Me.MRdGeneal.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MRdGeneal.Location = New System.Drawing.Point(421, 70)
        Me.MRdGeneal.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.MRdGeneal.Name = "MRdGeneal"
        Me.MRdGeneal.Size = New System.Drawing.Size(127, 20)
        Me.MRdGeneal.TabIndex = 71
        Me.MRdGeneal.TabStop = True
        Me.MRdGeneal.Text = "حساب عــام"
        Me.MRdGeneal.UseVisualStyleBackColor = True
        '
        'MRdIndividual
        '
        Me.MRdIndividual.Enabled = False
        Me.MRdIndividual.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MRdIndividual.Location = New System.Drawing.Point(276, 70)
        Me.MRdIndividual.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.MRdIndividual.Name = "MRdIndividual"
        Me.MRdIndividual.Size = New System.Drawing.Size(127, 20)
        Me.MRdIndividual.TabIndex = 72
        Me.MRdIndividual.TabStop = True
        Me.MRdIndividual.Text = "حساب تحليلي"
        Me.MRdIndividual.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(22, 17)
        Me.Button2.Margin = New System.Windows.Forms.Padding(25, 1, 0, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 26)
        Me.Button2.TabIndex = 70
        Me.Button2.Text = "استعلام"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lbl3.Location = New System.Drawing.Point(556, 68)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(120, 20)
        Me.Lbl3.TabIndex = 67
        Me.Lbl3.Text = "نوع الحساب"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lbl2.Location = New System.Drawing.Point(556, 44)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(120, 20)
        Me.Lbl2.TabIndex = 65
        Me.Lbl2.Text = "عنوان الحساب"
        '
        'MAccAddress
        '
        Me.MAccAddress.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MAccAddress.Location = New System.Drawing.Point(53, 43)
        Me.MAccAddress.Name = "MAccAddress"
        Me.MAccAddress.ReadOnly = True
        Me.MAccAddress.Size = New System.Drawing.Size(497, 24)
        Me.MAccAddress.TabIndex = 66
        '
        'MAccName
        '
        Me.MAccName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MAccName.Location = New System.Drawing.Point(144, 18)
        Me.MAccName.Name = "MAccName"
        Me.MAccName.ReadOnly = True
        Me.MAccName.Size = New System.Drawing.Size(281, 24)
        Me.MAccName.TabIndex = 64
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lbl1.Location = New System.Drawing.Point(556, 20)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(120, 20)
        Me.Lbl1.TabIndex = 62
        Me.Lbl1.Text = "رقم/اسم الحساب"
        '
        'MAccNo
        '
        Me.MAccNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MAccNo.Location = New System.Drawing.Point(427, 18)
        Me.MAccNo.Name = "MAccNo"
        Me.MAccNo.ReadOnly = True
        Me.MAccNo.Size = New System.Drawing.Size(123, 24)
        Me.MAccNo.TabIndex = 63
        '
        'GRB2
        '
        Me.GRB2.BackColor = System.Drawing.Color.SkyBlue
        Me.GRB2.Controls.Add(Me.LblMToLevel)
        Me.GRB2.Controls.Add(Me.Label4)
        Me.GRB2.Controls.Add(Me.CmbMovTo)
        Me.GRB2.Controls.Add(Me.Label1)
        Me.GRB2.Controls.Add(Me.TxtMToAccName)
        Me.GRB2.Controls.Add(Me.Label3)
        Me.GRB2.Controls.Add(Me.TxtMToAccno)
        Me.GRB2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB2.Location = New System.Drawing.Point(6, 112)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB2.Size = New System.Drawing.Size(688, 75)
        Me.GRB2.TabIndex = 1
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "الموقع الجديد"
        '
        'LblMToLevel
        '
        Me.LblMToLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.LblMToLevel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMToLevel.Location = New System.Drawing.Point(7, 43)
        Me.LblMToLevel.Name = "LblMToLevel"
        Me.LblMToLevel.Size = New System.Drawing.Size(37, 20)
        Me.LblMToLevel.TabIndex = 70
        Me.LblMToLevel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.PeachPuff
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(51, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 20)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "حساب رئيسي"
        '
        'CmbMovTo
        '
        Me.CmbMovTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.CmbMovTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMovTo.ForeColor = System.Drawing.Color.Black
        Me.CmbMovTo.FormattingEnabled = True
        Me.CmbMovTo.Location = New System.Drawing.Point(141, 18)
        Me.CmbMovTo.Name = "CmbMovTo"
        Me.CmbMovTo.Size = New System.Drawing.Size(405, 22)
        Me.CmbMovTo.TabIndex = 68
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(552, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "الموقع الجديد "
        '
        'TxtMToAccName
        '
        Me.TxtMToAccName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtMToAccName.Location = New System.Drawing.Point(49, 41)
        Me.TxtMToAccName.Name = "TxtMToAccName"
        Me.TxtMToAccName.Size = New System.Drawing.Size(372, 24)
        Me.TxtMToAccName.TabIndex = 64
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(552, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "رقم/اسم الحساب"
        '
        'TxtMToAccno
        '
        Me.TxtMToAccno.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtMToAccno.Location = New System.Drawing.Point(423, 41)
        Me.TxtMToAccno.Name = "TxtMToAccno"
        Me.TxtMToAccno.Size = New System.Drawing.Size(123, 24)
        Me.TxtMToAccno.TabIndex = 63
        '
        'B4
        '
        Me.B4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.B4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B4.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.B4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B4.Location = New System.Drawing.Point(5, 201)
        Me.B4.Margin = New System.Windows.Forms.Padding(25, 1, 0, 3)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(105, 28)
        Me.B4.TabIndex = 12
        Me.B4.Text = "تجاهل"
        Me.B4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.B4.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(113, 201)
        Me.Button1.Margin = New System.Windows.Forms.Padding(25, 1, 0, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(142, 28)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "نقل الحساب"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TxtMToAcctype0
        '
        Me.TxtMToAcctype0.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtMToAcctype0.Location = New System.Drawing.Point(280, 201)
        Me.TxtMToAcctype0.Name = "TxtMToAcctype0"
        Me.TxtMToAcctype0.Size = New System.Drawing.Size(20, 24)
        Me.TxtMToAcctype0.TabIndex = 71
        Me.TxtMToAcctype0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtMToAcctype0.Visible = False
        '
        'TxtMToAcctype
        '
        Me.TxtMToAcctype.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtMToAcctype.Location = New System.Drawing.Point(306, 201)
        Me.TxtMToAcctype.Name = "TxtMToAcctype"
        Me.TxtMToAcctype.Size = New System.Drawing.Size(20, 24)
        Me.TxtMToAcctype.TabIndex = 72
        Me.TxtMToAcctype.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtMToAcctype.Visible = False
        '
        'Form17
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(692, 229)
        Me.Controls.Add(Me.TxtMToAcctype)
        Me.Controls.Add(Me.TxtMToAcctype0)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.B4)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GRB1)
        Me.Name = "Form17"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "Form17"
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents MAccAddress As System.Windows.Forms.TextBox
    Friend WithEvents MAccName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents MAccNo As System.Windows.Forms.TextBox
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtMToAccName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtMToAccno As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbMovTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents B4 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents MRdGeneal As System.Windows.Forms.RadioButton
    Friend WithEvents MRdIndividual As System.Windows.Forms.RadioButton
    Friend WithEvents LblMToLevel As System.Windows.Forms.Label
    Friend WithEvents TxtMToAcctype0 As System.Windows.Forms.TextBox
    Friend WithEvents TxtMToAcctype As System.Windows.Forms.TextBox
    Friend WithEvents TxtAccCr As System.Windows.Forms.TextBox
    Friend WithEvents TxtAccDb As System.Windows.Forms.TextBox
    Friend WithEvents TxtAccOldCr As System.Windows.Forms.TextBox
    Friend WithEvents TxtAccOldDB As System.Windows.Forms.TextBox
    Friend WithEvents TxtParAccNo As System.Windows.Forms.TextBox
End Class
