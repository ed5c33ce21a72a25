<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form63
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
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.ChkAllLocs = New System.Windows.Forms.CheckBox()
        Me.ChkZero = New System.Windows.Forms.CheckBox()
        Me.ChkCond = New System.Windows.Forms.CheckBox()
        Me.TxtSqlCond = New System.Windows.Forms.TextBox()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.BtnExe = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GRB3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GRB3
        '
        Me.GRB3.Location = New System.Drawing.Point(15, 10)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.Size = New System.Drawing.Size(440, 130)
        Me.GRB3.TabIndex = 0
        Me.GRB3.Text = "المستودعات"
        '
        'ChkAllLocs
        '
        Me.ChkAllLocs.Location = New System.Drawing.Point(330, 145)
        Me.ChkAllLocs.Name = "ChkAllLocs"
        Me.ChkAllLocs.Size = New System.Drawing.Size(125, 22)
        Me.ChkAllLocs.TabIndex = 1
        Me.ChkAllLocs.UseVisualStyleBackColor = True
        Me.ChkAllLocs.Text = "كل المستودعات"
        '
        'ChkZero
        '
        Me.ChkZero.Location = New System.Drawing.Point(150, 145)
        Me.ChkZero.Name = "ChkZero"
        Me.ChkZero.Size = New System.Drawing.Size(170, 22)
        Me.ChkZero.TabIndex = 2
        Me.ChkZero.UseVisualStyleBackColor = True
        Me.ChkZero.Text = "اظهار الاصناف بدون رصيد"
        '
        'ChkCond
        '
        Me.ChkCond.Location = New System.Drawing.Point(330, 175)
        Me.ChkCond.Name = "ChkCond"
        Me.ChkCond.Size = New System.Drawing.Size(125, 22)
        Me.ChkCond.TabIndex = 3
        Me.ChkCond.UseVisualStyleBackColor = True
        Me.ChkCond.Text = "شرط اضافي"
        '
        'TxtSqlCond
        '
        Me.TxtSqlCond.Location = New System.Drawing.Point(15, 175)
        Me.TxtSqlCond.Name = "TxtSqlCond"
        Me.TxtSqlCond.Size = New System.Drawing.Size(305, 22)
        Me.TxtSqlCond.TabIndex = 4
        Me.TxtSqlCond.Enabled = False
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(15, 210)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(440, 18)
        Me.Prg1.TabIndex = 5
        '
        'BtnExe
        '
        Me.BtnExe.Location = New System.Drawing.Point(250, 245)
        Me.BtnExe.Name = "BtnExe"
        Me.BtnExe.Size = New System.Drawing.Size(100, 34)
        Me.BtnExe.TabIndex = 6
        Me.BtnExe.UseVisualStyleBackColor = True
        Me.BtnExe.Text = "تنفيذ"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(130, 245)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 34)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Text = "خروج"
        '
        'Form63
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 330)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.ChkAllLocs)
        Me.Controls.Add(Me.ChkZero)
        Me.Controls.Add(Me.ChkCond)
        Me.Controls.Add(Me.TxtSqlCond)
        Me.Controls.Add(Me.Prg1)
        Me.Controls.Add(Me.BtnExe)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "Form63"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "جــرد البضــاعة"
        Me.GRB3.ResumeLayout(False)
        Me.GRB3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GRB3 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkAllLocs As System.Windows.Forms.CheckBox
    Friend WithEvents ChkZero As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCond As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSqlCond As System.Windows.Forms.TextBox
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnExe As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
