<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form19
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
        Me.CmbList = New System.Windows.Forms.ComboBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(330, 15)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(85, 20)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.Text = "القائمة"
        '
        'CmbList
        '
        Me.CmbList.Location = New System.Drawing.Point(120, 12)
        Me.CmbList.Name = "CmbList"
        Me.CmbList.Size = New System.Drawing.Size(200, 21)
        Me.CmbList.TabIndex = 1
        Me.CmbList.FormattingEnabled = True
        Me.CmbList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(12, 45)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(406, 320)
        Me.DGV1.TabIndex = 2
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(230, 375)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 32)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.BtnSave.Text = "حفظ"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(120, 375)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 32)
        Me.BtnExit.TabIndex = 4
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Text = "خروج"
        '
        'Form19
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 420)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.CmbList)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "Form19"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "القوائم المنسدله"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents CmbList As System.Windows.Forms.ComboBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
