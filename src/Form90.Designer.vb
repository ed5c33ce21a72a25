<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form90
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
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.TxtDbAccNo = New System.Windows.Forms.TextBox()
        Me.CmbDbAcc = New System.Windows.Forms.ComboBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TxtCrAccNo = New System.Windows.Forms.TextBox()
        Me.CmbCrAcc = New System.Windows.Forms.ComboBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.TxtAmount = New System.Windows.Forms.TextBox()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.TxtMonths = New System.Windows.Forms.TextBox()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.TxtRemark = New System.Windows.Forms.TextBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(440, 15)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(110, 20)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.Text = "الحساب المدين"
        '
        'TxtDbAccNo
        '
        Me.TxtDbAccNo.Location = New System.Drawing.Point(340, 12)
        Me.TxtDbAccNo.Name = "TxtDbAccNo"
        Me.TxtDbAccNo.Size = New System.Drawing.Size(90, 22)
        Me.TxtDbAccNo.TabIndex = 1
        '
        'CmbDbAcc
        '
        Me.CmbDbAcc.Location = New System.Drawing.Point(55, 12)
        Me.CmbDbAcc.Name = "CmbDbAcc"
        Me.CmbDbAcc.Size = New System.Drawing.Size(280, 21)
        Me.CmbDbAcc.TabIndex = 2
        Me.CmbDbAcc.FormattingEnabled = True
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(440, 50)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(110, 20)
        Me.Lbl2.TabIndex = 3
        Me.Lbl2.Text = "الحساب الدائن"
        '
        'TxtCrAccNo
        '
        Me.TxtCrAccNo.Location = New System.Drawing.Point(340, 47)
        Me.TxtCrAccNo.Name = "TxtCrAccNo"
        Me.TxtCrAccNo.Size = New System.Drawing.Size(90, 22)
        Me.TxtCrAccNo.TabIndex = 4
        '
        'CmbCrAcc
        '
        Me.CmbCrAcc.Location = New System.Drawing.Point(55, 47)
        Me.CmbCrAcc.Name = "CmbCrAcc"
        Me.CmbCrAcc.Size = New System.Drawing.Size(280, 21)
        Me.CmbCrAcc.TabIndex = 5
        Me.CmbCrAcc.FormattingEnabled = True
        '
        'Lbl3
        '
        Me.Lbl3.Location = New System.Drawing.Point(440, 85)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(110, 20)
        Me.Lbl3.TabIndex = 6
        Me.Lbl3.Text = "المبلغ الاجمالي"
        '
        'TxtAmount
        '
        Me.TxtAmount.Location = New System.Drawing.Point(340, 82)
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.Size = New System.Drawing.Size(90, 22)
        Me.TxtAmount.TabIndex = 7
        '
        'Lbl4
        '
        Me.Lbl4.Location = New System.Drawing.Point(440, 115)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.Size = New System.Drawing.Size(110, 20)
        Me.Lbl4.TabIndex = 8
        Me.Lbl4.Text = "عدد الاشهر"
        '
        'TxtMonths
        '
        Me.TxtMonths.Location = New System.Drawing.Point(340, 112)
        Me.TxtMonths.Name = "TxtMonths"
        Me.TxtMonths.Size = New System.Drawing.Size(90, 22)
        Me.TxtMonths.TabIndex = 9
        Me.TxtMonths.Text = "12"
        '
        'Lbl5
        '
        Me.Lbl5.Location = New System.Drawing.Point(440, 145)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(110, 20)
        Me.Lbl5.TabIndex = 10
        Me.Lbl5.Text = "تاريخ البداية"
        '
        'MskFDATE
        '
        Me.MskFDATE.Location = New System.Drawing.Point(340, 142)
        Me.MskFDATE.Name = "MskFDATE"
        Me.MskFDATE.Size = New System.Drawing.Size(90, 22)
        Me.MskFDATE.TabIndex = 11
        Me.MskFDATE.Mask = "00/00/0000"
        '
        'Lbl6
        '
        Me.Lbl6.Location = New System.Drawing.Point(440, 175)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.Size = New System.Drawing.Size(110, 20)
        Me.Lbl6.TabIndex = 12
        Me.Lbl6.Text = "البيان"
        '
        'TxtRemark
        '
        Me.TxtRemark.Location = New System.Drawing.Point(100, 172)
        Me.TxtRemark.Name = "TxtRemark"
        Me.TxtRemark.Size = New System.Drawing.Size(330, 22)
        Me.TxtRemark.TabIndex = 13
        '
        'LblInfo
        '
        Me.LblInfo.Location = New System.Drawing.Point(55, 205)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(495, 40)
        Me.LblInfo.TabIndex = 14
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(330, 260)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 34)
        Me.BtnSave.TabIndex = 15
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.BtnSave.Text = "حفظ"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(210, 260)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 34)
        Me.BtnExit.TabIndex = 16
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Text = "خروج"
        '
        'Form90
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 330)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.TxtDbAccNo)
        Me.Controls.Add(Me.CmbDbAcc)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.TxtCrAccNo)
        Me.Controls.Add(Me.CmbCrAcc)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.TxtAmount)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.TxtMonths)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.MskFDATE)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.TxtRemark)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "Form90"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "اعداد قيود الاستحقاق"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents TxtDbAccNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbDbAcc As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents TxtCrAccNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbCrAcc As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents TxtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents TxtMonths As System.Windows.Forms.TextBox
    Friend WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents MskFDATE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Lbl6 As System.Windows.Forms.Label
    Friend WithEvents TxtRemark As System.Windows.Forms.TextBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
