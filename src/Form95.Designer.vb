<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form95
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
        Me.TxtSelectXlsFile = New System.Windows.Forms.TextBox()
        Me.BtnSelectXlsFile = New System.Windows.Forms.Button()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TxtItmParNo = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.BtnRead = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnExt = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(640, 15)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(110, 20)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.Text = "ملف الاكسل"
        '
        'TxtSelectXlsFile
        '
        Me.TxtSelectXlsFile.Location = New System.Drawing.Point(150, 12)
        Me.TxtSelectXlsFile.Name = "TxtSelectXlsFile"
        Me.TxtSelectXlsFile.Size = New System.Drawing.Size(480, 22)
        Me.TxtSelectXlsFile.TabIndex = 1
        '
        'BtnSelectXlsFile
        '
        Me.BtnSelectXlsFile.Location = New System.Drawing.Point(100, 11)
        Me.BtnSelectXlsFile.Name = "BtnSelectXlsFile"
        Me.BtnSelectXlsFile.Size = New System.Drawing.Size(45, 24)
        Me.BtnSelectXlsFile.TabIndex = 2
        Me.BtnSelectXlsFile.UseVisualStyleBackColor = True
        Me.BtnSelectXlsFile.Text = "..."
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(640, 45)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(110, 20)
        Me.Lbl2.TabIndex = 3
        Me.Lbl2.Text = "الصنف الاب"
        '
        'TxtItmParNo
        '
        Me.TxtItmParNo.Location = New System.Drawing.Point(530, 42)
        Me.TxtItmParNo.Name = "TxtItmParNo"
        Me.TxtItmParNo.Size = New System.Drawing.Size(100, 22)
        Me.TxtItmParNo.TabIndex = 4
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(12, 75)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(736, 350)
        Me.DGV1.TabIndex = 5
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        '
        'LblInfo
        '
        Me.LblInfo.Location = New System.Drawing.Point(12, 432)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(736, 20)
        Me.LblInfo.TabIndex = 6
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(12, 455)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(736, 16)
        Me.Prg1.TabIndex = 7
        '
        'BtnRead
        '
        Me.BtnRead.Location = New System.Drawing.Point(520, 478)
        Me.BtnRead.Name = "BtnRead"
        Me.BtnRead.Size = New System.Drawing.Size(110, 34)
        Me.BtnRead.TabIndex = 8
        Me.BtnRead.UseVisualStyleBackColor = True
        Me.BtnRead.Text = "قراءة الملف"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(400, 478)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(110, 34)
        Me.BtnSave.TabIndex = 9
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.BtnSave.Text = "حفظ"
        '
        'BtnExt
        '
        Me.BtnExt.Location = New System.Drawing.Point(280, 478)
        Me.BtnExt.Name = "BtnExt"
        Me.BtnExt.Size = New System.Drawing.Size(110, 34)
        Me.BtnExt.TabIndex = 10
        Me.BtnExt.UseVisualStyleBackColor = True
        Me.BtnExt.Text = "خروج"
        '
        'OpenFileDialog1
        '
        '
        'Form95
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 520)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.TxtSelectXlsFile)
        Me.Controls.Add(Me.BtnSelectXlsFile)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.TxtItmParNo)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.Prg1)
        Me.Controls.Add(Me.BtnRead)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnExt)
        Me.Name = "Form95"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "استيراد الاصناف من الاكسل"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents TxtSelectXlsFile As System.Windows.Forms.TextBox
    Friend WithEvents BtnSelectXlsFile As System.Windows.Forms.Button
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents TxtItmParNo As System.Windows.Forms.TextBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnRead As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnExt As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
