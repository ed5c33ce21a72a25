<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form83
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
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.MskTO = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TxtDays = New System.Windows.Forms.TextBox()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.TxtYear = New System.Windows.Forms.TextBox()
        Me.ChkCond = New System.Windows.Forms.CheckBox()
        Me.TxtSqlCond = New System.Windows.Forms.TextBox()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.BtnExe = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GRB1.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.Lbl1)
        Me.GRB1.Controls.Add(Me.MskTO)
        Me.GRB1.Controls.Add(Me.Lbl2)
        Me.GRB1.Controls.Add(Me.TxtDays)
        Me.GRB1.Location = New System.Drawing.Point(15, 10)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(440, 90)
        Me.GRB1.TabIndex = 0
        Me.GRB1.Text = "اعمار الديون"
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(300, 25)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(130, 20)
        Me.Lbl1.TabIndex = 1
        Me.Lbl1.Text = "حتى تاريخ"
        '
        'MskTO
        '
        Me.MskTO.Location = New System.Drawing.Point(190, 22)
        Me.MskTO.Name = "MskTO"
        Me.MskTO.Size = New System.Drawing.Size(100, 22)
        Me.MskTO.TabIndex = 2
        Me.MskTO.Mask = "00/00/0000"
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(300, 58)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(130, 20)
        Me.Lbl2.TabIndex = 3
        Me.Lbl2.Text = "طول الفترة (يوم)"
        '
        'TxtDays
        '
        Me.TxtDays.Location = New System.Drawing.Point(190, 55)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Size = New System.Drawing.Size(100, 22)
        Me.TxtDays.TabIndex = 4
        Me.TxtDays.Text = "30"
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.Lbl3)
        Me.GRB2.Controls.Add(Me.TxtYear)
        Me.GRB2.Location = New System.Drawing.Point(15, 10)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(440, 90)
        Me.GRB2.TabIndex = 5
        Me.GRB2.Text = "الارصدة الشهرية"
        '
        'Lbl3
        '
        Me.Lbl3.Location = New System.Drawing.Point(300, 35)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(130, 20)
        Me.Lbl3.TabIndex = 6
        Me.Lbl3.Text = "السنة"
        '
        'TxtYear
        '
        Me.TxtYear.Location = New System.Drawing.Point(190, 32)
        Me.TxtYear.Name = "TxtYear"
        Me.TxtYear.Size = New System.Drawing.Size(100, 22)
        Me.TxtYear.TabIndex = 7
        '
        'ChkCond
        '
        Me.ChkCond.Location = New System.Drawing.Point(330, 110)
        Me.ChkCond.Name = "ChkCond"
        Me.ChkCond.Size = New System.Drawing.Size(125, 22)
        Me.ChkCond.TabIndex = 8
        Me.ChkCond.UseVisualStyleBackColor = True
        Me.ChkCond.Text = "شرط اضافي"
        '
        'TxtSqlCond
        '
        Me.TxtSqlCond.Location = New System.Drawing.Point(15, 110)
        Me.TxtSqlCond.Name = "TxtSqlCond"
        Me.TxtSqlCond.Size = New System.Drawing.Size(305, 22)
        Me.TxtSqlCond.TabIndex = 9
        Me.TxtSqlCond.Enabled = False
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(15, 145)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(440, 18)
        Me.Prg1.TabIndex = 10
        '
        'BtnExe
        '
        Me.BtnExe.Location = New System.Drawing.Point(250, 185)
        Me.BtnExe.Name = "BtnExe"
        Me.BtnExe.Size = New System.Drawing.Size(100, 34)
        Me.BtnExe.TabIndex = 11
        Me.BtnExe.UseVisualStyleBackColor = True
        Me.BtnExe.Text = "تنفيذ"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(130, 185)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 34)
        Me.BtnExit.TabIndex = 12
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Text = "خروج"
        '
        'Form83
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 300)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.ChkCond)
        Me.Controls.Add(Me.TxtSqlCond)
        Me.Controls.Add(Me.Prg1)
        Me.Controls.Add(Me.BtnExe)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "Form83"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تقرير اعمار الديون"
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents MskTO As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents TxtDays As System.Windows.Forms.TextBox
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents TxtYear As System.Windows.Forms.TextBox
    Friend WithEvents ChkCond As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSqlCond As System.Windows.Forms.TextBox
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnExe As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
