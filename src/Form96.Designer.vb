<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form96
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
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.TxtBakPath = New System.Windows.Forms.TextBox()
        Me.BtnBrowse = New System.Windows.Forms.Button()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.LblLastBkp = New System.Windows.Forms.Label()
        Me.BtnBakUp = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TPrg1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.TlSp1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FBD1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GRB1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.Lbl1)
        Me.GRB1.Controls.Add(Me.TxtBakPath)
        Me.GRB1.Controls.Add(Me.BtnBrowse)
        Me.GRB1.Controls.Add(Me.Lbl2)
        Me.GRB1.Controls.Add(Me.LblLastBkp)
        Me.GRB1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB1.Location = New System.Drawing.Point(8, 8)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(470, 92)
        Me.GRB1.TabIndex = 0
        Me.GRB1.TabStop = False
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(352, 24)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(110, 20)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.Text = "مسار النسخ الاحتياطي"
        '
        'TxtBakPath
        '
        Me.TxtBakPath.Location = New System.Drawing.Point(44, 22)
        Me.TxtBakPath.Name = "TxtBakPath"
        Me.TxtBakPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtBakPath.Size = New System.Drawing.Size(302, 22)
        Me.TxtBakPath.TabIndex = 1
        '
        'BtnBrowse
        '
        Me.BtnBrowse.Location = New System.Drawing.Point(8, 21)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(32, 24)
        Me.BtnBrowse.TabIndex = 2
        Me.BtnBrowse.Text = "..."
        Me.BtnBrowse.UseVisualStyleBackColor = True
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(352, 58)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(110, 20)
        Me.Lbl2.TabIndex = 3
        Me.Lbl2.Text = "اخر نسخة احتياطية"
        '
        'LblLastBkp
        '
        Me.LblLastBkp.Location = New System.Drawing.Point(44, 58)
        Me.LblLastBkp.Name = "LblLastBkp"
        Me.LblLastBkp.Size = New System.Drawing.Size(302, 20)
        Me.LblLastBkp.TabIndex = 4
        '
        'BtnBakUp
        '
        Me.BtnBakUp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnBakUp.Location = New System.Drawing.Point(262, 108)
        Me.BtnBakUp.Name = "BtnBakUp"
        Me.BtnBakUp.Size = New System.Drawing.Size(216, 30)
        Me.BtnBakUp.TabIndex = 1
        Me.BtnBakUp.Text = "تنفيذ النسخ الاحتياطي"
        Me.BtnBakUp.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit.Location = New System.Drawing.Point(8, 108)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(120, 30)
        Me.BtnExit.TabIndex = 2
        Me.BtnExit.Text = "خـــروج"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TPrg1, Me.TlSp1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 148)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(486, 22)
        Me.StatusStrip1.TabIndex = 3
        '
        'TPrg1
        '
        Me.TPrg1.Name = "TPrg1"
        Me.TPrg1.Size = New System.Drawing.Size(150, 16)
        Me.TPrg1.Visible = False
        '
        'TlSp1
        '
        Me.TlSp1.Name = "TlSp1"
        Me.TlSp1.Size = New System.Drawing.Size(0, 17)
        '
        'Form96
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(486, 170)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.BtnBakUp)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form96"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "النسخ الاحتياطي"
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents TxtBakPath As System.Windows.Forms.TextBox
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents LblLastBkp As System.Windows.Forms.Label
    Friend WithEvents BtnBakUp As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TPrg1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TlSp1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FBD1 As System.Windows.Forms.FolderBrowserDialog
End Class
