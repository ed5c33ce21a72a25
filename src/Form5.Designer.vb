<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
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
        Me.CmbUser = New System.Windows.Forms.ComboBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.MskFrom = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.MskTo = New System.Windows.Forms.MaskedTextBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GRB1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.Lbl1)
        Me.GRB1.Controls.Add(Me.CmbUser)
        Me.GRB1.Controls.Add(Me.Lbl2)
        Me.GRB1.Controls.Add(Me.MskFrom)
        Me.GRB1.Controls.Add(Me.Lbl3)
        Me.GRB1.Controls.Add(Me.MskTo)
        Me.GRB1.Controls.Add(Me.BtnShow)
        Me.GRB1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB1.Location = New System.Drawing.Point(6, 2)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(780, 52)
        Me.GRB1.TabIndex = 0
        Me.GRB1.TabStop = False
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(700, 22)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(72, 18)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.Text = "المستخدم"
        '
        'CmbUser
        '
        Me.CmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUser.FormattingEnabled = True
        Me.CmbUser.Location = New System.Drawing.Point(530, 19)
        Me.CmbUser.Name = "CmbUser"
        Me.CmbUser.Size = New System.Drawing.Size(164, 22)
        Me.CmbUser.TabIndex = 1
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(470, 22)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(54, 18)
        Me.Lbl2.TabIndex = 2
        Me.Lbl2.Text = "من"
        '
        'MskFrom
        '
        Me.MskFrom.Location = New System.Drawing.Point(374, 19)
        Me.MskFrom.Mask = "00/00/0000"
        Me.MskFrom.Name = "MskFrom"
        Me.MskFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskFrom.Size = New System.Drawing.Size(90, 22)
        Me.MskFrom.TabIndex = 3
        Me.MskFrom.ValidatingType = GetType(Date)
        '
        'Lbl3
        '
        Me.Lbl3.Location = New System.Drawing.Point(316, 22)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(52, 18)
        Me.Lbl3.TabIndex = 4
        Me.Lbl3.Text = "الي"
        '
        'MskTo
        '
        Me.MskTo.Location = New System.Drawing.Point(220, 19)
        Me.MskTo.Mask = "00/00/0000"
        Me.MskTo.Name = "MskTo"
        Me.MskTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskTo.Size = New System.Drawing.Size(90, 22)
        Me.MskTo.TabIndex = 5
        Me.MskTo.ValidatingType = GetType(Date)
        '
        'BtnShow
        '
        Me.BtnShow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnShow.Location = New System.Drawing.Point(8, 16)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(140, 28)
        Me.BtnShow.TabIndex = 6
        Me.BtnShow.Text = "عرض"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(6, 60)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(780, 360)
        Me.DGV1.TabIndex = 1
        '
        'BtnExit
        '
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit.Location = New System.Drawing.Point(6, 426)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(120, 28)
        Me.BtnExit.TabIndex = 2
        Me.BtnExit.Text = "خـــروج"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 460)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.BtnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form5"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "الرقابه الادارية"
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents CmbUser As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents MskFrom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents MskTo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
