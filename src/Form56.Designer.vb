<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form56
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
        Me.CmbFromBrn = New System.Windows.Forms.ComboBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.CmbToBrn = New System.Windows.Forms.ComboBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.MskTO = New System.Windows.Forms.MaskedTextBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.BtnExe = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(340, 18)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(120, 20)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.Text = "من الفرع"
        '
        'CmbFromBrn
        '
        Me.CmbFromBrn.Location = New System.Drawing.Point(130, 15)
        Me.CmbFromBrn.Name = "CmbFromBrn"
        Me.CmbFromBrn.Size = New System.Drawing.Size(200, 21)
        Me.CmbFromBrn.TabIndex = 1
        Me.CmbFromBrn.FormattingEnabled = True
        Me.CmbFromBrn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(340, 50)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(120, 20)
        Me.Lbl2.TabIndex = 2
        Me.Lbl2.Text = "الي الفرع"
        '
        'CmbToBrn
        '
        Me.CmbToBrn.Location = New System.Drawing.Point(130, 47)
        Me.CmbToBrn.Name = "CmbToBrn"
        Me.CmbToBrn.Size = New System.Drawing.Size(200, 21)
        Me.CmbToBrn.TabIndex = 3
        Me.CmbToBrn.FormattingEnabled = True
        Me.CmbToBrn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Lbl3
        '
        Me.Lbl3.Location = New System.Drawing.Point(340, 82)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(120, 20)
        Me.Lbl3.TabIndex = 4
        Me.Lbl3.Text = "الارصدة حتى تاريخ"
        '
        'MskTO
        '
        Me.MskTO.Location = New System.Drawing.Point(230, 79)
        Me.MskTO.Name = "MskTO"
        Me.MskTO.Size = New System.Drawing.Size(100, 22)
        Me.MskTO.TabIndex = 5
        Me.MskTO.Mask = "00/00/0000"
        '
        'LblInfo
        '
        Me.LblInfo.Location = New System.Drawing.Point(15, 112)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(440, 38)
        Me.LblInfo.TabIndex = 6
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(15, 155)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(440, 18)
        Me.Prg1.TabIndex = 7
        '
        'BtnExe
        '
        Me.BtnExe.Location = New System.Drawing.Point(250, 190)
        Me.BtnExe.Name = "BtnExe"
        Me.BtnExe.Size = New System.Drawing.Size(100, 34)
        Me.BtnExe.TabIndex = 8
        Me.BtnExe.UseVisualStyleBackColor = True
        Me.BtnExe.Text = "تنفيذ"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(130, 190)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 34)
        Me.BtnExit.TabIndex = 9
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Text = "خروج"
        '
        'Form56
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 260)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.CmbFromBrn)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.CmbToBrn)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.MskTO)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.Prg1)
        Me.Controls.Add(Me.BtnExe)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "Form56"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ترحيل الارصدة"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents CmbFromBrn As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents CmbToBrn As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents MskTO As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnExe As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
