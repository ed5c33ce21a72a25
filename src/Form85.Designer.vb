<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form85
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
        Dim DataGridViewCellStyle160 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle161 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form85))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ChkEnglishFace = New System.Windows.Forms.CheckBox()
        Me.ChkSaveNewControl = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TxtTFormName = New System.Windows.Forms.TextBox()
        Me.TxtDesCase = New System.Windows.Forms.TextBox()
        Me.TxtDocType = New System.Windows.Forms.TextBox()
        Me.TxtDsnTbl = New System.Windows.Forms.TextBox()
        Me.TxtDsnFile = New System.Windows.Forms.TextBox()
        Me.TxtPhotoPath = New System.Windows.Forms.TextBox()
        Me.TxtTControlName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblHeight = New System.Windows.Forms.Label()
        Me.labrl20 = New System.Windows.Forms.Label()
        Me.LblLeft = New System.Windows.Forms.Label()
        Me.TxtTopDist = New System.Windows.Forms.TextBox()
        Me.TxtLeftDist = New System.Windows.Forms.TextBox()
        Me.BtnL = New System.Windows.Forms.Button()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnR = New System.Windows.Forms.Button()
        Me.BtnDn = New System.Windows.Forms.Button()
        Me.BtnUp = New System.Windows.Forms.Button()
        Me.TxtDownDist = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.BtnDsnSave = New System.Windows.Forms.Button()
        Me.BtnLeft = New System.Windows.Forms.Button()
        Me.BtnCenter = New System.Windows.Forms.Button()
        Me.BtnRight = New System.Windows.Forms.Button()
        Me.Btntxt = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Btnrefresh = New System.Windows.Forms.Button()
        Me.BtnBackColor = New System.Windows.Forms.Button()
        Me.BtnFocolor = New System.Windows.Forms.Button()
        Me.BtnFont = New System.Windows.Forms.Button()
        Me.BtnObjDel = New System.Windows.Forms.Button()
        Me.CD1 = New System.Windows.Forms.ColorDialog()
        Me.OpenD1 = New System.Windows.Forms.OpenFileDialog()
        Me.TTP1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(264, 331)
        Me.TabControl1.TabIndex = 8
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ChkEnglishFace)
        Me.TabPage1.Controls.Add(Me.ChkSaveNewControl)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.DGV2)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.DGV1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(256, 305)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "الحقول "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ChkEnglishFace
        '
        Me.ChkEnglishFace.AutoSize = True
        Me.ChkEnglishFace.Location = New System.Drawing.Point(138, 283)
        Me.ChkEnglishFace.Name = "ChkEnglishFace"
        Me.ChkEnglishFace.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkEnglishFace.Size = New System.Drawing.Size(109, 17)
        Me.ChkEnglishFace.TabIndex = 194
        Me.ChkEnglishFace.Text = "English Language"
        Me.ChkEnglishFace.UseVisualStyleBackColor = True
        '
        'ChkSaveNewControl
        '
        Me.ChkSaveNewControl.AutoSize = True
        Me.ChkSaveNewControl.Location = New System.Drawing.Point(3, 285)
        Me.ChkSaveNewControl.Name = "ChkSaveNewControl"
        Me.ChkSaveNewControl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSaveNewControl.Size = New System.Drawing.Size(114, 17)
        Me.ChkSaveNewControl.TabIndex = 193
        Me.ChkSaveNewControl.Text = "Save New Objects"
        Me.ChkSaveNewControl.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 18)
        Me.Label1.TabIndex = 192
        Me.Label1.Text = "الحقــول البيانات"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGV2
        '
        Me.DGV2.AllowUserToResizeRows = False
        Me.DGV2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.ColumnHeadersVisible = False
        DataGridViewCellStyle160.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle160.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle160.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle160.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle160.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle160.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle160.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV2.DefaultCellStyle = DataGridViewCellStyle160
        Me.DGV2.Location = New System.Drawing.Point(4, 26)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(123, 251)
        Me.DGV2.TabIndex = 191
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(128, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 18)
        Me.Label2.TabIndex = 179
        Me.Label2.Text = "الحقــول العــامة "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGV1
        '
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.ColumnHeadersVisible = False
        DataGridViewCellStyle161.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle161.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle161.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle161.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle161.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle161.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle161.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle161
        Me.DGV1.Location = New System.Drawing.Point(129, 26)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(123, 251)
        Me.DGV1.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TxtTFormName)
        Me.TabPage3.Controls.Add(Me.TxtDesCase)
        Me.TabPage3.Controls.Add(Me.TxtDocType)
        Me.TabPage3.Controls.Add(Me.TxtDsnTbl)
        Me.TabPage3.Controls.Add(Me.TxtDsnFile)
        Me.TabPage3.Controls.Add(Me.TxtPhotoPath)
        Me.TabPage3.Controls.Add(Me.TxtTControlName)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.LblHeight)
        Me.TabPage3.Controls.Add(Me.labrl20)
        Me.TabPage3.Controls.Add(Me.LblLeft)
        Me.TabPage3.Controls.Add(Me.TxtTopDist)
        Me.TabPage3.Controls.Add(Me.TxtLeftDist)
        Me.TabPage3.Controls.Add(Me.BtnL)
        Me.TabPage3.Controls.Add(Me.BtnR)
        Me.TabPage3.Controls.Add(Me.BtnDn)
        Me.TabPage3.Controls.Add(Me.BtnUp)
        Me.TabPage3.Controls.Add(Me.TxtDownDist)
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.BtnDsnSave)
        Me.TabPage3.Controls.Add(Me.BtnLeft)
        Me.TabPage3.Controls.Add(Me.BtnCenter)
        Me.TabPage3.Controls.Add(Me.BtnRight)
        Me.TabPage3.Controls.Add(Me.Btntxt)
        Me.TabPage3.Controls.Add(Me.Btnrefresh)
        Me.TabPage3.Controls.Add(Me.BtnBackColor)
        Me.TabPage3.Controls.Add(Me.BtnFocolor)
        Me.TabPage3.Controls.Add(Me.BtnFont)
        Me.TabPage3.Controls.Add(Me.BtnObjDel)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(256, 305)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "ادوات"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TxtTFormName
        '
        Me.TxtTFormName.BackColor = System.Drawing.SystemColors.Info
        Me.TxtTFormName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtTFormName.Location = New System.Drawing.Point(5, 128)
        Me.TxtTFormName.MaxLength = 15
        Me.TxtTFormName.Name = "TxtTFormName"
        Me.TxtTFormName.Size = New System.Drawing.Size(122, 24)
        Me.TxtTFormName.TabIndex = 231
        '
        'TxtDesCase
        '
        Me.TxtDesCase.BackColor = System.Drawing.SystemColors.Info
        Me.TxtDesCase.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDesCase.Location = New System.Drawing.Point(129, 153)
        Me.TxtDesCase.MaxLength = 15
        Me.TxtDesCase.Name = "TxtDesCase"
        Me.TxtDesCase.Size = New System.Drawing.Size(43, 24)
        Me.TxtDesCase.TabIndex = 230
        '
        'TxtDocType
        '
        Me.TxtDocType.BackColor = System.Drawing.SystemColors.Info
        Me.TxtDocType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDocType.Location = New System.Drawing.Point(129, 128)
        Me.TxtDocType.MaxLength = 15
        Me.TxtDocType.Name = "TxtDocType"
        Me.TxtDocType.Size = New System.Drawing.Size(43, 24)
        Me.TxtDocType.TabIndex = 229
        '
        'TxtDsnTbl
        '
        Me.TxtDsnTbl.BackColor = System.Drawing.SystemColors.Info
        Me.TxtDsnTbl.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDsnTbl.Location = New System.Drawing.Point(173, 153)
        Me.TxtDsnTbl.MaxLength = 15
        Me.TxtDsnTbl.Name = "TxtDsnTbl"
        Me.TxtDsnTbl.Size = New System.Drawing.Size(78, 24)
        Me.TxtDsnTbl.TabIndex = 228
        '
        'TxtDsnFile
        '
        Me.TxtDsnFile.BackColor = System.Drawing.SystemColors.Info
        Me.TxtDsnFile.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDsnFile.Location = New System.Drawing.Point(173, 128)
        Me.TxtDsnFile.MaxLength = 15
        Me.TxtDsnFile.Name = "TxtDsnFile"
        Me.TxtDsnFile.Size = New System.Drawing.Size(78, 24)
        Me.TxtDsnFile.TabIndex = 227
        '
        'TxtPhotoPath
        '
        Me.TxtPhotoPath.BackColor = System.Drawing.Color.LightBlue
        Me.TxtPhotoPath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtPhotoPath.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TxtPhotoPath.Location = New System.Drawing.Point(129, 104)
        Me.TxtPhotoPath.Multiline = True
        Me.TxtPhotoPath.Name = "TxtPhotoPath"
        Me.TxtPhotoPath.ReadOnly = True
        Me.TxtPhotoPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPhotoPath.Size = New System.Drawing.Size(122, 23)
        Me.TxtPhotoPath.TabIndex = 226
        '
        'TxtTControlName
        '
        Me.TxtTControlName.BackColor = System.Drawing.Color.SandyBrown
        Me.TxtTControlName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtTControlName.Location = New System.Drawing.Point(5, 104)
        Me.TxtTControlName.Multiline = True
        Me.TxtTControlName.Name = "TxtTControlName"
        Me.TxtTControlName.ReadOnly = True
        Me.TxtTControlName.Size = New System.Drawing.Size(122, 23)
        Me.TxtTControlName.TabIndex = 225
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(6, 286)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(34, 17)
        Me.Label3.TabIndex = 221
        Me.Label3.Text = "Pos."
        '
        'LblHeight
        '
        Me.LblHeight.BackColor = System.Drawing.Color.Transparent
        Me.LblHeight.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.LblHeight.Location = New System.Drawing.Point(166, 286)
        Me.LblHeight.Name = "LblHeight"
        Me.LblHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblHeight.Size = New System.Drawing.Size(87, 17)
        Me.LblHeight.TabIndex = 224
        '
        'labrl20
        '
        Me.labrl20.AutoSize = True
        Me.labrl20.BackColor = System.Drawing.Color.Transparent
        Me.labrl20.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.labrl20.Location = New System.Drawing.Point(132, 286)
        Me.labrl20.Name = "labrl20"
        Me.labrl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labrl20.Size = New System.Drawing.Size(31, 17)
        Me.labrl20.TabIndex = 223
        Me.labrl20.Text = "Size"
        '
        'LblLeft
        '
        Me.LblLeft.BackColor = System.Drawing.Color.Transparent
        Me.LblLeft.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.LblLeft.Location = New System.Drawing.Point(37, 286)
        Me.LblLeft.Name = "LblLeft"
        Me.LblLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLeft.Size = New System.Drawing.Size(96, 17)
        Me.LblLeft.TabIndex = 222
        '
        'TxtTopDist
        '
        Me.TxtTopDist.BackColor = System.Drawing.SystemColors.Control
        Me.TxtTopDist.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtTopDist.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TxtTopDist.Location = New System.Drawing.Point(80, 2)
        Me.TxtTopDist.Name = "TxtTopDist"
        Me.TxtTopDist.Size = New System.Drawing.Size(72, 20)
        Me.TxtTopDist.TabIndex = 220
        Me.TxtTopDist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtLeftDist
        '
        Me.TxtLeftDist.BackColor = System.Drawing.SystemColors.Control
        Me.TxtLeftDist.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtLeftDist.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TxtLeftDist.Location = New System.Drawing.Point(5, 40)
        Me.TxtLeftDist.Name = "TxtLeftDist"
        Me.TxtLeftDist.Size = New System.Drawing.Size(64, 20)
        Me.TxtLeftDist.TabIndex = 219
        Me.TxtLeftDist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnL
        '
        Me.BtnL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnL.ImageIndex = 17
        Me.BtnL.ImageList = Me.ImageList3
        Me.BtnL.Location = New System.Drawing.Point(69, 35)
        Me.BtnL.Name = "BtnL"
        Me.BtnL.Size = New System.Drawing.Size(30, 30)
        Me.BtnL.TabIndex = 218
        Me.BtnL.UseVisualStyleBackColor = True
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "download.jpg")
        Me.ImageList3.Images.SetKeyName(1, "My Fonts.ico")
        Me.ImageList3.Images.SetKeyName(2, "images (2).jpg")
        Me.ImageList3.Images.SetKeyName(3, "d1.jpg")
        Me.ImageList3.Images.SetKeyName(4, "images (1).jpg")
        Me.ImageList3.Images.SetKeyName(5, "images (1).png")
        Me.ImageList3.Images.SetKeyName(6, "تنزيل (1).jpg")
        Me.ImageList3.Images.SetKeyName(7, "تنزيل (1).jpg")
        Me.ImageList3.Images.SetKeyName(8, "images (4).jpg")
        Me.ImageList3.Images.SetKeyName(9, "images.png")
        Me.ImageList3.Images.SetKeyName(10, "images (1)1.png")
        Me.ImageList3.Images.SetKeyName(11, "images67.jpg")
        Me.ImageList3.Images.SetKeyName(12, "Icons8-Windows-8-Editing-Rectangle-Stroked.ico")
        Me.ImageList3.Images.SetKeyName(13, "1498964343_32.ico")
        Me.ImageList3.Images.SetKeyName(14, "1498964738_20.ico")
        Me.ImageList3.Images.SetKeyName(15, "1498964796_9.ico")
        Me.ImageList3.Images.SetKeyName(16, "1498964848_15.ico")
        Me.ImageList3.Images.SetKeyName(17, "1498964978_16.ico")
        '
        'BtnR
        '
        Me.BtnR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnR.ImageIndex = 16
        Me.BtnR.ImageList = Me.ImageList3
        Me.BtnR.Location = New System.Drawing.Point(127, 37)
        Me.BtnR.Name = "BtnR"
        Me.BtnR.Size = New System.Drawing.Size(30, 30)
        Me.BtnR.TabIndex = 217
        Me.BtnR.UseVisualStyleBackColor = True
        '
        'BtnDn
        '
        Me.BtnDn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnDn.ImageIndex = 14
        Me.BtnDn.ImageList = Me.ImageList3
        Me.BtnDn.Location = New System.Drawing.Point(98, 50)
        Me.BtnDn.Name = "BtnDn"
        Me.BtnDn.Size = New System.Drawing.Size(30, 30)
        Me.BtnDn.TabIndex = 216
        Me.BtnDn.UseVisualStyleBackColor = True
        '
        'BtnUp
        '
        Me.BtnUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnUp.ImageIndex = 15
        Me.BtnUp.ImageList = Me.ImageList3
        Me.BtnUp.Location = New System.Drawing.Point(98, 21)
        Me.BtnUp.Name = "BtnUp"
        Me.BtnUp.Size = New System.Drawing.Size(30, 30)
        Me.BtnUp.TabIndex = 215
        Me.BtnUp.UseVisualStyleBackColor = True
        '
        'TxtDownDist
        '
        Me.TxtDownDist.BackColor = System.Drawing.SystemColors.Control
        Me.TxtDownDist.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtDownDist.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TxtDownDist.Location = New System.Drawing.Point(77, 80)
        Me.TxtDownDist.Name = "TxtDownDist"
        Me.TxtDownDist.Size = New System.Drawing.Size(72, 20)
        Me.TxtDownDist.TabIndex = 209
        Me.TxtDownDist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Bisque
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(4, 250)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 30)
        Me.Button4.TabIndex = 46
        Me.Button4.Tag = ""
        Me.Button4.Text = "خـــــروج"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'BtnDsnSave
        '
        Me.BtnDsnSave.BackColor = System.Drawing.Color.LightBlue
        Me.BtnDsnSave.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnDsnSave.ForeColor = System.Drawing.Color.Black
        Me.BtnDsnSave.Location = New System.Drawing.Point(80, 250)
        Me.BtnDsnSave.Name = "BtnDsnSave"
        Me.BtnDsnSave.Size = New System.Drawing.Size(169, 30)
        Me.BtnDsnSave.TabIndex = 45
        Me.BtnDsnSave.Tag = ""
        Me.BtnDsnSave.Text = "حفـــظ التصميــم "
        Me.BtnDsnSave.UseVisualStyleBackColor = False
        '
        'BtnLeft
        '
        Me.BtnLeft.ImageIndex = 9
        Me.BtnLeft.ImageList = Me.ImageList3
        Me.BtnLeft.Location = New System.Drawing.Point(38, 214)
        Me.BtnLeft.Name = "BtnLeft"
        Me.BtnLeft.Size = New System.Drawing.Size(31, 31)
        Me.BtnLeft.TabIndex = 44
        Me.BtnLeft.UseVisualStyleBackColor = True
        '
        'BtnCenter
        '
        Me.BtnCenter.ImageIndex = 8
        Me.BtnCenter.ImageList = Me.ImageList3
        Me.BtnCenter.Location = New System.Drawing.Point(72, 214)
        Me.BtnCenter.Name = "BtnCenter"
        Me.BtnCenter.Size = New System.Drawing.Size(31, 31)
        Me.BtnCenter.TabIndex = 43
        Me.BtnCenter.UseVisualStyleBackColor = True
        '
        'BtnRight
        '
        Me.BtnRight.ImageIndex = 7
        Me.BtnRight.ImageList = Me.ImageList3
        Me.BtnRight.Location = New System.Drawing.Point(106, 214)
        Me.BtnRight.Name = "BtnRight"
        Me.BtnRight.Size = New System.Drawing.Size(31, 31)
        Me.BtnRight.TabIndex = 42
        Me.BtnRight.UseVisualStyleBackColor = True
        '
        'Btntxt
        '
        Me.Btntxt.ImageIndex = 8
        Me.Btntxt.ImageList = Me.ImageList1
        Me.Btntxt.Location = New System.Drawing.Point(178, 214)
        Me.Btntxt.Name = "Btntxt"
        Me.Btntxt.Size = New System.Drawing.Size(31, 31)
        Me.Btntxt.TabIndex = 39
        Me.Btntxt.UseVisualStyleBackColor = True
        Me.Btntxt.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "download.jpg")
        Me.ImageList1.Images.SetKeyName(1, "My Fonts.ico")
        Me.ImageList1.Images.SetKeyName(2, "images (2).jpg")
        Me.ImageList1.Images.SetKeyName(3, "d1.jpg")
        Me.ImageList1.Images.SetKeyName(4, "images (1).jpg")
        Me.ImageList1.Images.SetKeyName(5, "back_2.ico")
        Me.ImageList1.Images.SetKeyName(6, "mail_reply_all.ico")
        Me.ImageList1.Images.SetKeyName(7, "refresh.ico")
        Me.ImageList1.Images.SetKeyName(8, "1477351220_insert-text.ico")
        '
        'Btnrefresh
        '
        Me.Btnrefresh.ImageIndex = 7
        Me.Btnrefresh.ImageList = Me.ImageList1
        Me.Btnrefresh.Location = New System.Drawing.Point(4, 214)
        Me.Btnrefresh.Name = "Btnrefresh"
        Me.Btnrefresh.Size = New System.Drawing.Size(31, 31)
        Me.Btnrefresh.TabIndex = 38
        Me.Btnrefresh.Tag = ""
        Me.Btnrefresh.UseVisualStyleBackColor = True
        '
        'BtnBackColor
        '
        Me.BtnBackColor.ImageIndex = 3
        Me.BtnBackColor.ImageList = Me.ImageList1
        Me.BtnBackColor.Location = New System.Drawing.Point(4, 180)
        Me.BtnBackColor.Name = "BtnBackColor"
        Me.BtnBackColor.Size = New System.Drawing.Size(31, 31)
        Me.BtnBackColor.TabIndex = 36
        Me.BtnBackColor.UseVisualStyleBackColor = True
        '
        'BtnFocolor
        '
        Me.BtnFocolor.ImageIndex = 4
        Me.BtnFocolor.ImageList = Me.ImageList1
        Me.BtnFocolor.Location = New System.Drawing.Point(38, 180)
        Me.BtnFocolor.Name = "BtnFocolor"
        Me.BtnFocolor.Size = New System.Drawing.Size(31, 31)
        Me.BtnFocolor.TabIndex = 35
        Me.BtnFocolor.UseVisualStyleBackColor = True
        '
        'BtnFont
        '
        Me.BtnFont.ImageIndex = 1
        Me.BtnFont.ImageList = Me.ImageList1
        Me.BtnFont.Location = New System.Drawing.Point(72, 180)
        Me.BtnFont.Name = "BtnFont"
        Me.BtnFont.Size = New System.Drawing.Size(31, 31)
        Me.BtnFont.TabIndex = 34
        Me.BtnFont.UseVisualStyleBackColor = True
        '
        'BtnObjDel
        '
        Me.BtnObjDel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnObjDel.ImageIndex = 0
        Me.BtnObjDel.ImageList = Me.ImageList1
        Me.BtnObjDel.Location = New System.Drawing.Point(141, 214)
        Me.BtnObjDel.Name = "BtnObjDel"
        Me.BtnObjDel.Size = New System.Drawing.Size(31, 31)
        Me.BtnObjDel.TabIndex = 33
        Me.BtnObjDel.UseVisualStyleBackColor = True
        '
        'OpenD1
        '
        Me.OpenD1.FileName = "OpenFileDialog1"
        '
        'Form85
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(264, 331)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Form85"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "Form85"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents BtnDsnSave As System.Windows.Forms.Button
    Friend WithEvents BtnLeft As System.Windows.Forms.Button
    Friend WithEvents BtnCenter As System.Windows.Forms.Button
    Friend WithEvents BtnRight As System.Windows.Forms.Button
    Friend WithEvents Btntxt As System.Windows.Forms.Button
    Friend WithEvents Btnrefresh As System.Windows.Forms.Button
    Friend WithEvents BtnBackColor As System.Windows.Forms.Button
    Friend WithEvents BtnFocolor As System.Windows.Forms.Button
    Friend WithEvents BtnFont As System.Windows.Forms.Button
    Friend WithEvents BtnObjDel As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents CD1 As System.Windows.Forms.ColorDialog
    Friend WithEvents TxtDownDist As System.Windows.Forms.TextBox
    Friend WithEvents OpenD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TTP1 As System.Windows.Forms.ToolTip
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblHeight As System.Windows.Forms.Label
    Friend WithEvents labrl20 As System.Windows.Forms.Label
    Friend WithEvents LblLeft As System.Windows.Forms.Label
    Friend WithEvents TxtTopDist As System.Windows.Forms.TextBox
    Friend WithEvents TxtLeftDist As System.Windows.Forms.TextBox
    Friend WithEvents BtnL As System.Windows.Forms.Button
    Friend WithEvents BtnR As System.Windows.Forms.Button
    Friend WithEvents BtnDn As System.Windows.Forms.Button
    Friend WithEvents BtnUp As System.Windows.Forms.Button
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents ChkSaveNewControl As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEnglishFace As System.Windows.Forms.CheckBox
    Friend WithEvents TxtTFormName As System.Windows.Forms.TextBox
    Friend WithEvents TxtDesCase As System.Windows.Forms.TextBox
    Friend WithEvents TxtDocType As System.Windows.Forms.TextBox
    Friend WithEvents TxtDsnTbl As System.Windows.Forms.TextBox
    Friend WithEvents TxtDsnFile As System.Windows.Forms.TextBox
    Friend WithEvents TxtPhotoPath As System.Windows.Forms.TextBox
    Friend WithEvents TxtTControlName As System.Windows.Forms.TextBox
End Class
