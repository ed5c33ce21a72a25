<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form8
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
        Me.BtnColNames = New System.Windows.Forms.Button()
        Me.BtnLevelUp = New System.Windows.Forms.Button()
        Me.BtnLevelDn = New System.Windows.Forms.Button()
        Me.GRB2 = New System.Windows.Forms.Panel()
        Me.TXTCURRLEVEL = New System.Windows.Forms.TextBox()
        Me.TXTHLEVEL = New System.Windows.Forms.TextBox()
        Me.TXTMinLEVEL = New System.Windows.Forms.TextBox()
        Me.LEVEL = New System.Windows.Forms.TextBox()
        Me.TxtDesTbl = New System.Windows.Forms.TextBox()
        Me.TxtDesFile = New System.Windows.Forms.TextBox()
        Me.Txtsmn = New System.Windows.Forms.TextBox()
        Me.TxtTemp = New System.Windows.Forms.TextBox()
        Me.TxtTempIlData = New System.Windows.Forms.TextBox()
        Me.TxtTempDepData = New System.Windows.Forms.TextBox()
        Me.TxtPARENTACC = New System.Windows.Forms.TextBox()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB1.SuspendLayout()
        Me.GRB2.SuspendLayout()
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
        Me.GRB1.Controls.Add(Me.BtnColNames)
        Me.GRB1.Controls.Add(Me.BtnLevelUp)
        Me.GRB1.Controls.Add(Me.BtnLevelDn)
        Me.GRB1.Controls.Add(Me.GRB2)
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
        'BtnColNames
        '
        Me.BtnColNames.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnColNames.Location = New System.Drawing.Point(336, 6)
        Me.BtnColNames.Name = "BtnColNames"
        Me.BtnColNames.Size = New System.Drawing.Size(120, 28)
        Me.BtnColNames.TabIndex = 2
        Me.BtnColNames.Text = "تسمية الاعمدة"
        Me.BtnColNames.UseVisualStyleBackColor = True
        '
        'BtnLevelUp
        '
        Me.BtnLevelUp.Enabled = False
        Me.BtnLevelUp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnLevelUp.Location = New System.Drawing.Point(462, 6)
        Me.BtnLevelUp.Name = "BtnLevelUp"
        Me.BtnLevelUp.Size = New System.Drawing.Size(110, 28)
        Me.BtnLevelUp.TabIndex = 1
        Me.BtnLevelUp.Text = "المستوي التالي"
        Me.BtnLevelUp.UseVisualStyleBackColor = True
        '
        'BtnLevelDn
        '
        Me.BtnLevelDn.Enabled = False
        Me.BtnLevelDn.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnLevelDn.Location = New System.Drawing.Point(578, 6)
        Me.BtnLevelDn.Name = "BtnLevelDn"
        Me.BtnLevelDn.Size = New System.Drawing.Size(110, 28)
        Me.BtnLevelDn.TabIndex = 0
        Me.BtnLevelDn.Text = "المستوي السابق"
        Me.BtnLevelDn.UseVisualStyleBackColor = True
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.TXTCURRLEVEL)
        Me.GRB2.Controls.Add(Me.TXTHLEVEL)
        Me.GRB2.Controls.Add(Me.TXTMinLEVEL)
        Me.GRB2.Controls.Add(Me.LEVEL)
        Me.GRB2.Controls.Add(Me.TxtDesTbl)
        Me.GRB2.Controls.Add(Me.TxtDesFile)
        Me.GRB2.Controls.Add(Me.Txtsmn)
        Me.GRB2.Controls.Add(Me.TxtTemp)
        Me.GRB2.Controls.Add(Me.TxtTempIlData)
        Me.GRB2.Controls.Add(Me.TxtTempDepData)
        Me.GRB2.Controls.Add(Me.TxtPARENTACC)
        Me.GRB2.Location = New System.Drawing.Point(700, 6)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(176, 28)
        Me.GRB2.TabIndex = 6
        Me.GRB2.Visible = False
        '
        'TXTCURRLEVEL
        '
        Me.TXTCURRLEVEL.Location = New System.Drawing.Point(0, 0)
        Me.TXTCURRLEVEL.Name = "TXTCURRLEVEL"
        Me.TXTCURRLEVEL.Size = New System.Drawing.Size(16, 20)
        Me.TXTCURRLEVEL.TabIndex = 0
        '
        'TXTHLEVEL
        '
        Me.TXTHLEVEL.Location = New System.Drawing.Point(16, 0)
        Me.TXTHLEVEL.Name = "TXTHLEVEL"
        Me.TXTHLEVEL.Size = New System.Drawing.Size(16, 20)
        Me.TXTHLEVEL.TabIndex = 1
        '
        'TXTMinLEVEL
        '
        Me.TXTMinLEVEL.Location = New System.Drawing.Point(32, 0)
        Me.TXTMinLEVEL.Name = "TXTMinLEVEL"
        Me.TXTMinLEVEL.Size = New System.Drawing.Size(16, 20)
        Me.TXTMinLEVEL.TabIndex = 2
        '
        'LEVEL
        '
        Me.LEVEL.Location = New System.Drawing.Point(48, 0)
        Me.LEVEL.Name = "LEVEL"
        Me.LEVEL.Size = New System.Drawing.Size(16, 20)
        Me.LEVEL.TabIndex = 3
        '
        'TxtDesTbl
        '
        Me.TxtDesTbl.Location = New System.Drawing.Point(64, 0)
        Me.TxtDesTbl.Name = "TxtDesTbl"
        Me.TxtDesTbl.Size = New System.Drawing.Size(16, 20)
        Me.TxtDesTbl.TabIndex = 4
        '
        'TxtDesFile
        '
        Me.TxtDesFile.Location = New System.Drawing.Point(80, 0)
        Me.TxtDesFile.Name = "TxtDesFile"
        Me.TxtDesFile.Size = New System.Drawing.Size(16, 20)
        Me.TxtDesFile.TabIndex = 5
        '
        'Txtsmn
        '
        Me.Txtsmn.Location = New System.Drawing.Point(96, 0)
        Me.Txtsmn.Name = "Txtsmn"
        Me.Txtsmn.Size = New System.Drawing.Size(16, 20)
        Me.Txtsmn.TabIndex = 6
        '
        'TxtTemp
        '
        Me.TxtTemp.Location = New System.Drawing.Point(112, 0)
        Me.TxtTemp.Name = "TxtTemp"
        Me.TxtTemp.Size = New System.Drawing.Size(16, 20)
        Me.TxtTemp.TabIndex = 7
        '
        'TxtTempIlData
        '
        Me.TxtTempIlData.Location = New System.Drawing.Point(128, 0)
        Me.TxtTempIlData.Name = "TxtTempIlData"
        Me.TxtTempIlData.Size = New System.Drawing.Size(16, 20)
        Me.TxtTempIlData.TabIndex = 8
        '
        'TxtTempDepData
        '
        Me.TxtTempDepData.Location = New System.Drawing.Point(144, 0)
        Me.TxtTempDepData.Name = "TxtTempDepData"
        Me.TxtTempDepData.Size = New System.Drawing.Size(16, 20)
        Me.TxtTempDepData.TabIndex = 9
        '
        'TxtPARENTACC
        '
        Me.TxtPARENTACC.Location = New System.Drawing.Point(160, 0)
        Me.TxtPARENTACC.Name = "TxtPARENTACC"
        Me.TxtPARENTACC.Size = New System.Drawing.Size(16, 20)
        Me.TxtPARENTACC.TabIndex = 10
        '
        'pdocCoreSample
        '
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
        'Form8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 493)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.Lbl1)
        Me.Name = "Form8"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form8"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB1.ResumeLayout(False)
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GRB1 As System.Windows.Forms.Panel
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnExcel As System.Windows.Forms.Button
    Friend WithEvents BtnColNames As System.Windows.Forms.Button
    Friend WithEvents BtnLevelUp As System.Windows.Forms.Button
    Friend WithEvents BtnLevelDn As System.Windows.Forms.Button
    Friend WithEvents GRB2 As System.Windows.Forms.Panel
    Friend WithEvents TXTCURRLEVEL As System.Windows.Forms.TextBox
    Friend WithEvents TXTHLEVEL As System.Windows.Forms.TextBox
    Friend WithEvents TXTMinLEVEL As System.Windows.Forms.TextBox
    Friend WithEvents LEVEL As System.Windows.Forms.TextBox
    Friend WithEvents TxtDesTbl As System.Windows.Forms.TextBox
    Friend WithEvents TxtDesFile As System.Windows.Forms.TextBox
    Friend WithEvents Txtsmn As System.Windows.Forms.TextBox
    Friend WithEvents TxtTemp As System.Windows.Forms.TextBox
    Friend WithEvents TxtTempIlData As System.Windows.Forms.TextBox
    Friend WithEvents TxtTempDepData As System.Windows.Forms.TextBox
    Friend WithEvents TxtPARENTACC As System.Windows.Forms.TextBox
    Friend WithEvents pdocCoreSample As System.Drawing.Printing.PrintDocument
    Friend WithEvents ppdCoreSample As System.Windows.Forms.PrintPreviewDialog
End Class
