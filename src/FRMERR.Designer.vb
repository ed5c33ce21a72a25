<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMERR
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMERR))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GBR3 = New System.Windows.Forms.GroupBox()
        Me.ChkPRINTSCREEN = New System.Windows.Forms.CheckBox()
        Me.BtnEmailSend = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnWindExit = New System.Windows.Forms.Button()
        Me.BtnProgExit = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.LblMobilNo = New System.Windows.Forms.Label()
        Me.TxtMobilNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtCustName = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.C1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PicError = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtExplain = New System.Windows.Forms.TextBox()
        Me.GBR3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PicError, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GBR3
        '
        Me.GBR3.Controls.Add(Me.ChkPRINTSCREEN)
        Me.GBR3.Controls.Add(Me.BtnEmailSend)
        Me.GBR3.Controls.Add(Me.BtnWindExit)
        Me.GBR3.Controls.Add(Me.BtnProgExit)
        Me.GBR3.Location = New System.Drawing.Point(2, 73)
        Me.GBR3.Name = "GBR3"
        Me.GBR3.Size = New System.Drawing.Size(153, 171)
        Me.GBR3.TabIndex = 1
        Me.GBR3.TabStop = False
        '
        'ChkPRINTSCREEN
        '
        Me.ChkPRINTSCREEN.BackColor = System.Drawing.Color.Gainsboro
        Me.ChkPRINTSCREEN.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ChkPRINTSCREEN.Location = New System.Drawing.Point(6, 127)
        Me.ChkPRINTSCREEN.Name = "ChkPRINTSCREEN"
        Me.ChkPRINTSCREEN.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkPRINTSCREEN.Size = New System.Drawing.Size(141, 22)
        Me.ChkPRINTSCREEN.TabIndex = 7
        Me.ChkPRINTSCREEN.Text = "طباعة الشاشة"
        Me.ChkPRINTSCREEN.UseVisualStyleBackColor = False
        '
        'BtnEmailSend
        '
        Me.BtnEmailSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnEmailSend.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnEmailSend.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEmailSend.ImageKey = "Visualpharm-Must-Have-Forward.ico"
        Me.BtnEmailSend.ImageList = Me.ImageList2
        Me.BtnEmailSend.Location = New System.Drawing.Point(7, 88)
        Me.BtnEmailSend.Name = "BtnEmailSend"
        Me.BtnEmailSend.Size = New System.Drawing.Size(140, 30)
        Me.BtnEmailSend.TabIndex = 4
        Me.BtnEmailSend.Text = "اعلام بالخطــأ"
        Me.BtnEmailSend.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEmailSend.UseVisualStyleBackColor = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "1482544701_Log Out.ico")
        Me.ImageList2.Images.SetKeyName(1, "Custom-Icon-Design-Pretty-Office-8-Comment-delete.ico")
        Me.ImageList2.Images.SetKeyName(2, "Visualpharm-Must-Have-Forward.ico")
        '
        'BtnWindExit
        '
        Me.BtnWindExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnWindExit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnWindExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnWindExit.ImageKey = "Custom-Icon-Design-Pretty-Office-8-Comment-delete.ico"
        Me.BtnWindExit.ImageList = Me.ImageList2
        Me.BtnWindExit.Location = New System.Drawing.Point(7, 49)
        Me.BtnWindExit.Name = "BtnWindExit"
        Me.BtnWindExit.Size = New System.Drawing.Size(140, 30)
        Me.BtnWindExit.TabIndex = 3
        Me.BtnWindExit.Text = "اغلاق النافــذة"
        Me.BtnWindExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnWindExit.UseVisualStyleBackColor = False
        '
        'BtnProgExit
        '
        Me.BtnProgExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnProgExit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnProgExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnProgExit.ImageKey = "1482544701_Log Out.ico"
        Me.BtnProgExit.ImageList = Me.ImageList2
        Me.BtnProgExit.Location = New System.Drawing.Point(7, 10)
        Me.BtnProgExit.Name = "BtnProgExit"
        Me.BtnProgExit.Size = New System.Drawing.Size(140, 30)
        Me.BtnProgExit.TabIndex = 2
        Me.BtnProgExit.Text = "اغلاق البرنامج "
        Me.BtnProgExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnProgExit.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gray
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(12, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(119, 77)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'LblInfo
        '
        Me.LblInfo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LblInfo.Location = New System.Drawing.Point(5, 375)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInfo.Size = New System.Drawing.Size(650, 49)
        Me.LblInfo.TabIndex = 8
        Me.LblInfo.Text = "L"
        '
        'LblMobilNo
        '
        Me.LblMobilNo.AutoSize = True
        Me.LblMobilNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMobilNo.ForeColor = System.Drawing.Color.DimGray
        Me.LblMobilNo.Location = New System.Drawing.Point(386, 347)
        Me.LblMobilNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblMobilNo.Name = "LblMobilNo"
        Me.LblMobilNo.Size = New System.Drawing.Size(90, 18)
        Me.LblMobilNo.TabIndex = 36
        Me.LblMobilNo.Text = ": Mobile/جوال"
        '
        'TxtMobilNo
        '
        Me.TxtMobilNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMobilNo.ForeColor = System.Drawing.Color.DimGray
        Me.TxtMobilNo.Location = New System.Drawing.Point(481, 345)
        Me.TxtMobilNo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtMobilNo.Name = "TxtMobilNo"
        Me.TxtMobilNo.Size = New System.Drawing.Size(169, 24)
        Me.TxtMobilNo.TabIndex = 35
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(66, 347)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 18)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = ": Name/الاسم"
        '
        'TxtCustName
        '
        Me.TxtCustName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCustName.ForeColor = System.Drawing.Color.DimGray
        Me.TxtCustName.Location = New System.Drawing.Point(152, 345)
        Me.TxtCustName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCustName.Name = "TxtCustName"
        Me.TxtCustName.Size = New System.Drawing.Size(204, 24)
        Me.TxtCustName.TabIndex = 33
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(152, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(500, 309)
        Me.TabControl1.TabIndex = 38
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DGV1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(492, 283)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Information"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.ColumnHeadersHeight = 25
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C1, Me.C2})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(3, 3)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.RowHeadersWidth = 25
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV1.Size = New System.Drawing.Size(486, 277)
        Me.DGV1.TabIndex = 6
        '
        'C1
        '
        Me.C1.HeaderText = "Title"
        Me.C1.Name = "C1"
        Me.C1.ReadOnly = True
        Me.C1.Width = 85
        '
        'C2
        '
        Me.C2.HeaderText = "Description"
        Me.C2.Name = "C2"
        Me.C2.ReadOnly = True
        Me.C2.Width = 300
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PicError)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(492, 283)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Photo"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PicError
        '
        Me.PicError.BackColor = System.Drawing.Color.Gray
        Me.PicError.BackgroundImage = CType(resources.GetObject("PicError.BackgroundImage"), System.Drawing.Image)
        Me.PicError.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicError.Location = New System.Drawing.Point(3, 3)
        Me.PicError.Name = "PicError"
        Me.PicError.Size = New System.Drawing.Size(486, 277)
        Me.PicError.TabIndex = 38
        Me.PicError.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(62, 315)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 18)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = ": Explain/شرح"
        '
        'TxtExplain
        '
        Me.TxtExplain.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtExplain.ForeColor = System.Drawing.Color.DimGray
        Me.TxtExplain.Location = New System.Drawing.Point(152, 313)
        Me.TxtExplain.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtExplain.Name = "TxtExplain"
        Me.TxtExplain.Size = New System.Drawing.Size(498, 24)
        Me.TxtExplain.TabIndex = 39
        '
        'FRMERR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(655, 430)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtExplain)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.LblMobilNo)
        Me.Controls.Add(Me.TxtMobilNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtCustName)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GBR3)
        Me.Name = "FRMERR"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "خطـــأ"
        Me.GBR3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PicError, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GBR3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnProgExit As System.Windows.Forms.Button
    Friend WithEvents BtnWindExit As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ChkPRINTSCREEN As System.Windows.Forms.CheckBox
    Friend WithEvents BtnEmailSend As System.Windows.Forms.Button
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents LblMobilNo As System.Windows.Forms.Label
    Friend WithEvents TxtMobilNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCustName As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents C1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PicError As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtExplain As System.Windows.Forms.TextBox
End Class
