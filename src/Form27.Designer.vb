<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form27
    Inherits System.Windows.Forms.Form

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FLP2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.R3 = New System.Windows.Forms.RadioButton()
        Me.R2 = New System.Windows.Forms.RadioButton()
        Me.R1 = New System.Windows.Forms.RadioButton()
        Me.l1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.L2 = New System.Windows.Forms.Label()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.B3 = New System.Windows.Forms.Button()
        Me.B4 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CombBrn = New System.Windows.Forms.ComboBox()
        Me.FLP3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnDn = New System.Windows.Forms.Button()
        Me.BtnUp = New System.Windows.Forms.Button()
        Me.TXTSEARCH = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.FLP2.SuspendLayout()
        Me.FLP1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FLP3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FLP2
        '
        Me.FLP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FLP2.Controls.Add(Me.R3)
        Me.FLP2.Controls.Add(Me.R2)
        Me.FLP2.Controls.Add(Me.R1)
        Me.FLP2.Controls.Add(Me.l1)
        Me.FLP2.Controls.Add(Me.Lbl2)
        Me.FLP2.Controls.Add(Me.L2)
        Me.FLP2.Location = New System.Drawing.Point(7, 350)
        Me.FLP2.Name = "FLP2"
        Me.FLP2.Size = New System.Drawing.Size(600, 25)
        Me.FLP2.TabIndex = 14
        '
        'R3
        '
        Me.R3.AutoSize = True
        Me.R3.Location = New System.Drawing.Point(544, 3)
        Me.R3.Name = "R3"
        Me.R3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.R3.Size = New System.Drawing.Size(51, 17)
        Me.R3.TabIndex = 5
        Me.R3.TabStop = True
        Me.R3.Text = "جزئي"
        Me.R3.UseVisualStyleBackColor = True
        '
        'R2
        '
        Me.R2.AutoSize = True
        Me.R2.Location = New System.Drawing.Point(459, 3)
        Me.R2.Name = "R2"
        Me.R2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.R2.Size = New System.Drawing.Size(79, 17)
        Me.R2.TabIndex = 4
        Me.R2.Text = "بداية الكـلام"
        Me.R2.UseVisualStyleBackColor = True
        '
        'R1
        '
        Me.R1.AutoSize = True
        Me.R1.Location = New System.Drawing.Point(408, 3)
        Me.R1.Name = "R1"
        Me.R1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.R1.Size = New System.Drawing.Size(45, 17)
        Me.R1.TabIndex = 3
        Me.R1.Text = "كلي"
        Me.R1.UseVisualStyleBackColor = True
        '
        'l1
        '
        Me.l1.AutoSize = True
        Me.l1.Location = New System.Drawing.Point(364, 6)
        Me.l1.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(0, 13)
        Me.l1.TabIndex = 10
        '
        'Lbl2
        '
        Me.Lbl2.AutoSize = True
        Me.Lbl2.Location = New System.Drawing.Point(320, 6)
        Me.Lbl2.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(0, 13)
        Me.Lbl2.TabIndex = 12
        '
        'L2
        '
        Me.L2.AutoSize = True
        Me.L2.Location = New System.Drawing.Point(276, 6)
        Me.L2.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(0, 13)
        Me.L2.TabIndex = 11
        '
        'FLP1
        '
        Me.FLP1.BackColor = System.Drawing.Color.SteelBlue
        Me.FLP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FLP1.Controls.Add(Me.B3)
        Me.FLP1.Controls.Add(Me.B4)
        Me.FLP1.Location = New System.Drawing.Point(4, 8)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.Size = New System.Drawing.Size(602, 44)
        Me.FLP1.TabIndex = 13
        '
        'B3
        '
        Me.B3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.B3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.B3.Location = New System.Drawing.Point(499, 1)
        Me.B3.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.B3.Name = "B3"
        Me.B3.Size = New System.Drawing.Size(95, 38)
        Me.B3.TabIndex = 9
        Me.B3.Text = "اختيار"
        Me.B3.UseVisualStyleBackColor = False
        '
        'B4
        '
        Me.B4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.B4.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.B4.Location = New System.Drawing.Point(404, 1)
        Me.B4.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(95, 38)
        Me.B4.TabIndex = 10
        Me.B4.Text = "تجاهل"
        Me.B4.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CombBrn)
        Me.GroupBox1.Controls.Add(Me.FLP3)
        Me.GroupBox1.Controls.Add(Me.TXTSEARCH)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(602, 44)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'CombBrn
        '
        Me.CombBrn.BackColor = System.Drawing.Color.PaleTurquoise
        Me.CombBrn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CombBrn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CombBrn.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CombBrn.FormattingEnabled = True
        Me.CombBrn.Location = New System.Drawing.Point(498, 14)
        Me.CombBrn.Name = "CombBrn"
        Me.CombBrn.Size = New System.Drawing.Size(100, 22)
        Me.CombBrn.TabIndex = 50
        '
        'FLP3
        '
        Me.FLP3.BackColor = System.Drawing.Color.SteelBlue
        Me.FLP3.Controls.Add(Me.BtnDn)
        Me.FLP3.Controls.Add(Me.BtnUp)
        Me.FLP3.Location = New System.Drawing.Point(4, 9)
        Me.FLP3.Name = "FLP3"
        Me.FLP3.Size = New System.Drawing.Size(83, 33)
        Me.FLP3.TabIndex = 49
        '
        'BtnDn
        '
        Me.BtnDn.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDn.Location = New System.Drawing.Point(40, 1)
        Me.BtnDn.Margin = New System.Windows.Forms.Padding(6, 1, 0, 1)
        Me.BtnDn.Name = "BtnDn"
        Me.BtnDn.Size = New System.Drawing.Size(37, 31)
        Me.BtnDn.TabIndex = 48
        Me.BtnDn.Text = "DN"
        Me.BtnDn.UseVisualStyleBackColor = True
        '
        'BtnUp
        '
        Me.BtnUp.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnUp.Location = New System.Drawing.Point(3, 1)
        Me.BtnUp.Margin = New System.Windows.Forms.Padding(0, 1, 3, 1)
        Me.BtnUp.Name = "BtnUp"
        Me.BtnUp.Size = New System.Drawing.Size(37, 31)
        Me.BtnUp.TabIndex = 47
        Me.BtnUp.Text = "UP"
        Me.BtnUp.UseVisualStyleBackColor = True
        '
        'TXTSEARCH
        '
        Me.TXTSEARCH.BackColor = System.Drawing.Color.White
        Me.TXTSEARCH.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.TXTSEARCH.Location = New System.Drawing.Point(91, 13)
        Me.TXTSEARCH.Name = "TXTSEARCH"
        Me.TXTSEARCH.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXTSEARCH.Size = New System.Drawing.Size(401, 25)
        Me.TXTSEARCH.TabIndex = 46
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGV1)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 101)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(603, 247)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(4, 9)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(595, 234)
        Me.DGV1.TabIndex = 61
        '
        'Form27
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(611, 380)
        Me.Controls.Add(Me.FLP2)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "Form27"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form27"
        Me.FLP2.ResumeLayout(False)
        Me.FLP2.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FLP3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FLP2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents B3 As System.Windows.Forms.Button
    Friend WithEvents B4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FLP3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnDn As System.Windows.Forms.Button
    Friend WithEvents BtnUp As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
