<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form47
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
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.C1 = New System.Windows.Forms.ComboBox()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.LblDbTot = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.LblCrTot = New System.Windows.Forms.Label()
        Me.BtnAccSearch = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(12, 12)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(676, 380)
        Me.DGV1.TabIndex = 0
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        '
        'C1
        '
        Me.C1.Location = New System.Drawing.Point(12, 400)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(200, 21)
        Me.C1.TabIndex = 1
        Me.C1.FormattingEnabled = True
        Me.C1.Visible = False
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(560, 405)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(120, 20)
        Me.Lbl1.TabIndex = 2
        Me.Lbl1.Text = "اجمالي المدين"
        '
        'LblDbTot
        '
        Me.LblDbTot.Location = New System.Drawing.Point(450, 405)
        Me.LblDbTot.Name = "LblDbTot"
        Me.LblDbTot.Size = New System.Drawing.Size(105, 20)
        Me.LblDbTot.TabIndex = 3
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(330, 405)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(115, 20)
        Me.Lbl2.TabIndex = 4
        Me.Lbl2.Text = "اجمالي الدائن"
        '
        'LblCrTot
        '
        Me.LblCrTot.Location = New System.Drawing.Point(220, 405)
        Me.LblCrTot.Name = "LblCrTot"
        Me.LblCrTot.Size = New System.Drawing.Size(105, 20)
        Me.LblCrTot.TabIndex = 5
        '
        'BtnAccSearch
        '
        Me.BtnAccSearch.Location = New System.Drawing.Point(560, 440)
        Me.BtnAccSearch.Name = "BtnAccSearch"
        Me.BtnAccSearch.Size = New System.Drawing.Size(120, 34)
        Me.BtnAccSearch.TabIndex = 6
        Me.BtnAccSearch.UseVisualStyleBackColor = True
        Me.BtnAccSearch.Text = "بحث حساب"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(430, 440)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(120, 34)
        Me.BtnSave.TabIndex = 7
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.BtnSave.Text = "حفظ"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(300, 440)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(120, 34)
        Me.BtnExit.TabIndex = 8
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Text = "خروج"
        '
        'Form47
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 500)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.C1)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.LblDbTot)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.LblCrTot)
        Me.Controls.Add(Me.BtnAccSearch)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "Form47"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "القيد الافتتاحي"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents C1 As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents LblDbTot As System.Windows.Forms.Label
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents LblCrTot As System.Windows.Forms.Label
    Friend WithEvents BtnAccSearch As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
