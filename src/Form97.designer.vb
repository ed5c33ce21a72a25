<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form97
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form97))
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TxtSelectXlsFile = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnSelectXlsFile = New System.Windows.Forms.Button()
        Me.BtnExt = New System.Windows.Forms.Button()
        Me.BtnExcel = New System.Windows.Forms.Button()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(4, 117)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(943, 340)
        Me.DGV1.TabIndex = 18
        '
        'TxtSelectXlsFile
        '
        Me.TxtSelectXlsFile.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.TxtSelectXlsFile.Location = New System.Drawing.Point(4, 3)
        Me.TxtSelectXlsFile.Name = "TxtSelectXlsFile"
        Me.TxtSelectXlsFile.Size = New System.Drawing.Size(758, 28)
        Me.TxtSelectXlsFile.TabIndex = 16
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'LblInfo
        '
        Me.LblInfo.Location = New System.Drawing.Point(4, 95)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(909, 19)
        Me.LblInfo.TabIndex = 25
        Me.LblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(3, 71)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(944, 21)
        Me.Prg1.TabIndex = 22
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.Location = New System.Drawing.Point(141, 491)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(292, 32)
        Me.BtnSave.TabIndex = 21
        Me.BtnSave.Text = "حفظ "
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(763, 38)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(184, 30)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "قراءة البيانات "
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'BtnSelectXlsFile
        '
        Me.BtnSelectXlsFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnSelectXlsFile.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnSelectXlsFile.Image = CType(resources.GetObject("BtnSelectXlsFile.Image"), System.Drawing.Image)
        Me.BtnSelectXlsFile.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSelectXlsFile.Location = New System.Drawing.Point(763, 2)
        Me.BtnSelectXlsFile.Name = "BtnSelectXlsFile"
        Me.BtnSelectXlsFile.Size = New System.Drawing.Size(184, 30)
        Me.BtnSelectXlsFile.TabIndex = 15
        Me.BtnSelectXlsFile.Text = "اختيار ملف الاكسل "
        Me.BtnSelectXlsFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSelectXlsFile.UseVisualStyleBackColor = False
        '
        'BtnExt
        '
        Me.BtnExt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnExt.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExt.Image = CType(resources.GetObject("BtnExt.Image"), System.Drawing.Image)
        Me.BtnExt.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExt.Location = New System.Drawing.Point(4, 491)
        Me.BtnExt.Name = "BtnExt"
        Me.BtnExt.Size = New System.Drawing.Size(131, 32)
        Me.BtnExt.TabIndex = 26
        Me.BtnExt.Text = "خــــــروج"
        Me.BtnExt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExt.UseVisualStyleBackColor = False
        '
        'BtnExcel
        '
        Me.BtnExcel.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExcel.Image = CType(resources.GetObject("BtnExcel.Image"), System.Drawing.Image)
        Me.BtnExcel.Location = New System.Drawing.Point(915, 487)
        Me.BtnExcel.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnExcel.Name = "BtnExcel"
        Me.BtnExcel.Size = New System.Drawing.Size(32, 40)
        Me.BtnExcel.TabIndex = 27
        Me.BtnExcel.UseVisualStyleBackColor = True
        '
        'Lbl1
        '
        Me.Lbl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl1.Location = New System.Drawing.Point(4, 459)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(943, 25)
        Me.Lbl1.TabIndex = 28
        Me.Lbl1.Text = "L1"
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(460, 491)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(292, 32)
        Me.Button2.TabIndex = 29
        Me.Button2.Text = "حفظ "
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Form97
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(951, 532)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.BtnExcel)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TxtSelectXlsFile)
        Me.Controls.Add(Me.BtnSelectXlsFile)
        Me.Controls.Add(Me.BtnExt)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.Prg1)
        Me.Name = "Form97"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Form97"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TxtSelectXlsFile As System.Windows.Forms.TextBox
    Friend WithEvents BtnSelectXlsFile As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnExt As System.Windows.Forms.Button
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnExcel As System.Windows.Forms.Button
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button

End Class
