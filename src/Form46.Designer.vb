<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form46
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form46))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.GBR1 = New System.Windows.Forms.GroupBox()
        Me.cBoxParamets = New System.Windows.Forms.ComboBox()
        Me.searchTxt = New System.Windows.Forms.TextBox()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnRoot = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.BtnSearch = New System.Windows.Forms.RadioButton()
        Me.BtnTree = New System.Windows.Forms.RadioButton()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.TrV1 = New System.Windows.Forms.TreeView()
        Me.Imagtree = New System.Windows.Forms.ImageList(Me.components)
        Me.P1 = New System.Windows.Forms.ProgressBar()
        Me.TreeContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.STMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.LEVLE = New System.Windows.Forms.TextBox()
        Me.Txtparaccname = New System.Windows.Forms.TextBox()
        Me.ErrPrv1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Txtparaccno = New System.Windows.Forms.TextBox()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.Chkgeneral = New System.Windows.Forms.RadioButton()
        Me.Lblaccno = New System.Windows.Forms.Label()
        Me.Txtaccen = New System.Windows.Forms.TextBox()
        Me.Txtaccar = New System.Windows.Forms.TextBox()
        Me.Txtaccno = New System.Windows.Forms.TextBox()
        Me.Lblparentacc = New System.Windows.Forms.Label()
        Me.Lblaccen = New System.Windows.Forms.Label()
        Me.Lblaccar = New System.Windows.Forms.Label()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.FLP2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TxtDcode2 = New System.Windows.Forms.TextBox()
        Me.BtnItmNew = New System.Windows.Forms.Button()
        Me.BtnItmEdit = New System.Windows.Forms.Button()
        Me.BtnItmView = New System.Windows.Forms.Button()
        Me.BtnItmDelete = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.GBR1.SuspendLayout()
        Me.FLP1.SuspendLayout()
        Me.TreeContextMenu.SuspendLayout()
        CType(Me.ErrPrv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB1.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.FLP2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "FILE27.png")
        Me.ImageList2.Images.SetKeyName(1, "DEFRAG.png")
        Me.ImageList2.Images.SetKeyName(2, "PROG (5).png")
        Me.ImageList2.Images.SetKeyName(3, "butor (5).png")
        Me.ImageList2.Images.SetKeyName(4, "TuneUP Styler.ico")
        Me.ImageList2.Images.SetKeyName(5, "PROG (4).png")
        Me.ImageList2.Images.SetKeyName(6, "PROG (5).png")
        Me.ImageList2.Images.SetKeyName(7, "Application-icon.png")
        Me.ImageList2.Images.SetKeyName(8, "Apps-accessories-text-editor-icon.png")
        Me.ImageList2.Images.SetKeyName(9, "Custom-Icon-Design-Pretty-Office-10-Numbers.ico")
        Me.ImageList2.Images.SetKeyName(10, "Hopstarter-Sleek-Xp-Basic-Close-2.ico")
        '
        'GBR1
        '
        Me.GBR1.Controls.Add(Me.cBoxParamets)
        Me.GBR1.Controls.Add(Me.searchTxt)
        Me.GBR1.Controls.Add(Me.FLP1)
        Me.GBR1.Controls.Add(Me.TrV1)
        Me.GBR1.Controls.Add(Me.P1)
        Me.GBR1.Location = New System.Drawing.Point(8, 2)
        Me.GBR1.Name = "GBR1"
        Me.GBR1.Size = New System.Drawing.Size(414, 607)
        Me.GBR1.TabIndex = 104
        Me.GBR1.TabStop = False
        '
        'cBoxParamets
        '
        Me.cBoxParamets.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cBoxParamets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cBoxParamets.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cBoxParamets.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cBoxParamets.FormattingEnabled = True
        Me.cBoxParamets.Location = New System.Drawing.Point(311, 68)
        Me.cBoxParamets.Name = "cBoxParamets"
        Me.cBoxParamets.Size = New System.Drawing.Size(100, 22)
        Me.cBoxParamets.TabIndex = 124
        '
        'searchTxt
        '
        Me.searchTxt.BackColor = System.Drawing.Color.White
        Me.searchTxt.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.searchTxt.Location = New System.Drawing.Point(3, 66)
        Me.searchTxt.Name = "searchTxt"
        Me.searchTxt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.searchTxt.Size = New System.Drawing.Size(306, 25)
        Me.searchTxt.TabIndex = 125
        '
        'FLP1
        '
        Me.FLP1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.FLP1.Controls.Add(Me.BtnRoot)
        Me.FLP1.Controls.Add(Me.BtnNew)
        Me.FLP1.Controls.Add(Me.BtnEdit)
        Me.FLP1.Controls.Add(Me.BtnDelete)
        Me.FLP1.Controls.Add(Me.BtnSave)
        Me.FLP1.Controls.Add(Me.BtnSearch)
        Me.FLP1.Controls.Add(Me.BtnTree)
        Me.FLP1.Controls.Add(Me.BtnExit)
        Me.FLP1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FLP1.Location = New System.Drawing.Point(3, 16)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLP1.Size = New System.Drawing.Size(408, 48)
        Me.FLP1.TabIndex = 121
        '
        'BtnRoot
        '
        Me.BtnRoot.AutoSize = True
        Me.BtnRoot.BackColor = System.Drawing.Color.LightBlue
        Me.BtnRoot.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.BtnRoot.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRoot.ImageKey = "Custom-Icon-Design-Pretty-Office-10-Numbers.ico"
        Me.BtnRoot.ImageList = Me.ImageList2
        Me.BtnRoot.Location = New System.Drawing.Point(364, 3)
        Me.BtnRoot.Margin = New System.Windows.Forms.Padding(6, 3, 0, 0)
        Me.BtnRoot.Name = "BtnRoot"
        Me.BtnRoot.Size = New System.Drawing.Size(38, 40)
        Me.BtnRoot.TabIndex = 127
        Me.BtnRoot.UseVisualStyleBackColor = False
        '
        'BtnNew
        '
        Me.BtnNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnNew.AutoSize = True
        Me.BtnNew.BackColor = System.Drawing.Color.LightBlue
        Me.BtnNew.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold)
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNew.Location = New System.Drawing.Point(326, 3)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(38, 38)
        Me.BtnNew.TabIndex = 123
        Me.BtnNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnEdit
        '
        Me.BtnEdit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnEdit.AutoSize = True
        Me.BtnEdit.BackColor = System.Drawing.Color.LightBlue
        Me.BtnEdit.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold)
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEdit.Location = New System.Drawing.Point(288, 3)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(38, 38)
        Me.BtnEdit.TabIndex = 117
        Me.BtnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        Me.BtnDelete.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnDelete.AutoCheck = False
        Me.BtnDelete.AutoSize = True
        Me.BtnDelete.BackColor = System.Drawing.Color.LightBlue
        Me.BtnDelete.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelete.ImageKey = "Hopstarter-Sleek-Xp-Basic-Close-2.ico"
        Me.BtnDelete.ImageList = Me.ImageList2
        Me.BtnDelete.Location = New System.Drawing.Point(250, 3)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(38, 38)
        Me.BtnDelete.TabIndex = 118
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnSave.AutoSize = True
        Me.BtnSave.BackColor = System.Drawing.Color.LightBlue
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(212, 3)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(38, 38)
        Me.BtnSave.TabIndex = 120
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnSearch
        '
        Me.BtnSearch.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnSearch.AutoSize = True
        Me.BtnSearch.BackColor = System.Drawing.Color.LightBlue
        Me.BtnSearch.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSearch.Image = CType(resources.GetObject("BtnSearch.Image"), System.Drawing.Image)
        Me.BtnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSearch.Location = New System.Drawing.Point(174, 3)
        Me.BtnSearch.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(38, 38)
        Me.BtnSearch.TabIndex = 119
        Me.BtnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnSearch.UseVisualStyleBackColor = False
        '
        'BtnTree
        '
        Me.BtnTree.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnTree.AutoCheck = False
        Me.BtnTree.AutoSize = True
        Me.BtnTree.BackColor = System.Drawing.Color.LightBlue
        Me.BtnTree.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold)
        Me.BtnTree.Image = CType(resources.GetObject("BtnTree.Image"), System.Drawing.Image)
        Me.BtnTree.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTree.Location = New System.Drawing.Point(136, 3)
        Me.BtnTree.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.BtnTree.Name = "BtnTree"
        Me.BtnTree.Size = New System.Drawing.Size(38, 38)
        Me.BtnTree.TabIndex = 125
        Me.BtnTree.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnTree.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnExit.AutoCheck = False
        Me.BtnExit.BackColor = System.Drawing.Color.LightBlue
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(71, 3)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(65, 38)
        Me.BtnExit.TabIndex = 122
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'TrV1
        '
        Me.TrV1.BackColor = System.Drawing.Color.White
        Me.TrV1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TrV1.HideSelection = False
        Me.TrV1.ImageIndex = 0
        Me.TrV1.ImageList = Me.Imagtree
        Me.TrV1.Location = New System.Drawing.Point(3, 94)
        Me.TrV1.Name = "TrV1"
        Me.TrV1.SelectedImageIndex = 2
        Me.TrV1.Size = New System.Drawing.Size(407, 495)
        Me.TrV1.TabIndex = 103
        '
        'Imagtree
        '
        Me.Imagtree.ImageStream = CType(resources.GetObject("Imagtree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Imagtree.TransparentColor = System.Drawing.Color.Transparent
        Me.Imagtree.Images.SetKeyName(0, "Applications-icon.png")
        Me.Imagtree.Images.SetKeyName(1, "Apps-accessories-text-editor-icon.png")
        Me.Imagtree.Images.SetKeyName(2, "Apps-preferences-system-time-icon.png")
        Me.Imagtree.Images.SetKeyName(3, "Blue-Applications-icon.png")
        Me.Imagtree.Images.SetKeyName(4, "Apps-preferences-desktop-icons-icon.png")
        Me.Imagtree.Images.SetKeyName(5, "Apps-preferences-contact-list-icon.png")
        Me.Imagtree.Images.SetKeyName(6, "Apps-office-address-book-icon.png")
        Me.Imagtree.Images.SetKeyName(7, "Folder-apps-copy-icon.png")
        '
        'P1
        '
        Me.P1.Location = New System.Drawing.Point(3, 590)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(407, 13)
        Me.P1.TabIndex = 84
        '
        'TreeContextMenu
        '
        Me.TreeContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.STMenu})
        Me.TreeContextMenu.Name = "MyContextMenu"
        Me.TreeContextMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TreeContextMenu.Size = New System.Drawing.Size(130, 26)
        '
        'STMenu
        '
        Me.STMenu.Name = "STMenu"
        Me.STMenu.Size = New System.Drawing.Size(129, 22)
        Me.STMenu.Text = "كشف حساب"
        '
        'LEVLE
        '
        Me.LEVLE.BackColor = System.Drawing.Color.White
        Me.LEVLE.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LEVLE.Location = New System.Drawing.Point(113, 45)
        Me.LEVLE.Name = "LEVLE"
        Me.LEVLE.Size = New System.Drawing.Size(44, 22)
        Me.LEVLE.TabIndex = 57
        '
        'Txtparaccname
        '
        Me.Txtparaccname.BackColor = System.Drawing.Color.White
        Me.Txtparaccname.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Txtparaccname.Location = New System.Drawing.Point(111, 124)
        Me.Txtparaccname.Name = "Txtparaccname"
        Me.Txtparaccname.ReadOnly = True
        Me.Txtparaccname.Size = New System.Drawing.Size(197, 22)
        Me.Txtparaccname.TabIndex = 56
        '
        'ErrPrv1
        '
        Me.ErrPrv1.ContainerControl = Me
        Me.ErrPrv1.RightToLeft = True
        '
        'Txtparaccno
        '
        Me.Txtparaccno.BackColor = System.Drawing.Color.White
        Me.Txtparaccno.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Txtparaccno.Location = New System.Drawing.Point(309, 124)
        Me.Txtparaccno.Name = "Txtparaccno"
        Me.Txtparaccno.Size = New System.Drawing.Size(107, 22)
        Me.Txtparaccno.TabIndex = 49
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.Chkgeneral)
        Me.GRB1.Controls.Add(Me.LEVLE)
        Me.GRB1.Controls.Add(Me.Txtparaccname)
        Me.GRB1.Controls.Add(Me.Lblaccno)
        Me.GRB1.Controls.Add(Me.Txtparaccno)
        Me.GRB1.Controls.Add(Me.Txtaccen)
        Me.GRB1.Controls.Add(Me.Txtaccar)
        Me.GRB1.Controls.Add(Me.Txtaccno)
        Me.GRB1.Controls.Add(Me.Lblparentacc)
        Me.GRB1.Controls.Add(Me.Lblaccen)
        Me.GRB1.Controls.Add(Me.Lblaccar)
        Me.GRB1.Location = New System.Drawing.Point(426, 56)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(557, 168)
        Me.GRB1.TabIndex = 105
        Me.GRB1.TabStop = False
        '
        'Chkgeneral
        '
        Me.Chkgeneral.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Chkgeneral.Checked = True
        Me.Chkgeneral.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chkgeneral.Location = New System.Drawing.Point(420, 13)
        Me.Chkgeneral.Name = "Chkgeneral"
        Me.Chkgeneral.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Chkgeneral.Size = New System.Drawing.Size(124, 25)
        Me.Chkgeneral.TabIndex = 58
        Me.Chkgeneral.TabStop = True
        Me.Chkgeneral.Text = "مجمــــــوعه"
        Me.Chkgeneral.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Chkgeneral.UseVisualStyleBackColor = False
        '
        'Lblaccno
        '
        Me.Lblaccno.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblaccno.Location = New System.Drawing.Point(420, 45)
        Me.Lblaccno.Name = "Lblaccno"
        Me.Lblaccno.Size = New System.Drawing.Size(124, 24)
        Me.Lblaccno.TabIndex = 50
        '
        'Txtaccen
        '
        Me.Txtaccen.BackColor = System.Drawing.Color.White
        Me.Txtaccen.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Txtaccen.Location = New System.Drawing.Point(111, 97)
        Me.Txtaccen.Name = "Txtaccen"
        Me.Txtaccen.Size = New System.Drawing.Size(304, 22)
        Me.Txtaccen.TabIndex = 6
        '
        'Txtaccar
        '
        Me.Txtaccar.BackColor = System.Drawing.Color.White
        Me.Txtaccar.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Txtaccar.Location = New System.Drawing.Point(111, 72)
        Me.Txtaccar.Name = "Txtaccar"
        Me.Txtaccar.Size = New System.Drawing.Size(304, 22)
        Me.Txtaccar.TabIndex = 5
        '
        'Txtaccno
        '
        Me.Txtaccno.BackColor = System.Drawing.Color.White
        Me.Txtaccno.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Txtaccno.Location = New System.Drawing.Point(163, 45)
        Me.Txtaccno.MaxLength = 15
        Me.Txtaccno.Name = "Txtaccno"
        Me.Txtaccno.Size = New System.Drawing.Size(252, 22)
        Me.Txtaccno.TabIndex = 4
        '
        'Lblparentacc
        '
        Me.Lblparentacc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblparentacc.Location = New System.Drawing.Point(420, 124)
        Me.Lblparentacc.Name = "Lblparentacc"
        Me.Lblparentacc.Size = New System.Drawing.Size(124, 24)
        Me.Lblparentacc.TabIndex = 45
        '
        'Lblaccen
        '
        Me.Lblaccen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblaccen.Location = New System.Drawing.Point(420, 97)
        Me.Lblaccen.Name = "Lblaccen"
        Me.Lblaccen.Size = New System.Drawing.Size(124, 24)
        Me.Lblaccen.TabIndex = 44
        '
        'Lblaccar
        '
        Me.Lblaccar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblaccar.Location = New System.Drawing.Point(420, 71)
        Me.Lblaccar.Name = "Lblaccar"
        Me.Lblaccar.Size = New System.Drawing.Size(124, 24)
        Me.Lblaccar.TabIndex = 43
        '
        'GRB2
        '
        Me.GRB2.BackColor = System.Drawing.Color.LightBlue
        Me.GRB2.Controls.Add(Me.FLP2)
        Me.GRB2.Controls.Add(Me.DGV1)
        Me.GRB2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GRB2.Location = New System.Drawing.Point(426, 12)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(557, 597)
        Me.GRB2.TabIndex = 121
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "الاصنـــــــاف"
        '
        'FLP2
        '
        Me.FLP2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.FLP2.Controls.Add(Me.TxtDcode2)
        Me.FLP2.Controls.Add(Me.BtnItmNew)
        Me.FLP2.Controls.Add(Me.BtnItmEdit)
        Me.FLP2.Controls.Add(Me.BtnItmView)
        Me.FLP2.Controls.Add(Me.BtnItmDelete)
        Me.FLP2.Location = New System.Drawing.Point(2, 174)
        Me.FLP2.Name = "FLP2"
        Me.FLP2.Size = New System.Drawing.Size(549, 34)
        Me.FLP2.TabIndex = 7
        '
        'TxtDcode2
        '
        Me.TxtDcode2.BackColor = System.Drawing.Color.White
        Me.TxtDcode2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtDcode2.Location = New System.Drawing.Point(0, 2)
        Me.TxtDcode2.Margin = New System.Windows.Forms.Padding(0, 2, 0, 1)
        Me.TxtDcode2.Name = "TxtDcode2"
        Me.TxtDcode2.Size = New System.Drawing.Size(47, 22)
        Me.TxtDcode2.TabIndex = 10
        '
        'BtnItmNew
        '
        Me.BtnItmNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnItmNew.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnItmNew.Location = New System.Drawing.Point(47, 2)
        Me.BtnItmNew.Margin = New System.Windows.Forms.Padding(0, 2, 0, 1)
        Me.BtnItmNew.Name = "BtnItmNew"
        Me.BtnItmNew.Size = New System.Drawing.Size(103, 29)
        Me.BtnItmNew.TabIndex = 7
        Me.BtnItmNew.Text = "جديد"
        Me.BtnItmNew.UseVisualStyleBackColor = False
        '
        'BtnItmEdit
        '
        Me.BtnItmEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnItmEdit.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnItmEdit.Location = New System.Drawing.Point(150, 2)
        Me.BtnItmEdit.Margin = New System.Windows.Forms.Padding(0, 2, 0, 1)
        Me.BtnItmEdit.Name = "BtnItmEdit"
        Me.BtnItmEdit.Size = New System.Drawing.Size(103, 29)
        Me.BtnItmEdit.TabIndex = 8
        Me.BtnItmEdit.Text = "تعديــل"
        Me.BtnItmEdit.UseVisualStyleBackColor = False
        '
        'BtnItmView
        '
        Me.BtnItmView.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnItmView.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnItmView.Location = New System.Drawing.Point(253, 2)
        Me.BtnItmView.Margin = New System.Windows.Forms.Padding(0, 2, 0, 1)
        Me.BtnItmView.Name = "BtnItmView"
        Me.BtnItmView.Size = New System.Drawing.Size(103, 29)
        Me.BtnItmView.TabIndex = 9
        Me.BtnItmView.Text = "اطــلاع"
        Me.BtnItmView.UseVisualStyleBackColor = False
        '
        'BtnItmDelete
        '
        Me.BtnItmDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnItmDelete.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnItmDelete.Location = New System.Drawing.Point(356, 2)
        Me.BtnItmDelete.Margin = New System.Windows.Forms.Padding(0, 2, 0, 1)
        Me.BtnItmDelete.Name = "BtnItmDelete"
        Me.BtnItmDelete.Size = New System.Drawing.Size(103, 29)
        Me.BtnItmDelete.TabIndex = 11
        Me.BtnItmDelete.Text = "حذف"
        Me.BtnItmDelete.UseVisualStyleBackColor = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGV1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV1.ColumnHeadersHeight = 27
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.Gainsboro
        Me.DGV1.Location = New System.Drawing.Point(9, 222)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV1.RowHeadersVisible = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(542, 169)
        Me.DGV1.TabIndex = 0
        '
        'Form46
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(987, 615)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GBR1)
        Me.Controls.Add(Me.GRB1)
        Me.Name = "Form46"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form46"
        Me.GBR1.ResumeLayout(False)
        Me.GBR1.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        Me.FLP1.PerformLayout()
        Me.TreeContextMenu.ResumeLayout(False)
        CType(Me.ErrPrv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB2.ResumeLayout(False)
        Me.FLP2.ResumeLayout(False)
        Me.FLP2.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents GBR1 As System.Windows.Forms.GroupBox
    Friend WithEvents TrV1 As System.Windows.Forms.TreeView
    Friend WithEvents Imagtree As System.Windows.Forms.ImageList
    Friend WithEvents P1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TreeContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents STMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LEVLE As System.Windows.Forms.TextBox
    Friend WithEvents Txtparaccname As System.Windows.Forms.TextBox
    Friend WithEvents ErrPrv1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Public WithEvents Lblaccno As System.Windows.Forms.Label
    Friend WithEvents Txtparaccno As System.Windows.Forms.TextBox
    Friend WithEvents Txtaccen As System.Windows.Forms.TextBox
    Friend WithEvents Txtaccar As System.Windows.Forms.TextBox
    Friend WithEvents Txtaccno As System.Windows.Forms.TextBox
    Public WithEvents Lblparentacc As System.Windows.Forms.Label
    Public WithEvents Lblaccen As System.Windows.Forms.Label
    Public WithEvents Lblaccar As System.Windows.Forms.Label
    Friend WithEvents Chkgeneral As System.Windows.Forms.RadioButton
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents FLP2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TxtDcode2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnItmView As System.Windows.Forms.Button
    Friend WithEvents BtnItmEdit As System.Windows.Forms.Button
    Friend WithEvents BtnItmNew As System.Windows.Forms.Button
    Friend WithEvents BtnItmDelete As System.Windows.Forms.Button
    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnRoot As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.RadioButton
    Friend WithEvents BtnEdit As System.Windows.Forms.RadioButton
    Friend WithEvents BtnDelete As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSave As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSearch As System.Windows.Forms.RadioButton
    Friend WithEvents BtnTree As System.Windows.Forms.RadioButton
    Friend WithEvents BtnExit As System.Windows.Forms.RadioButton
    Friend WithEvents cBoxParamets As System.Windows.Forms.ComboBox
    Friend WithEvents searchTxt As System.Windows.Forms.TextBox
End Class
