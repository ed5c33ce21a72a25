<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form31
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
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.LblUser = New System.Windows.Forms.Label()
        Me.CmbUser = New System.Windows.Forms.ComboBox()
        Me.BtnEnter = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lbl1
        '
        Me.Lbl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl1.ForeColor = System.Drawing.Color.Navy
        Me.Lbl1.Location = New System.Drawing.Point(0, 0)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(320, 40)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.Text = "تسجيل الدخول .. Log in"
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblUser
        '
        Me.LblUser.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LblUser.Location = New System.Drawing.Point(190, 52)
        Me.LblUser.Name = "LblUser"
        Me.LblUser.Size = New System.Drawing.Size(120, 21)
        Me.LblUser.TabIndex = 1
        Me.LblUser.Text = "المستخدم .. User"
        Me.LblUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbUser
        '
        Me.CmbUser.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbUser.Location = New System.Drawing.Point(10, 52)
        Me.CmbUser.Name = "CmbUser"
        Me.CmbUser.Size = New System.Drawing.Size(175, 21)
        Me.CmbUser.TabIndex = 2
        '
        'BtnEnter
        '
        Me.BtnEnter.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnEnter.Location = New System.Drawing.Point(110, 88)
        Me.BtnEnter.Name = "BtnEnter"
        Me.BtnEnter.Size = New System.Drawing.Size(100, 27)
        Me.BtnEnter.TabIndex = 3
        Me.BtnEnter.Text = "دخول .. Enter"
        Me.BtnEnter.UseVisualStyleBackColor = True
        '
        'Form31
        '
        Me.AcceptButton = Me.BtnEnter
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 125)
        Me.Controls.Add(Me.BtnEnter)
        Me.Controls.Add(Me.CmbUser)
        Me.Controls.Add(Me.LblUser)
        Me.Controls.Add(Me.Lbl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ControlBox = False
        Me.Name = "Form31"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تسجيل الدخول .. Log in"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents LblUser As System.Windows.Forms.Label
    Friend WithEvents CmbUser As System.Windows.Forms.ComboBox
    Friend WithEvents BtnEnter As System.Windows.Forms.Button
End Class
