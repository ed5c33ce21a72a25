<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form62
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form62))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.C3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.c4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnOKk = New System.Windows.Forms.Button()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.BtnAddCond = New System.Windows.Forms.Button()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.CmbLetter = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MskValue = New System.Windows.Forms.MaskedTextBox()
        Me.TxtValue = New System.Windows.Forms.TextBox()
        Me.CmbFun = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbFields = New System.Windows.Forms.ComboBox()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnCondExe = New System.Windows.Forms.Button()
        Me.TxtDesFile = New System.Windows.Forms.TextBox()
        Me.TxtFieldType = New System.Windows.Forms.TextBox()
        Me.TxtFieldName = New System.Windows.Forms.TextBox()
        Me.BtnDelCond = New System.Windows.Forms.Button()
        Me.TxtForm = New System.Windows.Forms.TextBox()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtCondSyntax = New System.Windows.Forms.TextBox()
        Me.GRB1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB2.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.Label1)
        Me.GRB1.Controls.Add(Me.DGV1)
        Me.GRB1.Controls.Add(Me.BtnOKk)
        Me.GRB1.Location = New System.Drawing.Point(5, 4)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(333, 434)
        Me.GRB1.TabIndex = 15
        Me.GRB1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(322, 24)
        Me.Label1.TabIndex = 15
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C3, Me.C2, Me.c4})
        Me.DGV1.Location = New System.Drawing.Point(6, 49)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV1.Size = New System.Drawing.Size(322, 348)
        Me.DGV1.TabIndex = 16
        '
        'C3
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.C3.DefaultCellStyle = DataGridViewCellStyle3
        Me.C3.HeaderText = "Index"
        Me.C3.Name = "C3"
        Me.C3.ReadOnly = True
        Me.C3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C3.Width = 25
        '
        'C2
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.C2.DefaultCellStyle = DataGridViewCellStyle4
        Me.C2.HeaderText = "اسـم العمــود"
        Me.C2.Name = "C2"
        Me.C2.ReadOnly = True
        Me.C2.Width = 125
        '
        'c4
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.c4.DefaultCellStyle = DataGridViewCellStyle5
        Me.c4.HeaderText = "العنـــوان"
        Me.c4.MaxInputLength = 35
        Me.c4.Name = "c4"
        Me.c4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.c4.Width = 150
        '
        'BtnOKk
        '
        Me.BtnOKk.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnOKk.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnOKk.Location = New System.Drawing.Point(3, 399)
        Me.BtnOKk.Name = "BtnOKk"
        Me.BtnOKk.Size = New System.Drawing.Size(327, 32)
        Me.BtnOKk.TabIndex = 17
        Me.BtnOKk.Text = "موافق"
        Me.BtnOKk.UseVisualStyleBackColor = True
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.TxtCondSyntax)
        Me.GRB2.Controls.Add(Me.TxtForm)
        Me.GRB2.Controls.Add(Me.BtnDelCond)
        Me.GRB2.Controls.Add(Me.TxtFieldName)
        Me.GRB2.Controls.Add(Me.TxtFieldType)
        Me.GRB2.Controls.Add(Me.TxtDesFile)
        Me.GRB2.Controls.Add(Me.DGV2)
        Me.GRB2.Controls.Add(Me.BtnAddCond)
        Me.GRB2.Controls.Add(Me.CmbLetter)
        Me.GRB2.Controls.Add(Me.Label4)
        Me.GRB2.Controls.Add(Me.MskValue)
        Me.GRB2.Controls.Add(Me.TxtValue)
        Me.GRB2.Controls.Add(Me.CmbFun)
        Me.GRB2.Controls.Add(Me.Label3)
        Me.GRB2.Controls.Add(Me.CmbFields)
        Me.GRB2.Controls.Add(Me.Lbl1)
        Me.GRB2.Controls.Add(Me.Label2)
        Me.GRB2.Controls.Add(Me.BtnCondExe)
        Me.GRB2.Location = New System.Drawing.Point(358, 4)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(333, 434)
        Me.GRB2.TabIndex = 18
        Me.GRB2.TabStop = False
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToResizeColumns = False
        Me.DGV2.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        Me.DGV2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2})
        Me.DGV2.Location = New System.Drawing.Point(6, 198)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV2.Size = New System.Drawing.Size(322, 199)
        Me.DGV2.TabIndex = 213
        '
        'BtnAddCond
        '
        Me.BtnAddCond.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnAddCond.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddCond.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddCond.ImageKey = "1498964720_arrow-down.ico"
        Me.BtnAddCond.ImageList = Me.ImageList3
        Me.BtnAddCond.Location = New System.Drawing.Point(6, 158)
        Me.BtnAddCond.Name = "BtnAddCond"
        Me.BtnAddCond.Size = New System.Drawing.Size(278, 34)
        Me.BtnAddCond.TabIndex = 212
        Me.BtnAddCond.TabStop = False
        Me.BtnAddCond.Text = "اضافة الشرط"
        Me.BtnAddCond.UseVisualStyleBackColor = False
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "1498964720_arrow-down.ico")
        Me.ImageList3.Images.SetKeyName(1, "Awicons-Vista-Artistic-Delete.ico")
        Me.ImageList3.Images.SetKeyName(2, "1482544701_Log Out.ico")
        Me.ImageList3.Images.SetKeyName(3, "Designbolts-Seo-Search-Engine-Optimization.ico")
        Me.ImageList3.Images.SetKeyName(4, ChrW(&H202B) & "Aha-Soft-Large-Business-Card-file - نسخة.ico")
        '
        'CmbLetter
        '
        Me.CmbLetter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbLetter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbLetter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLetter.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbLetter.FormattingEnabled = True
        Me.CmbLetter.Location = New System.Drawing.Point(33, 130)
        Me.CmbLetter.Name = "CmbLetter"
        Me.CmbLetter.Size = New System.Drawing.Size(63, 22)
        Me.CmbLetter.TabIndex = 25
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(259, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "سجل القيمة"
        '
        'MskValue
        '
        Me.MskValue.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskValue.Location = New System.Drawing.Point(126, 102)
        Me.MskValue.Mask = "00 /00 /0000"
        Me.MskValue.Name = "MskValue"
        Me.MskValue.Size = New System.Drawing.Size(109, 22)
        Me.MskValue.TabIndex = 23
        Me.MskValue.ValidatingType = GetType(Date)
        '
        'TxtValue
        '
        Me.TxtValue.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtValue.Location = New System.Drawing.Point(33, 102)
        Me.TxtValue.Name = "TxtValue"
        Me.TxtValue.Size = New System.Drawing.Size(202, 22)
        Me.TxtValue.TabIndex = 22
        '
        'CmbFun
        '
        Me.CmbFun.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbFun.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbFun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFun.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbFun.FormattingEnabled = True
        Me.CmbFun.Location = New System.Drawing.Point(33, 75)
        Me.CmbFun.Name = "CmbFun"
        Me.CmbFun.Size = New System.Drawing.Size(202, 22)
        Me.CmbFun.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(244, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "الوظيفة الرياضية"
        '
        'CmbFields
        '
        Me.CmbFields.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbFields.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFields.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbFields.FormattingEnabled = True
        Me.CmbFields.Location = New System.Drawing.Point(33, 49)
        Me.CmbFields.Name = "CmbFields"
        Me.CmbFields.Size = New System.Drawing.Size(202, 22)
        Me.CmbFields.TabIndex = 19
        '
        'Lbl1
        '
        Me.Lbl1.AutoSize = True
        Me.Lbl1.Location = New System.Drawing.Point(268, 53)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(56, 13)
        Me.Lbl1.TabIndex = 18
        Me.Lbl1.Text = "اختر الحقل"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(322, 24)
        Me.Label2.TabIndex = 15
        '
        'BtnCondExe
        '
        Me.BtnCondExe.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnCondExe.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnCondExe.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnCondExe.Location = New System.Drawing.Point(3, 399)
        Me.BtnCondExe.Name = "BtnCondExe"
        Me.BtnCondExe.Size = New System.Drawing.Size(327, 32)
        Me.BtnCondExe.TabIndex = 17
        Me.BtnCondExe.Text = "موافق"
        Me.BtnCondExe.UseVisualStyleBackColor = False
        '
        'TxtDesFile
        '
        Me.TxtDesFile.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtDesFile.Location = New System.Drawing.Point(6, 49)
        Me.TxtDesFile.Name = "TxtDesFile"
        Me.TxtDesFile.Size = New System.Drawing.Size(21, 22)
        Me.TxtDesFile.TabIndex = 214
        '
        'TxtFieldType
        '
        Me.TxtFieldType.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtFieldType.Location = New System.Drawing.Point(6, 121)
        Me.TxtFieldType.Name = "TxtFieldType"
        Me.TxtFieldType.Size = New System.Drawing.Size(21, 22)
        Me.TxtFieldType.TabIndex = 215
        '
        'TxtFieldName
        '
        Me.TxtFieldName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtFieldName.Location = New System.Drawing.Point(6, 97)
        Me.TxtFieldName.Name = "TxtFieldName"
        Me.TxtFieldName.Size = New System.Drawing.Size(21, 22)
        Me.TxtFieldName.TabIndex = 216
        '
        'BtnDelCond
        '
        Me.BtnDelCond.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnDelCond.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelCond.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelCond.ImageKey = "Awicons-Vista-Artistic-Delete.ico"
        Me.BtnDelCond.ImageList = Me.ImageList3
        Me.BtnDelCond.Location = New System.Drawing.Point(284, 158)
        Me.BtnDelCond.Name = "BtnDelCond"
        Me.BtnDelCond.Size = New System.Drawing.Size(44, 34)
        Me.BtnDelCond.TabIndex = 217
        Me.BtnDelCond.TabStop = False
        Me.BtnDelCond.UseVisualStyleBackColor = False
        '
        'TxtForm
        '
        Me.TxtForm.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtForm.Location = New System.Drawing.Point(6, 72)
        Me.TxtForm.Name = "TxtForm"
        Me.TxtForm.Size = New System.Drawing.Size(21, 22)
        Me.TxtForm.TabIndex = 218
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn2.HeaderText = "الشرط عربي"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 319
        '
        'TxtCondSyntax
        '
        Me.TxtCondSyntax.Font = New System.Drawing.Font("Arial", 7.0!)
        Me.TxtCondSyntax.Location = New System.Drawing.Point(6, 380)
        Me.TxtCondSyntax.Name = "TxtCondSyntax"
        Me.TxtCondSyntax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtCondSyntax.Size = New System.Drawing.Size(322, 18)
        Me.TxtCondSyntax.TabIndex = 219
        '
        'Form62
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(698, 439)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GRB1)
        Me.Name = "Form62"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form62"
        Me.GRB1.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents C3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnOKk As System.Windows.Forms.Button
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnCondExe As System.Windows.Forms.Button
    Friend WithEvents CmbFun As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbFields As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MskValue As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtValue As System.Windows.Forms.TextBox
    Friend WithEvents CmbLetter As System.Windows.Forms.ComboBox
    Friend WithEvents BtnAddCond As System.Windows.Forms.Button
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtDesFile As System.Windows.Forms.TextBox
    Friend WithEvents TxtFieldType As System.Windows.Forms.TextBox
    Friend WithEvents TxtFieldName As System.Windows.Forms.TextBox
    Friend WithEvents BtnDelCond As System.Windows.Forms.Button
    Friend WithEvents TxtForm As System.Windows.Forms.TextBox
    Friend WithEvents TxtCondSyntax As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
