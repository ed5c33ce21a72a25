<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form36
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
        Me.Txtaccno = New System.Windows.Forms.TextBox()
        Me.Combaccname = New System.Windows.Forms.ComboBox()
        Me.BtnAcc = New System.Windows.Forms.Button()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TxtAssetCost = New System.Windows.Forms.TextBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.CmbDbAccNo1 = New System.Windows.Forms.TextBox()
        Me.CmbDbAccName1 = New System.Windows.Forms.ComboBox()
        Me.BtnDbAcc1 = New System.Windows.Forms.Button()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.TxtDbAmount1 = New System.Windows.Forms.TextBox()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.CmbDbAccNo2 = New System.Windows.Forms.TextBox()
        Me.CmbDbAccName2 = New System.Windows.Forms.ComboBox()
        Me.BtnDbAcc2 = New System.Windows.Forms.Button()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.TxtDbAmount2 = New System.Windows.Forms.TextBox()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.TxtPLAccNo = New System.Windows.Forms.TextBox()
        Me.CmbPLAccName = New System.Windows.Forms.ComboBox()
        Me.BtnPLAcc = New System.Windows.Forms.Button()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.TxtPLAmount = New System.Windows.Forms.TextBox()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.TxtRemark = New System.Windows.Forms.TextBox()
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
        Me.Lbl1.Text = "حساب الاصل"
        '
        'Txtaccno
        '
        Me.Txtaccno.Location = New System.Drawing.Point(340, 12)
        Me.Txtaccno.Name = "Txtaccno"
        Me.Txtaccno.Size = New System.Drawing.Size(90, 22)
        Me.Txtaccno.TabIndex = 1
        '
        'Combaccname
        '
        Me.Combaccname.Location = New System.Drawing.Point(100, 12)
        Me.Combaccname.Name = "Combaccname"
        Me.Combaccname.Size = New System.Drawing.Size(235, 21)
        Me.Combaccname.TabIndex = 2
        Me.Combaccname.FormattingEnabled = True
        '
        'BtnAcc
        '
        Me.BtnAcc.Location = New System.Drawing.Point(55, 11)
        Me.BtnAcc.Name = "BtnAcc"
        Me.BtnAcc.Size = New System.Drawing.Size(40, 24)
        Me.BtnAcc.TabIndex = 3
        Me.BtnAcc.UseVisualStyleBackColor = True
        Me.BtnAcc.Text = "..."
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(440, 45)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(110, 20)
        Me.Lbl2.TabIndex = 4
        Me.Lbl2.Text = "تكلفة الاصل"
        '
        'TxtAssetCost
        '
        Me.TxtAssetCost.Location = New System.Drawing.Point(340, 42)
        Me.TxtAssetCost.Name = "TxtAssetCost"
        Me.TxtAssetCost.Size = New System.Drawing.Size(90, 22)
        Me.TxtAssetCost.TabIndex = 5
        '
        'Lbl3
        '
        Me.Lbl3.Location = New System.Drawing.Point(440, 80)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(110, 20)
        Me.Lbl3.TabIndex = 6
        Me.Lbl3.Text = "مجمع الاهلاك"
        '
        'CmbDbAccNo1
        '
        Me.CmbDbAccNo1.Location = New System.Drawing.Point(340, 77)
        Me.CmbDbAccNo1.Name = "CmbDbAccNo1"
        Me.CmbDbAccNo1.Size = New System.Drawing.Size(90, 22)
        Me.CmbDbAccNo1.TabIndex = 7
        '
        'CmbDbAccName1
        '
        Me.CmbDbAccName1.Location = New System.Drawing.Point(100, 77)
        Me.CmbDbAccName1.Name = "CmbDbAccName1"
        Me.CmbDbAccName1.Size = New System.Drawing.Size(235, 21)
        Me.CmbDbAccName1.TabIndex = 8
        Me.CmbDbAccName1.FormattingEnabled = True
        '
        'BtnDbAcc1
        '
        Me.BtnDbAcc1.Location = New System.Drawing.Point(55, 76)
        Me.BtnDbAcc1.Name = "BtnDbAcc1"
        Me.BtnDbAcc1.Size = New System.Drawing.Size(40, 24)
        Me.BtnDbAcc1.TabIndex = 9
        Me.BtnDbAcc1.UseVisualStyleBackColor = True
        Me.BtnDbAcc1.Text = "..."
        '
        'Lbl4
        '
        Me.Lbl4.Location = New System.Drawing.Point(440, 105)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.Size = New System.Drawing.Size(110, 20)
        Me.Lbl4.TabIndex = 10
        Me.Lbl4.Text = "قيمة المجمع"
        '
        'TxtDbAmount1
        '
        Me.TxtDbAmount1.Location = New System.Drawing.Point(340, 102)
        Me.TxtDbAmount1.Name = "TxtDbAmount1"
        Me.TxtDbAmount1.Size = New System.Drawing.Size(90, 22)
        Me.TxtDbAmount1.TabIndex = 11
        '
        'Lbl5
        '
        Me.Lbl5.Location = New System.Drawing.Point(440, 140)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(110, 20)
        Me.Lbl5.TabIndex = 12
        Me.Lbl5.Text = "حساب المتحصل"
        '
        'CmbDbAccNo2
        '
        Me.CmbDbAccNo2.Location = New System.Drawing.Point(340, 137)
        Me.CmbDbAccNo2.Name = "CmbDbAccNo2"
        Me.CmbDbAccNo2.Size = New System.Drawing.Size(90, 22)
        Me.CmbDbAccNo2.TabIndex = 13
        '
        'CmbDbAccName2
        '
        Me.CmbDbAccName2.Location = New System.Drawing.Point(100, 137)
        Me.CmbDbAccName2.Name = "CmbDbAccName2"
        Me.CmbDbAccName2.Size = New System.Drawing.Size(235, 21)
        Me.CmbDbAccName2.TabIndex = 14
        Me.CmbDbAccName2.FormattingEnabled = True
        '
        'BtnDbAcc2
        '
        Me.BtnDbAcc2.Location = New System.Drawing.Point(55, 136)
        Me.BtnDbAcc2.Name = "BtnDbAcc2"
        Me.BtnDbAcc2.Size = New System.Drawing.Size(40, 24)
        Me.BtnDbAcc2.TabIndex = 15
        Me.BtnDbAcc2.UseVisualStyleBackColor = True
        Me.BtnDbAcc2.Text = "..."
        '
        'Lbl6
        '
        Me.Lbl6.Location = New System.Drawing.Point(440, 165)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.Size = New System.Drawing.Size(110, 20)
        Me.Lbl6.TabIndex = 16
        Me.Lbl6.Text = "المبلغ المتحصل"
        '
        'TxtDbAmount2
        '
        Me.TxtDbAmount2.Location = New System.Drawing.Point(340, 162)
        Me.TxtDbAmount2.Name = "TxtDbAmount2"
        Me.TxtDbAmount2.Size = New System.Drawing.Size(90, 22)
        Me.TxtDbAmount2.TabIndex = 17
        '
        'Lbl7
        '
        Me.Lbl7.Location = New System.Drawing.Point(440, 200)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.Size = New System.Drawing.Size(110, 20)
        Me.Lbl7.TabIndex = 18
        Me.Lbl7.Text = "حساب ارباح وخسائر"
        '
        'TxtPLAccNo
        '
        Me.TxtPLAccNo.Location = New System.Drawing.Point(340, 197)
        Me.TxtPLAccNo.Name = "TxtPLAccNo"
        Me.TxtPLAccNo.Size = New System.Drawing.Size(90, 22)
        Me.TxtPLAccNo.TabIndex = 19
        '
        'CmbPLAccName
        '
        Me.CmbPLAccName.Location = New System.Drawing.Point(100, 197)
        Me.CmbPLAccName.Name = "CmbPLAccName"
        Me.CmbPLAccName.Size = New System.Drawing.Size(235, 21)
        Me.CmbPLAccName.TabIndex = 20
        Me.CmbPLAccName.FormattingEnabled = True
        '
        'BtnPLAcc
        '
        Me.BtnPLAcc.Location = New System.Drawing.Point(55, 196)
        Me.BtnPLAcc.Name = "BtnPLAcc"
        Me.BtnPLAcc.Size = New System.Drawing.Size(40, 24)
        Me.BtnPLAcc.TabIndex = 21
        Me.BtnPLAcc.UseVisualStyleBackColor = True
        Me.BtnPLAcc.Text = "..."
        '
        'Lbl8
        '
        Me.Lbl8.Location = New System.Drawing.Point(440, 225)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.Size = New System.Drawing.Size(110, 20)
        Me.Lbl8.TabIndex = 22
        Me.Lbl8.Text = "ربح / خسارة"
        '
        'TxtPLAmount
        '
        Me.TxtPLAmount.Location = New System.Drawing.Point(340, 222)
        Me.TxtPLAmount.Name = "TxtPLAmount"
        Me.TxtPLAmount.Size = New System.Drawing.Size(90, 22)
        Me.TxtPLAmount.TabIndex = 23
        Me.TxtPLAmount.ReadOnly = True
        '
        'Lbl9
        '
        Me.Lbl9.Location = New System.Drawing.Point(440, 255)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.Size = New System.Drawing.Size(110, 20)
        Me.Lbl9.TabIndex = 24
        Me.Lbl9.Text = "التاريخ"
        '
        'MskFDATE
        '
        Me.MskFDATE.Location = New System.Drawing.Point(340, 252)
        Me.MskFDATE.Name = "MskFDATE"
        Me.MskFDATE.Size = New System.Drawing.Size(90, 22)
        Me.MskFDATE.TabIndex = 25
        Me.MskFDATE.Mask = "00/00/0000"
        '
        'Lbl10
        '
        Me.Lbl10.Location = New System.Drawing.Point(440, 285)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.Size = New System.Drawing.Size(110, 20)
        Me.Lbl10.TabIndex = 26
        Me.Lbl10.Text = "البيان"
        '
        'TxtRemark
        '
        Me.TxtRemark.Location = New System.Drawing.Point(100, 282)
        Me.TxtRemark.Name = "TxtRemark"
        Me.TxtRemark.Size = New System.Drawing.Size(330, 22)
        Me.TxtRemark.TabIndex = 27
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(330, 340)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 34)
        Me.BtnSave.TabIndex = 28
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.BtnSave.Text = "حفظ"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(210, 340)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 34)
        Me.BtnExit.TabIndex = 29
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Text = "خروج"
        '
        'Form36
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 400)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Txtaccno)
        Me.Controls.Add(Me.Combaccname)
        Me.Controls.Add(Me.BtnAcc)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.TxtAssetCost)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.CmbDbAccNo1)
        Me.Controls.Add(Me.CmbDbAccName1)
        Me.Controls.Add(Me.BtnDbAcc1)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.TxtDbAmount1)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.CmbDbAccNo2)
        Me.Controls.Add(Me.CmbDbAccName2)
        Me.Controls.Add(Me.BtnDbAcc2)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.TxtDbAmount2)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.TxtPLAccNo)
        Me.Controls.Add(Me.CmbPLAccName)
        Me.Controls.Add(Me.BtnPLAcc)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.TxtPLAmount)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.MskFDATE)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.TxtRemark)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "Form36"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "استبعاد الاصول"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Txtaccno As System.Windows.Forms.TextBox
    Friend WithEvents Combaccname As System.Windows.Forms.ComboBox
    Friend WithEvents BtnAcc As System.Windows.Forms.Button
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents TxtAssetCost As System.Windows.Forms.TextBox
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents CmbDbAccNo1 As System.Windows.Forms.TextBox
    Friend WithEvents CmbDbAccName1 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnDbAcc1 As System.Windows.Forms.Button
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents TxtDbAmount1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents CmbDbAccNo2 As System.Windows.Forms.TextBox
    Friend WithEvents CmbDbAccName2 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnDbAcc2 As System.Windows.Forms.Button
    Friend WithEvents Lbl6 As System.Windows.Forms.Label
    Friend WithEvents TxtDbAmount2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl7 As System.Windows.Forms.Label
    Friend WithEvents TxtPLAccNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbPLAccName As System.Windows.Forms.ComboBox
    Friend WithEvents BtnPLAcc As System.Windows.Forms.Button
    Friend WithEvents Lbl8 As System.Windows.Forms.Label
    Friend WithEvents TxtPLAmount As System.Windows.Forms.TextBox
    Friend WithEvents Lbl9 As System.Windows.Forms.Label
    Friend WithEvents MskFDATE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Lbl10 As System.Windows.Forms.Label
    Friend WithEvents TxtRemark As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
