<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class prog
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
        Me.L1 = New System.Windows.Forms.Label
        Me.L2 = New System.Windows.Forms.Label
        Me.Prg1 = New System.Windows.Forms.ProgressBar
        Me.L3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'L1
        '
        Me.L1.AutoSize = True
        Me.L1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L1.Location = New System.Drawing.Point(12, 9)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(23, 16)
        Me.L1.TabIndex = 0
        Me.L1.Text = "L1"
        '
        'L2
        '
        Me.L2.AutoSize = True
        Me.L2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L2.Location = New System.Drawing.Point(12, 29)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(23, 16)
        Me.L2.TabIndex = 1
        Me.L2.Text = "L2"
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(6, 50)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(499, 16)
        Me.Prg1.TabIndex = 2
        '
        'L3
        '
        Me.L3.AutoSize = True
        Me.L3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L3.Location = New System.Drawing.Point(526, 49)
        Me.L3.Name = "L3"
        Me.L3.Size = New System.Drawing.Size(23, 16)
        Me.L3.TabIndex = 3
        Me.L3.Text = "L3"
        '
        'prog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(569, 84)
        Me.Controls.Add(Me.L3)
        Me.Controls.Add(Me.Prg1)
        Me.Controls.Add(Me.L2)
        Me.Controls.Add(Me.L1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "prog"
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "prog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents L2 As System.Windows.Forms.Label
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents L3 As System.Windows.Forms.Label
End Class
