<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form53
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.GRB1 = New System.Windows.Forms.Panel()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnExcel = New System.Windows.Forms.Button()
        Me.BtnCols = New System.Windows.Forms.Button()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Lbl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl1.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl1.ForeColor = System.Drawing.Color.Navy
        Me.Lbl1.Location = New System.Drawing.Point(0, 0)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(884, 32)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.Location = New System.Drawing.Point(0, 32)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.Size = New System.Drawing.Size(884, 421)
        Me.DGV1.TabIndex = 1
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.BtnExit)
        Me.GRB1.Controls.Add(Me.BtnPrint)
        Me.GRB1.Controls.Add(Me.BtnExcel)
        Me.GRB1.Controls.Add(Me.BtnCols)
        Me.GRB1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GRB1.Location = New System.Drawing.Point(0, 453)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(884, 40)
        Me.GRB1.TabIndex = 2
        '
        'BtnExit
        '
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit.Location = New System.Drawing.Point(8, 6)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 28)
        Me.BtnExit.TabIndex = 5
        Me.BtnExit.Text = "خـــروج"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnPrint.Location = New System.Drawing.Point(114, 6)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(100, 28)
        Me.BtnPrint.TabIndex = 4
        Me.BtnPrint.Text = "طبــاعة"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'BtnExcel
        '
        Me.BtnExcel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExcel.Location = New System.Drawing.Point(220, 6)
        Me.BtnExcel.Name = "BtnExcel"
        Me.BtnExcel.Size = New System.Drawing.Size(110, 28)
        Me.BtnExcel.TabIndex = 3
        Me.BtnExcel.Text = "تصدير الي اكسل"
        Me.BtnExcel.UseVisualStyleBackColor = True
        '
        'BtnCols
        '
        Me.BtnCols.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCols.Location = New System.Drawing.Point(336, 6)
        Me.BtnCols.Name = "BtnCols"
        Me.BtnCols.Size = New System.Drawing.Size(140, 28)
        Me.BtnCols.TabIndex = 2
        Me.BtnCols.Text = "اظهار / اخفاء الاعمدة"
        Me.BtnCols.UseVisualStyleBackColor = True
        '
        'pdocCoreSample
        '
        'ppdCoreSample
        '
        Me.ppdCoreSample.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ppdCoreSample.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ppdCoreSample.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppdCoreSample.Document = Me.pdocCoreSample
        Me.ppdCoreSample.Enabled = True
        Me.ppdCoreSample.Name = "ppdCoreSample"
        Me.ppdCoreSample.Visible = False
        '
        'Form53
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 493)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.Lbl1)
        Me.Name = "Form53"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form53"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GRB1 As System.Windows.Forms.Panel
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnExcel As System.Windows.Forms.Button
    Friend WithEvents BtnCols As System.Windows.Forms.Button
    Friend WithEvents pdocCoreSample As System.Drawing.Printing.PrintDocument
    Friend WithEvents ppdCoreSample As System.Windows.Forms.PrintPreviewDialog
End Class
