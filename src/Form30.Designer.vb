Partial Class Form30
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form30))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblSepPeriodName = New System.Windows.Forms.Label()
        Me.LblLocNo = New System.Windows.Forms.Label()
        Me.LblLocName = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.FLP3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.FLP2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabControl0 = New System.Windows.Forms.TabControl()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.LblNoteAge = New System.Windows.Forms.Label()
        Me.Pic2 = New System.Windows.Forms.PictureBox()
        Me.Pic1 = New System.Windows.Forms.PictureBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.BNg1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCountItem1 = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem1 = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem1 = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorAddNewItem1 = New System.Windows.Forms.ToolStripButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Pnl1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnBranch = New System.Windows.Forms.Button()
        Me.BtnIT = New System.Windows.Forms.Button()
        Me.BtnUser = New System.Windows.Forms.Button()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.BtnLocData = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CombBrn = New System.Windows.Forms.ComboBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.OpenD1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.FLP6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.FLP7 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.FLP8 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.FLP12 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.FLP13 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.FLP14 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.FLP18 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.FLP19 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.FLP20 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl0.SuspendLayout()
        Me.GRB2.SuspendLayout()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BNg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BNg1.SuspendLayout()
        Me.Pnl1.SuspendLayout()
        Me.GRB3.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "IsWsSupportDirView.ico")
        Me.ImageList1.Images.SetKeyName(1, "ico_compstui0084.ico")
        Me.ImageList1.Images.SetKeyName(2, "ico_compstui0067.ico")
        Me.ImageList1.Images.SetKeyName(3, "ico_compstui0059.ico")
        Me.ImageList1.Images.SetKeyName(4, "butor (30).ico")
        Me.ImageList1.Images.SetKeyName(5, "USERS.ico")
        Me.ImageList1.Images.SetKeyName(6, "SHAR.ico")
        Me.ImageList1.Images.SetKeyName(7, "download.jpg")
        Me.ImageList1.Images.SetKeyName(8, "download1.jpg")
        Me.ImageList1.Images.SetKeyName(9, "images.jpg")
        Me.ImageList1.Images.SetKeyName(10, "user.jpg")
        Me.ImageList1.Images.SetKeyName(11, "images2.jpg")
        Me.ImageList1.Images.SetKeyName(12, "images4.jpg")
        Me.ImageList1.Images.SetKeyName(13, "images3.jpg")
        Me.ImageList1.Images.SetKeyName(14, "images5.jpg")
        Me.ImageList1.Images.SetKeyName(15, "images6.jpg")
        Me.ImageList1.Images.SetKeyName(16, "images7.jpg")
        Me.ImageList1.Images.SetKeyName(17, "download3.jpg")
        Me.ImageList1.Images.SetKeyName(18, "images12.jpg")
        Me.ImageList1.Images.SetKeyName(19, "download4.jpg")
        Me.ImageList1.Images.SetKeyName(20, "images14.png")
        Me.ImageList1.Images.SetKeyName(21, "images15.jpg")
        Me.ImageList1.Images.SetKeyName(22, "images16.jpg")
        Me.ImageList1.Images.SetKeyName(23, "images17.jpg")
        Me.ImageList1.Images.SetKeyName(24, "images18.jpg")
        Me.ImageList1.Images.SetKeyName(25, "images20.jpg")
        Me.ImageList1.Images.SetKeyName(26, "images11.jpg")
        Me.ImageList1.Images.SetKeyName(27, "images64.jpg")
        Me.ImageList1.Images.SetKeyName(28, "images4.jpg")
        Me.ImageList1.Images.SetKeyName(29, "tree.jpg")
        Me.ImageList1.Images.SetKeyName(30, "images33.jpg")
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.LblSepPeriodName)
        Me.GroupBox1.Controls.Add(Me.LblLocNo)
        Me.GroupBox1.Controls.Add(Me.LblLocName)
        Me.GroupBox1.Controls.Add(Me.Lbl4)
        Me.GroupBox1.Controls.Add(Me.Lbl3)
        Me.GroupBox1.Controls.Add(Me.Lbl2)
        Me.GroupBox1.Controls.Add(Me.Lbl1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(0, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1281, 120)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'LblSepPeriodName
        '
        Me.LblSepPeriodName.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSepPeriodName.ForeColor = System.Drawing.Color.White
        Me.LblSepPeriodName.Location = New System.Drawing.Point(371, 34)
        Me.LblSepPeriodName.Name = "LblSepPeriodName"
        Me.LblSepPeriodName.Size = New System.Drawing.Size(154, 25)
        Me.LblSepPeriodName.TabIndex = 6
        Me.LblSepPeriodName.Text = "P.Name"
        Me.LblSepPeriodName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblLocNo
        '
        Me.LblLocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblLocNo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLocNo.ForeColor = System.Drawing.Color.White
        Me.LblLocNo.Location = New System.Drawing.Point(35, 90)
        Me.LblLocNo.Name = "LblLocNo"
        Me.LblLocNo.Size = New System.Drawing.Size(330, 25)
        Me.LblLocNo.TabIndex = 5
        Me.LblLocNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblLocName
        '
        Me.LblLocName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblLocName.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLocName.ForeColor = System.Drawing.Color.White
        Me.LblLocName.Location = New System.Drawing.Point(35, 61)
        Me.LblLocName.Name = "LblLocName"
        Me.LblLocName.Size = New System.Drawing.Size(330, 25)
        Me.LblLocName.TabIndex = 4
        Me.LblLocName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Lbl4
        '
        Me.Lbl4.AutoSize = True
        Me.Lbl4.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Lbl4.ForeColor = System.Drawing.Color.White
        Me.Lbl4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lbl4.Location = New System.Drawing.Point(664, 95)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl4.Size = New System.Drawing.Size(0, 17)
        Me.Lbl4.TabIndex = 3
        Me.Lbl4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl3
        '
        Me.Lbl3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl3.ForeColor = System.Drawing.Color.White
        Me.Lbl3.Location = New System.Drawing.Point(371, 29)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(190, 30)
        Me.Lbl3.TabIndex = 2
        Me.Lbl3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl2
        '
        Me.Lbl2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl2.ForeColor = System.Drawing.Color.White
        Me.Lbl2.Location = New System.Drawing.Point(35, 33)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(330, 25)
        Me.Lbl2.TabIndex = 1
        Me.Lbl2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Lbl1
        '
        Me.Lbl1.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl1.ForeColor = System.Drawing.Color.White
        Me.Lbl1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lbl1.Location = New System.Drawing.Point(567, 29)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbl1.Size = New System.Drawing.Size(454, 49)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage3.Controls.Add(Me.FLP3)
        Me.TabPage3.ImageKey = "images36.jpg"
        Me.TabPage3.Location = New System.Drawing.Point(4, 32)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(859, 389)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "مساعده"
        '
        'FLP3
        '
        Me.FLP3.AutoScroll = True
        Me.FLP3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FLP3.BackColor = System.Drawing.Color.Transparent
        Me.FLP3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FLP3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FLP3.Location = New System.Drawing.Point(6, 7)
        Me.FLP3.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP3.Name = "FLP3"
        Me.FLP3.Padding = New System.Windows.Forms.Padding(10, 10, 10, 30)
        Me.FLP3.Size = New System.Drawing.Size(847, 380)
        Me.FLP3.TabIndex = 3
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "user.jpg")
        Me.ImageList3.Images.SetKeyName(1, "images11.jpg")
        Me.ImageList3.Images.SetKeyName(2, "images8.jpg")
        Me.ImageList3.Images.SetKeyName(3, "images14.png")
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.FLP1)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 32)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(859, 389)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "التاسيس"
        '
        'FLP1
        '
        Me.FLP1.AutoScroll = True
        Me.FLP1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FLP1.BackColor = System.Drawing.Color.Transparent
        Me.FLP1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FLP1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FLP1.Location = New System.Drawing.Point(6, 7)
        Me.FLP1.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.Padding = New System.Windows.Forms.Padding(10, 10, 10, 30)
        Me.FLP1.Size = New System.Drawing.Size(847, 380)
        Me.FLP1.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage2.Controls.Add(Me.FLP2)
        Me.TabPage2.ImageKey = "images22.jpg"
        Me.TabPage2.Location = New System.Drawing.Point(4, 32)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(859, 389)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ادوات"
        '
        'FLP2
        '
        Me.FLP2.AutoScroll = True
        Me.FLP2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FLP2.BackColor = System.Drawing.Color.Transparent
        Me.FLP2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FLP2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FLP2.Location = New System.Drawing.Point(6, 7)
        Me.FLP2.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP2.Name = "FLP2"
        Me.FLP2.Padding = New System.Windows.Forms.Padding(10, 10, 10, 30)
        Me.FLP2.Size = New System.Drawing.Size(847, 380)
        Me.FLP2.TabIndex = 2
        '
        'TabControl0
        '
        Me.TabControl0.Controls.Add(Me.TabPage1)
        Me.TabControl0.Controls.Add(Me.TabPage2)
        Me.TabControl0.Controls.Add(Me.TabPage3)
        Me.TabControl0.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.TabControl0.ImageList = Me.ImageList2
        Me.TabControl0.Location = New System.Drawing.Point(28, 128)
        Me.TabControl0.Name = "TabControl0"
        Me.TabControl0.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl0.RightToLeftLayout = True
        Me.TabControl0.SelectedIndex = 0
        Me.TabControl0.Size = New System.Drawing.Size(867, 425)
        Me.TabControl0.TabIndex = 8
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "images30.jpg")
        Me.ImageList2.Images.SetKeyName(1, "images22.jpg")
        Me.ImageList2.Images.SetKeyName(2, "images35.jpg")
        Me.ImageList2.Images.SetKeyName(3, "images36.jpg")
        Me.ImageList2.Images.SetKeyName(4, "download50.jpg")
        Me.ImageList2.Images.SetKeyName(5, "images60.jpg")
        '
        'GRB2
        '
        Me.GRB2.BackColor = System.Drawing.SystemColors.Control
        Me.GRB2.Controls.Add(Me.LblNoteAge)
        Me.GRB2.Controls.Add(Me.Pic2)
        Me.GRB2.Controls.Add(Me.Pic1)
        Me.GRB2.Controls.Add(Me.CheckBox1)
        Me.GRB2.Controls.Add(Me.BNg1)
        Me.GRB2.Controls.Add(Me.TextBox1)
        Me.GRB2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB2.Location = New System.Drawing.Point(69, 547)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB2.Size = New System.Drawing.Size(773, 113)
        Me.GRB2.TabIndex = 10
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "دفتر الملاحظـــــات"
        '
        'LblNoteAge
        '
        Me.LblNoteAge.AutoSize = True
        Me.LblNoteAge.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblNoteAge.Location = New System.Drawing.Point(636, 40)
        Me.LblNoteAge.Name = "LblNoteAge"
        Me.LblNoteAge.Size = New System.Drawing.Size(46, 17)
        Me.LblNoteAge.TabIndex = 11
        Me.LblNoteAge.Text = "Period"
        Me.LblNoteAge.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Pic2
        '
        Me.Pic2.Image = CType(resources.GetObject("Pic2.Image"), System.Drawing.Image)
        Me.Pic2.Location = New System.Drawing.Point(45, 24)
        Me.Pic2.Name = "Pic2"
        Me.Pic2.Size = New System.Drawing.Size(52, 51)
        Me.Pic2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic2.TabIndex = 10
        Me.Pic2.TabStop = False
        '
        'Pic1
        '
        Me.Pic1.Image = CType(resources.GetObject("Pic1.Image"), System.Drawing.Image)
        Me.Pic1.Location = New System.Drawing.Point(45, 24)
        Me.Pic1.Name = "Pic1"
        Me.Pic1.Size = New System.Drawing.Size(52, 51)
        Me.Pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic1.TabIndex = 9
        Me.Pic1.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(614, 78)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(86, 18)
        Me.CheckBox1.TabIndex = 8
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'BNg1
        '
        Me.BNg1.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.BNg1.AutoSize = False
        Me.BNg1.CountItem = Me.BindingNavigatorCountItem1
        Me.BNg1.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.BNg1.Dock = System.Windows.Forms.DockStyle.None
        Me.BNg1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem1, Me.BindingNavigatorMovePreviousItem1, Me.BindingNavigatorSeparator3, Me.BindingNavigatorPositionItem1, Me.BindingNavigatorCountItem1, Me.BindingNavigatorSeparator4, Me.BindingNavigatorMoveNextItem1, Me.BindingNavigatorMoveLastItem1, Me.BindingNavigatorSeparator5, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.BindingNavigatorAddNewItem1})
        Me.BNg1.Location = New System.Drawing.Point(183, 73)
        Me.BNg1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem1
        Me.BNg1.MoveLastItem = Me.BindingNavigatorMoveLastItem1
        Me.BNg1.MoveNextItem = Me.BindingNavigatorMoveNextItem1
        Me.BNg1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem1
        Me.BNg1.Name = "BNg1"
        Me.BNg1.PositionItem = Me.BindingNavigatorPositionItem1
        Me.BNg1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BNg1.Size = New System.Drawing.Size(309, 30)
        Me.BNg1.TabIndex = 7
        Me.BNg1.Text = "BindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 27)
        Me.BindingNavigatorAddNewItem.Text = "Notes Complete"
        '
        'BindingNavigatorCountItem1
        '
        Me.BindingNavigatorCountItem1.Name = "BindingNavigatorCountItem1"
        Me.BindingNavigatorCountItem1.Size = New System.Drawing.Size(35, 27)
        Me.BindingNavigatorCountItem1.Text = "of {0}"
        Me.BindingNavigatorCountItem1.ToolTipText = "Total number of items"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 27)
        Me.BindingNavigatorDeleteItem.Text = "Delete"
        '
        'BindingNavigatorMoveFirstItem1
        '
        Me.BindingNavigatorMoveFirstItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem1.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem1.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem1.Name = "BindingNavigatorMoveFirstItem1"
        Me.BindingNavigatorMoveFirstItem1.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem1.Size = New System.Drawing.Size(23, 27)
        Me.BindingNavigatorMoveFirstItem1.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem1
        '
        Me.BindingNavigatorMovePreviousItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem1.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem1.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem1.Name = "BindingNavigatorMovePreviousItem1"
        Me.BindingNavigatorMovePreviousItem1.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem1.Size = New System.Drawing.Size(23, 27)
        Me.BindingNavigatorMovePreviousItem1.Text = "Move previous"
        '
        'BindingNavigatorSeparator3
        '
        Me.BindingNavigatorSeparator3.Name = "BindingNavigatorSeparator3"
        Me.BindingNavigatorSeparator3.Size = New System.Drawing.Size(6, 30)
        '
        'BindingNavigatorPositionItem1
        '
        Me.BindingNavigatorPositionItem1.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem1.AutoSize = False
        Me.BindingNavigatorPositionItem1.Name = "BindingNavigatorPositionItem1"
        Me.BindingNavigatorPositionItem1.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem1.Text = "0"
        Me.BindingNavigatorPositionItem1.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator4
        '
        Me.BindingNavigatorSeparator4.Name = "BindingNavigatorSeparator4"
        Me.BindingNavigatorSeparator4.Size = New System.Drawing.Size(6, 30)
        '
        'BindingNavigatorMoveNextItem1
        '
        Me.BindingNavigatorMoveNextItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem1.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem1.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem1.Name = "BindingNavigatorMoveNextItem1"
        Me.BindingNavigatorMoveNextItem1.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem1.Size = New System.Drawing.Size(23, 27)
        Me.BindingNavigatorMoveNextItem1.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem1
        '
        Me.BindingNavigatorMoveLastItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem1.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem1.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem1.Name = "BindingNavigatorMoveLastItem1"
        Me.BindingNavigatorMoveLastItem1.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem1.Size = New System.Drawing.Size(23, 27)
        Me.BindingNavigatorMoveLastItem1.Text = "Move last"
        '
        'BindingNavigatorSeparator5
        '
        Me.BindingNavigatorSeparator5.Name = "BindingNavigatorSeparator5"
        Me.BindingNavigatorSeparator5.Size = New System.Drawing.Size(6, 30)
        '
        'BindingNavigatorAddNewItem1
        '
        Me.BindingNavigatorAddNewItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem1.Image = CType(resources.GetObject("BindingNavigatorAddNewItem1.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem1.Name = "BindingNavigatorAddNewItem1"
        Me.BindingNavigatorAddNewItem1.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem1.Size = New System.Drawing.Size(23, 27)
        Me.BindingNavigatorAddNewItem1.Text = "Add new"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.TextBox1.Location = New System.Drawing.Point(97, 24)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(510, 51)
        Me.TextBox1.TabIndex = 6
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Pnl1
        '
        Me.Pnl1.BackColor = System.Drawing.Color.SkyBlue
        Me.Pnl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Pnl1.Controls.Add(Me.BtnBranch)
        Me.Pnl1.Controls.Add(Me.BtnIT)
        Me.Pnl1.Controls.Add(Me.BtnUser)
        Me.Pnl1.Location = New System.Drawing.Point(903, 128)
        Me.Pnl1.Name = "Pnl1"
        Me.Pnl1.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.Pnl1.Size = New System.Drawing.Size(113, 567)
        Me.Pnl1.TabIndex = 11
        '
        'BtnBranch
        '
        Me.BtnBranch.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBranch.BackgroundImage = CType(resources.GetObject("BtnBranch.BackgroundImage"), System.Drawing.Image)
        Me.BtnBranch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnBranch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnBranch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnBranch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBranch.ImageIndex = 0
        Me.BtnBranch.Location = New System.Drawing.Point(15, 11)
        Me.BtnBranch.Margin = New System.Windows.Forms.Padding(15, 1, 0, 3)
        Me.BtnBranch.Name = "BtnBranch"
        Me.BtnBranch.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnBranch.Size = New System.Drawing.Size(97, 95)
        Me.BtnBranch.TabIndex = 123
        Me.BtnBranch.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnBranch.UseVisualStyleBackColor = False
        '
        'BtnIT
        '
        Me.BtnIT.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnIT.BackgroundImage = CType(resources.GetObject("BtnIT.BackgroundImage"), System.Drawing.Image)
        Me.BtnIT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnIT.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnIT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnIT.Location = New System.Drawing.Point(15, 110)
        Me.BtnIT.Margin = New System.Windows.Forms.Padding(15, 1, 0, 3)
        Me.BtnIT.Name = "BtnIT"
        Me.BtnIT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnIT.Size = New System.Drawing.Size(97, 94)
        Me.BtnIT.TabIndex = 117
        Me.BtnIT.Text = "دعم "
        Me.BtnIT.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnIT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnIT.UseVisualStyleBackColor = False
        '
        'BtnUser
        '
        Me.BtnUser.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnUser.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnUser.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnUser.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnUser.Image = CType(resources.GetObject("BtnUser.Image"), System.Drawing.Image)
        Me.BtnUser.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnUser.Location = New System.Drawing.Point(15, 208)
        Me.BtnUser.Margin = New System.Windows.Forms.Padding(15, 1, 0, 3)
        Me.BtnUser.Name = "BtnUser"
        Me.BtnUser.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnUser.Size = New System.Drawing.Size(97, 104)
        Me.BtnUser.TabIndex = 119
        Me.BtnUser.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnUser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnUser.UseVisualStyleBackColor = False
        '
        'GRB3
        '
        Me.GRB3.BackColor = System.Drawing.Color.SkyBlue
        Me.GRB3.Controls.Add(Me.BtnLocData)
        Me.GRB3.Controls.Add(Me.Button3)
        Me.GRB3.Controls.Add(Me.Button2)
        Me.GRB3.Controls.Add(Me.Button1)
        Me.GRB3.Controls.Add(Me.CombBrn)
        Me.GRB3.Controls.Add(Me.DGV1)
        Me.GRB3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB3.Location = New System.Drawing.Point(29, 556)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB3.Size = New System.Drawing.Size(868, 150)
        Me.GRB3.TabIndex = 13
        Me.GRB3.TabStop = False
        Me.GRB3.Text = "دفتر الملاحظـــــات"
        '
        'BtnLocData
        '
        Me.BtnLocData.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnLocData.BackgroundImage = CType(resources.GetObject("BtnLocData.BackgroundImage"), System.Drawing.Image)
        Me.BtnLocData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnLocData.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnLocData.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnLocData.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLocData.ImageIndex = 0
        Me.BtnLocData.Location = New System.Drawing.Point(502, 50)
        Me.BtnLocData.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.BtnLocData.Name = "BtnLocData"
        Me.BtnLocData.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnLocData.Size = New System.Drawing.Size(59, 51)
        Me.BtnLocData.TabIndex = 123
        Me.BtnLocData.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnLocData.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(5, 58)
        Me.Button3.Margin = New System.Windows.Forms.Padding(15, 1, 0, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button3.Size = New System.Drawing.Size(40, 36)
        Me.Button3.TabIndex = 121
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(46, 58)
        Me.Button2.Margin = New System.Windows.Forms.Padding(15, 1, 0, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button2.Size = New System.Drawing.Size(40, 36)
        Me.Button2.TabIndex = 120
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(87, 58)
        Me.Button1.Margin = New System.Windows.Forms.Padding(15, 1, 0, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button1.Size = New System.Drawing.Size(40, 36)
        Me.Button1.TabIndex = 119
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CombBrn
        '
        Me.CombBrn.BackColor = System.Drawing.Color.PaleTurquoise
        Me.CombBrn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CombBrn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CombBrn.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CombBrn.FormattingEnabled = True
        Me.CombBrn.Location = New System.Drawing.Point(6, 29)
        Me.CombBrn.Name = "CombBrn"
        Me.CombBrn.Size = New System.Drawing.Size(121, 22)
        Me.CombBrn.TabIndex = 51
        '
        'DGV1
        '
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.BackgroundColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.ColumnHeadersHeight = 22
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.Location = New System.Drawing.Point(134, 22)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(729, 122)
        Me.DGV1.TabIndex = 0
        '
        'OpenD1
        '
        Me.OpenD1.FileName = "OpenFileDialog1"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.TabControl1.ImageList = Me.ImageList2
        Me.TabControl1.Location = New System.Drawing.Point(12, 187)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(867, 425)
        Me.TabControl1.TabIndex = 15
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.BackColor = System.Drawing.Color.White
        Me.TabPage6.Controls.Add(Me.FLP6)
        Me.TabPage6.ImageIndex = 0
        Me.TabPage6.Location = New System.Drawing.Point(4, 32)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(859, 389)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "الحسابات"
        '
        'FLP6
        '
        Me.FLP6.AutoScroll = True
        Me.FLP6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FLP6.BackColor = System.Drawing.Color.Transparent
        Me.FLP6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FLP6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLP6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FLP6.Location = New System.Drawing.Point(3, 3)
        Me.FLP6.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP6.Name = "FLP6"
        Me.FLP6.Padding = New System.Windows.Forms.Padding(10, 10, 10, 30)
        Me.FLP6.Size = New System.Drawing.Size(853, 383)
        Me.FLP6.TabIndex = 1
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.White
        Me.TabPage7.Controls.Add(Me.FLP7)
        Me.TabPage7.ImageKey = "images22.jpg"
        Me.TabPage7.Location = New System.Drawing.Point(4, 32)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(859, 389)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "المعـــــاملات"
        '
        'FLP7
        '
        Me.FLP7.AutoScroll = True
        Me.FLP7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FLP7.BackColor = System.Drawing.Color.Transparent
        Me.FLP7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FLP7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLP7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FLP7.Location = New System.Drawing.Point(3, 3)
        Me.FLP7.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP7.Name = "FLP7"
        Me.FLP7.Padding = New System.Windows.Forms.Padding(10, 10, 10, 30)
        Me.FLP7.Size = New System.Drawing.Size(853, 383)
        Me.FLP7.TabIndex = 2
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.White
        Me.TabPage8.Controls.Add(Me.FLP8)
        Me.TabPage8.ImageKey = "images36.jpg"
        Me.TabPage8.Location = New System.Drawing.Point(4, 32)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(859, 389)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.Text = "التقـــــارير"
        '
        'FLP8
        '
        Me.FLP8.AutoScroll = True
        Me.FLP8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FLP8.BackColor = System.Drawing.Color.Transparent
        Me.FLP8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FLP8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FLP8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FLP8.Location = New System.Drawing.Point(0, 0)
        Me.FLP8.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP8.Name = "FLP8"
        Me.FLP8.Padding = New System.Windows.Forms.Padding(10, 10, 10, 30)
        Me.FLP8.Size = New System.Drawing.Size(859, 389)
        Me.FLP8.TabIndex = 3
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage12)
        Me.TabControl2.Controls.Add(Me.TabPage13)
        Me.TabControl2.Controls.Add(Me.TabPage14)
        Me.TabControl2.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.TabControl2.ImageList = Me.ImageList2
        Me.TabControl2.Location = New System.Drawing.Point(16, 233)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl2.RightToLeftLayout = True
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(867, 425)
        Me.TabControl2.TabIndex = 17
        '
        'TabPage12
        '
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.BackColor = System.Drawing.Color.White
        Me.TabPage12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage12.Controls.Add(Me.FLP12)
        Me.TabPage12.ImageIndex = 0
        Me.TabPage12.Location = New System.Drawing.Point(4, 32)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(859, 389)
        Me.TabPage12.TabIndex = 0
        Me.TabPage12.Text = "الاصنــاف"
        '
        'FLP12
        '
        Me.FLP12.AutoScroll = True
        Me.FLP12.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FLP12.BackColor = System.Drawing.Color.Transparent
        Me.FLP12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FLP12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FLP12.Location = New System.Drawing.Point(6, 7)
        Me.FLP12.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP12.Name = "FLP12"
        Me.FLP12.Padding = New System.Windows.Forms.Padding(10, 10, 10, 30)
        Me.FLP12.Size = New System.Drawing.Size(847, 380)
        Me.FLP12.TabIndex = 1
        '
        'TabPage13
        '
        Me.TabPage13.BackColor = System.Drawing.Color.White
        Me.TabPage13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage13.Controls.Add(Me.FLP13)
        Me.TabPage13.ImageKey = "images22.jpg"
        Me.TabPage13.Location = New System.Drawing.Point(4, 32)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(859, 389)
        Me.TabPage13.TabIndex = 1
        Me.TabPage13.Text = "المعـــــاملات"
        '
        'FLP13
        '
        Me.FLP13.AutoScroll = True
        Me.FLP13.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FLP13.BackColor = System.Drawing.Color.Transparent
        Me.FLP13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FLP13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FLP13.Location = New System.Drawing.Point(6, 7)
        Me.FLP13.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP13.Name = "FLP13"
        Me.FLP13.Padding = New System.Windows.Forms.Padding(10, 10, 10, 30)
        Me.FLP13.Size = New System.Drawing.Size(847, 380)
        Me.FLP13.TabIndex = 2
        '
        'TabPage14
        '
        Me.TabPage14.BackColor = System.Drawing.Color.White
        Me.TabPage14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage14.Controls.Add(Me.FLP14)
        Me.TabPage14.ImageKey = "images36.jpg"
        Me.TabPage14.Location = New System.Drawing.Point(4, 32)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(859, 389)
        Me.TabPage14.TabIndex = 2
        Me.TabPage14.Text = "التقـــــارير"
        '
        'FLP14
        '
        Me.FLP14.AutoScroll = True
        Me.FLP14.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FLP14.BackColor = System.Drawing.Color.Transparent
        Me.FLP14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FLP14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FLP14.Location = New System.Drawing.Point(6, 7)
        Me.FLP14.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP14.Name = "FLP14"
        Me.FLP14.Padding = New System.Windows.Forms.Padding(10, 10, 10, 30)
        Me.FLP14.Size = New System.Drawing.Size(847, 380)
        Me.FLP14.TabIndex = 3
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage4)
        Me.TabControl3.Controls.Add(Me.TabPage5)
        Me.TabControl3.Controls.Add(Me.TabPage9)
        Me.TabControl3.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.TabControl3.ImageList = Me.ImageList2
        Me.TabControl3.Location = New System.Drawing.Point(2, 304)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl3.RightToLeftLayout = True
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(867, 425)
        Me.TabControl3.TabIndex = 19
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage4.Controls.Add(Me.FLP18)
        Me.TabPage4.ImageIndex = 0
        Me.TabPage4.Location = New System.Drawing.Point(4, 32)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(859, 389)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "التاسيس"
        '
        'FLP18
        '
        Me.FLP18.AutoScroll = True
        Me.FLP18.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FLP18.BackColor = System.Drawing.Color.Transparent
        Me.FLP18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FLP18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FLP18.Location = New System.Drawing.Point(6, 7)
        Me.FLP18.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP18.Name = "FLP18"
        Me.FLP18.Padding = New System.Windows.Forms.Padding(10, 10, 10, 30)
        Me.FLP18.Size = New System.Drawing.Size(847, 380)
        Me.FLP18.TabIndex = 1
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage5.Controls.Add(Me.FLP19)
        Me.TabPage5.ImageKey = "images22.jpg"
        Me.TabPage5.Location = New System.Drawing.Point(4, 32)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(859, 389)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "المعـــــاملات"
        '
        'FLP19
        '
        Me.FLP19.AutoScroll = True
        Me.FLP19.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FLP19.BackColor = System.Drawing.Color.Transparent
        Me.FLP19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FLP19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FLP19.Location = New System.Drawing.Point(6, 7)
        Me.FLP19.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP19.Name = "FLP19"
        Me.FLP19.Padding = New System.Windows.Forms.Padding(10, 10, 10, 30)
        Me.FLP19.Size = New System.Drawing.Size(847, 380)
        Me.FLP19.TabIndex = 2
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.White
        Me.TabPage9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage9.Controls.Add(Me.FLP20)
        Me.TabPage9.ImageKey = "images36.jpg"
        Me.TabPage9.Location = New System.Drawing.Point(4, 32)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(859, 389)
        Me.TabPage9.TabIndex = 2
        Me.TabPage9.Text = "التقـــــارير"
        '
        'FLP20
        '
        Me.FLP20.AutoScroll = True
        Me.FLP20.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FLP20.BackColor = System.Drawing.Color.Transparent
        Me.FLP20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FLP20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FLP20.Location = New System.Drawing.Point(6, 7)
        Me.FLP20.Margin = New System.Windows.Forms.Padding(0)
        Me.FLP20.Name = "FLP20"
        Me.FLP20.Padding = New System.Windows.Forms.Padding(10, 10, 10, 30)
        Me.FLP20.Size = New System.Drawing.Size(847, 380)
        Me.FLP20.TabIndex = 3
        '
        'Form30
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackColor = System.Drawing.Color.SkyBlue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1028, 697)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl3)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.Pnl1)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TabControl0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form30"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form30"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl0.ResumeLayout(False)
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BNg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BNg1.ResumeLayout(False)
        Me.BNg1.PerformLayout()
        Me.Pnl1.ResumeLayout(False)
        Me.GRB3.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
