<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form41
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FLP2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.RdPartOfWord = New System.Windows.Forms.RadioButton()
        Me.RdFromFirst = New System.Windows.Forms.RadioButton()
        Me.RdWholWord = New System.Windows.Forms.RadioButton()
        Me.l1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.L2 = New System.Windows.Forms.Label()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.B3 = New System.Windows.Forms.Button()
        Me.B4 = New System.Windows.Forms.Button()
        Me.BtnTreeSearch = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CombBrn = New System.Windows.Forms.ComboBox()
        Me.FLP3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnDn = New System.Windows.Forms.Button()
        Me.BtnUp = New System.Windows.Forms.Button()
        Me.TXTSEARCH = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.btnNavPrev = New System.Windows.Forms.Button()
        Me.btnNavNext = New System.Windows.Forms.Button()
        Me.TxtRowNo = New System.Windows.Forms.TextBox()
        Me.lblSelectString = New System.Windows.Forms.TextBox()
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
        Me.FLP2.Controls.Add(Me.RdPartOfWord)
        Me.FLP2.Controls.Add(Me.RdFromFirst)
        Me.FLP2.Controls.Add(Me.RdWholWord)
        Me.FLP2.Controls.Add(Me.l1)
        Me.FLP2.Controls.Add(Me.Label1)
        Me.FLP2.Controls.Add(Me.L2)
        Me.FLP2.Location = New System.Drawing.Point(7, 374)
        Me.FLP2.Name = "FLP2"
        Me.FLP2.Size = New System.Drawing.Size(600, 25)
        Me.FLP2.TabIndex = 14
        '
        'RdPartOfWord
        '
        Me.RdPartOfWord.AutoSize = True
        Me.RdPartOfWord.Location = New System.Drawing.Point(544, 3)
        Me.RdPartOfWord.Name = "RdPartOfWord"
        Me.RdPartOfWord.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdPartOfWord.Size = New System.Drawing.Size(51, 17)
        Me.RdPartOfWord.TabIndex = 5
        Me.RdPartOfWord.TabStop = True
        Me.RdPartOfWord.Text = "جزئي"
        Me.RdPartOfWord.UseVisualStyleBackColor = True
        '
        'RdFromFirst
        '
        Me.RdFromFirst.AutoSize = True
        Me.RdFromFirst.Location = New System.Drawing.Point(459, 3)
        Me.RdFromFirst.Name = "RdFromFirst"
        Me.RdFromFirst.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdFromFirst.Size = New System.Drawing.Size(79, 17)
        Me.RdFromFirst.TabIndex = 4
        Me.RdFromFirst.TabStop = True
        Me.RdFromFirst.Text = "بداية الكـلام"
        Me.RdFromFirst.UseVisualStyleBackColor = True
        '
        'RdWholWord
        '
        Me.RdWholWord.AutoSize = True
        Me.RdWholWord.Location = New System.Drawing.Point(408, 3)
        Me.RdWholWord.Name = "RdWholWord"
        Me.RdWholWord.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdWholWord.Size = New System.Drawing.Size(45, 17)
        Me.RdWholWord.TabIndex = 3
        Me.RdWholWord.TabStop = True
        Me.RdWholWord.Text = "كلي"
        Me.RdWholWord.UseVisualStyleBackColor = True
        '
        'l1
        '
        Me.l1.AutoSize = True
        Me.l1.Location = New System.Drawing.Point(364, 6)
        Me.l1.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(38, 13)
        Me.l1.TabIndex = 10
        Me.l1.Text = "Label1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(320, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Label1"
        '
        'L2
        '
        Me.L2.AutoSize = True
        Me.L2.Location = New System.Drawing.Point(276, 6)
        Me.L2.Margin = New System.Windows.Forms.Padding(3, 6, 3, 0)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(38, 13)
        Me.L2.TabIndex = 11
        Me.L2.Text = "Label1"
        '
        'FLP1
        '
        Me.FLP1.BackColor = System.Drawing.Color.SteelBlue
        Me.FLP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FLP1.Controls.Add(Me.B3)
        Me.FLP1.Controls.Add(Me.B4)
        Me.FLP1.Controls.Add(Me.BtnTreeSearch)
        Me.FLP1.Location = New System.Drawing.Point(4, 8)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.Size = New System.Drawing.Size(602, 44)
        Me.FLP1.TabIndex = 13
        '
        'B3
        '
        Me.B3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.B3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.B3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.B3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B3.Location = New System.Drawing.Point(499, 1)
        Me.B3.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.B3.Name = "B3"
        Me.B3.Size = New System.Drawing.Size(95, 38)
        Me.B3.TabIndex = 9
        Me.B3.Text = "اختيار"
        Me.B3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.B3.UseVisualStyleBackColor = False
        '
        'B4
        '
        Me.B4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.B4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B4.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.B4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B4.Location = New System.Drawing.Point(404, 1)
        Me.B4.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(95, 38)
        Me.B4.TabIndex = 10
        Me.B4.Text = "تجاهل"
        Me.B4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.B4.UseVisualStyleBackColor = False
        '
        'BtnTreeSearch
        '
        Me.BtnTreeSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnTreeSearch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnTreeSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnTreeSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnTreeSearch.ImageIndex = 0
        Me.BtnTreeSearch.Location = New System.Drawing.Point(309, 1)
        Me.BtnTreeSearch.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.BtnTreeSearch.Name = "BtnTreeSearch"
        Me.BtnTreeSearch.Size = New System.Drawing.Size(95, 38)
        Me.BtnTreeSearch.TabIndex = 11
        Me.BtnTreeSearch.Text = "بحث شجري"
        Me.BtnTreeSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTreeSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnTreeSearch.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CombBrn)
        Me.GroupBox1.Controls.Add(Me.FLP3)
        Me.GroupBox1.Controls.Add(Me.TXTSEARCH)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(602, 40)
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
        Me.CombBrn.Location = New System.Drawing.Point(498, 12)
        Me.CombBrn.Name = "CombBrn"
        Me.CombBrn.Size = New System.Drawing.Size(100, 22)
        Me.CombBrn.TabIndex = 50
        '
        'FLP3
        '
        Me.FLP3.AutoScroll = True
        Me.FLP3.AutoSize = True
        Me.FLP3.BackColor = System.Drawing.Color.SteelBlue
        Me.FLP3.Controls.Add(Me.BtnDn)
        Me.FLP3.Controls.Add(Me.BtnUp)
        Me.FLP3.Location = New System.Drawing.Point(2, 4)
        Me.FLP3.Name = "FLP3"
        Me.FLP3.Size = New System.Drawing.Size(83, 37)
        Me.FLP3.TabIndex = 49
        '
        'BtnDn
        '
        Me.BtnDn.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDn.Location = New System.Drawing.Point(40, 3)
        Me.BtnDn.Margin = New System.Windows.Forms.Padding(6, 3, 0, 3)
        Me.BtnDn.Name = "BtnDn"
        Me.BtnDn.Size = New System.Drawing.Size(37, 31)
        Me.BtnDn.TabIndex = 10
        Me.BtnDn.Text = "DN"
        Me.BtnDn.UseVisualStyleBackColor = True
        '
        'BtnUp
        '
        Me.BtnUp.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnUp.Location = New System.Drawing.Point(3, 3)
        Me.BtnUp.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.BtnUp.Name = "BtnUp"
        Me.BtnUp.Size = New System.Drawing.Size(37, 31)
        Me.BtnUp.TabIndex = 9
        Me.BtnUp.Text = "UP"
        Me.BtnUp.UseVisualStyleBackColor = True
        '
        'TXTSEARCH
        '
        Me.TXTSEARCH.BackColor = System.Drawing.Color.White
        Me.TXTSEARCH.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.TXTSEARCH.Location = New System.Drawing.Point(91, 11)
        Me.TXTSEARCH.Name = "TXTSEARCH"
        Me.TXTSEARCH.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXTSEARCH.Size = New System.Drawing.Size(401, 25)
        Me.TXTSEARCH.TabIndex = 46
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGV1)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 97)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(603, 247)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        '
        'DGV1
        '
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
        'btnNavPrev
        '
        Me.btnNavPrev.Location = New System.Drawing.Point(413, 347)
        Me.btnNavPrev.Name = "btnNavPrev"
        Me.btnNavPrev.Size = New System.Drawing.Size(35, 23)
        Me.btnNavPrev.TabIndex = 56
        Me.btnNavPrev.Text = "<"
        '
        'btnNavNext
        '
        Me.btnNavNext.Location = New System.Drawing.Point(571, 347)
        Me.btnNavNext.Name = "btnNavNext"
        Me.btnNavNext.Size = New System.Drawing.Size(35, 23)
        Me.btnNavNext.TabIndex = 57
        Me.btnNavNext.Text = ">"
        '
        'TxtRowNo
        '
        Me.TxtRowNo.BackColor = System.Drawing.Color.Black
        Me.TxtRowNo.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.TxtRowNo.ForeColor = System.Drawing.Color.LimeGreen
        Me.TxtRowNo.Location = New System.Drawing.Point(449, 345)
        Me.TxtRowNo.Name = "TxtRowNo"
        Me.TxtRowNo.ReadOnly = True
        Me.TxtRowNo.Size = New System.Drawing.Size(121, 28)
        Me.TxtRowNo.TabIndex = 55
        Me.TxtRowNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSelectString
        '
        Me.lblSelectString.BackColor = System.Drawing.Color.Black
        Me.lblSelectString.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblSelectString.Location = New System.Drawing.Point(4, 350)
        Me.lblSelectString.Name = "lblSelectString"
        Me.lblSelectString.ReadOnly = True
        Me.lblSelectString.Size = New System.Drawing.Size(380, 20)
        Me.lblSelectString.TabIndex = 58
        Me.lblSelectString.Text = "Select Command"
        '
        'Form41
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(611, 400)
        Me.Controls.Add(Me.lblSelectString)
        Me.Controls.Add(Me.btnNavPrev)
        Me.Controls.Add(Me.btnNavNext)
        Me.Controls.Add(Me.TxtRowNo)
        Me.Controls.Add(Me.FLP2)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "Form41"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form41"
        Me.FLP2.ResumeLayout(False)
        Me.FLP2.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FLP3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FLP2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents RdPartOfWord As System.Windows.Forms.RadioButton
    Friend WithEvents RdFromFirst As System.Windows.Forms.RadioButton
    Friend WithEvents RdWholWord As System.Windows.Forms.RadioButton
    Friend WithEvents l1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents L2 As System.Windows.Forms.Label
    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents B3 As System.Windows.Forms.Button
    Friend WithEvents B4 As System.Windows.Forms.Button
    Friend WithEvents BtnTreeSearch As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CombBrn As System.Windows.Forms.ComboBox
    Friend WithEvents FLP3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnDn As System.Windows.Forms.Button
    Friend WithEvents BtnUp As System.Windows.Forms.Button
    Friend WithEvents TXTSEARCH As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Private WithEvents btnNavPrev As System.Windows.Forms.Button
    Private WithEvents btnNavNext As System.Windows.Forms.Button
    Private WithEvents TxtRowNo As System.Windows.Forms.TextBox
    Private WithEvents lblSelectString As System.Windows.Forms.TextBox
End Class
