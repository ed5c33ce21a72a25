Partial Class Form67
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form67))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.BtnRow = New System.Windows.Forms.Button
        Me.BtnTbl = New System.Windows.Forms.Button
        Me.BtnPhoto = New System.Windows.Forms.Button
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnLin2 = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ChkDocPreview = New System.Windows.Forms.CheckBox
        Me.TxtDocPreview = New System.Windows.Forms.TextBox
        Me.LblInfo = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.TxtDownDist = New System.Windows.Forms.TextBox
        Me.TxtTopDist = New System.Windows.Forms.TextBox
        Me.TxtLeftDist = New System.Windows.Forms.TextBox
        Me.BtnL = New System.Windows.Forms.Button
        Me.BtnR = New System.Windows.Forms.Button
        Me.BtnDn = New System.Windows.Forms.Button
        Me.BtnUp = New System.Windows.Forms.Button
        Me.BtnBTF = New System.Windows.Forms.Button
        Me.BtnSTB = New System.Windows.Forms.Button
        Me.BtnRec = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.BtnDsnSave = New System.Windows.Forms.Button
        Me.BtnLeft = New System.Windows.Forms.Button
        Me.BtnCenter = New System.Windows.Forms.Button
        Me.BtnRight = New System.Windows.Forms.Button
        Me.BtnImage = New System.Windows.Forms.Button
        Me.BtnLin = New System.Windows.Forms.Button
        Me.Btntxt = New System.Windows.Forms.Button
        Me.Btnrefresh = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button3 = New System.Windows.Forms.Button
        Me.BtnBackColor = New System.Windows.Forms.Button
        Me.BtnFocolor = New System.Windows.Forms.Button
        Me.BtnFont = New System.Windows.Forms.Button
        Me.BtnObjDel = New System.Windows.Forms.Button
        Me.Chk67NewDes = New System.Windows.Forms.CheckBox
        Me.Txt2 = New System.Windows.Forms.TextBox
        Me.Txtinformation = New System.Windows.Forms.TextBox
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TxtPhotoPath = New System.Windows.Forms.TextBox
        Me.DGV2 = New System.Windows.Forms.DataGridView
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.CD1 = New System.Windows.Forms.ColorDialog
        Me.OpenD1 = New System.Windows.Forms.OpenFileDialog
        Me.FD1 = New System.Windows.Forms.FontDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GRB1 = New System.Windows.Forms.GroupBox
        Me.dlgPrint = New System.Windows.Forms.PrintDialog
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.VSCRowHeight = New System.Windows.Forms.VScrollBar
        Me.VSCRowTop = New System.Windows.Forms.VScrollBar
        Me.TxtRowH = New System.Windows.Forms.TextBox
        Me.TxtRowT = New System.Windows.Forms.TextBox
        Me.VSCTblHeight = New System.Windows.Forms.VScrollBar
        Me.VSCTblTop = New System.Windows.Forms.VScrollBar
        Me.TxtTblH = New System.Windows.Forms.TextBox
        Me.TxtTblT = New System.Windows.Forms.TextBox
        Me.TxtDesCase = New System.Windows.Forms.TextBox
        Me.TxtDocType = New System.Windows.Forms.TextBox
        Me.TxtDsnName = New System.Windows.Forms.TextBox
        Me.TxtDsnFile = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CmbDsnLst = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPage3.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnRow
        '
        Me.BtnRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnRow.ImageIndex = 8
        Me.BtnRow.Location = New System.Drawing.Point(6, 324)
        Me.BtnRow.Name = "BtnRow"
        Me.BtnRow.Size = New System.Drawing.Size(31, 31)
        Me.BtnRow.TabIndex = 178
        Me.BtnRow.Text = "Row"
        Me.BtnRow.UseVisualStyleBackColor = False
        '
        'BtnTbl
        '
        Me.BtnTbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnTbl.ImageIndex = 8
        Me.BtnTbl.Location = New System.Drawing.Point(43, 324)
        Me.BtnTbl.Name = "BtnTbl"
        Me.BtnTbl.Size = New System.Drawing.Size(31, 31)
        Me.BtnTbl.TabIndex = 177
        Me.BtnTbl.Text = "Tbl"
        Me.BtnTbl.UseVisualStyleBackColor = False
        '
        'BtnPhoto
        '
        Me.BtnPhoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPhoto.BackgroundImage = CType(resources.GetObject("BtnPhoto.BackgroundImage"), System.Drawing.Image)
        Me.BtnPhoto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnPhoto.ImageIndex = 13
        Me.BtnPhoto.Location = New System.Drawing.Point(148, 324)
        Me.BtnPhoto.Name = "BtnPhoto"
        Me.BtnPhoto.Size = New System.Drawing.Size(31, 31)
        Me.BtnPhoto.TabIndex = 176
        Me.BtnPhoto.UseVisualStyleBackColor = False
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
        Me.ImageList3.Images.SetKeyName(18, "SaveData01.ico")
        Me.ImageList3.Images.SetKeyName(19, "Exit01.ico")
        Me.ImageList3.Images.SetKeyName(20, "Inv2.ico")
        Me.ImageList3.Images.SetKeyName(21, "printPreview.ico")
        '
        'BtnLin2
        '
        Me.BtnLin2.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnLin2.BackgroundImage = CType(resources.GetObject("BtnLin2.BackgroundImage"), System.Drawing.Image)
        Me.BtnLin2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnLin2.ImageIndex = 8
        Me.BtnLin2.Location = New System.Drawing.Point(78, 248)
        Me.BtnLin2.Name = "BtnLin2"
        Me.BtnLin2.Size = New System.Drawing.Size(31, 31)
        Me.BtnLin2.TabIndex = 175
        Me.BtnLin2.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ChkDocPreview)
        Me.TabPage3.Controls.Add(Me.TxtDocPreview)
        Me.TabPage3.Controls.Add(Me.LblInfo)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.TxtDownDist)
        Me.TabPage3.Controls.Add(Me.TxtTopDist)
        Me.TabPage3.Controls.Add(Me.TxtLeftDist)
        Me.TabPage3.Controls.Add(Me.BtnL)
        Me.TabPage3.Controls.Add(Me.BtnR)
        Me.TabPage3.Controls.Add(Me.BtnDn)
        Me.TabPage3.Controls.Add(Me.BtnUp)
        Me.TabPage3.Controls.Add(Me.BtnRow)
        Me.TabPage3.Controls.Add(Me.BtnTbl)
        Me.TabPage3.Controls.Add(Me.BtnPhoto)
        Me.TabPage3.Controls.Add(Me.BtnLin2)
        Me.TabPage3.Controls.Add(Me.BtnBTF)
        Me.TabPage3.Controls.Add(Me.BtnSTB)
        Me.TabPage3.Controls.Add(Me.BtnRec)
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.BtnDsnSave)
        Me.TabPage3.Controls.Add(Me.BtnLeft)
        Me.TabPage3.Controls.Add(Me.BtnCenter)
        Me.TabPage3.Controls.Add(Me.BtnRight)
        Me.TabPage3.Controls.Add(Me.BtnImage)
        Me.TabPage3.Controls.Add(Me.BtnLin)
        Me.TabPage3.Controls.Add(Me.Btntxt)
        Me.TabPage3.Controls.Add(Me.Btnrefresh)
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.BtnBackColor)
        Me.TabPage3.Controls.Add(Me.BtnFocolor)
        Me.TabPage3.Controls.Add(Me.BtnFont)
        Me.TabPage3.Controls.Add(Me.BtnObjDel)
        Me.TabPage3.Controls.Add(Me.Chk67NewDes)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(182, 587)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "ادوات"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ChkDocPreview
        '
        Me.ChkDocPreview.Location = New System.Drawing.Point(91, 41)
        Me.ChkDocPreview.Name = "ChkDocPreview"
        Me.ChkDocPreview.Size = New System.Drawing.Size(85, 19)
        Me.ChkDocPreview.TabIndex = 215
        Me.ChkDocPreview.Text = "معاينة السند رقم"
        Me.ChkDocPreview.UseVisualStyleBackColor = True
        '
        'TxtDocPreview
        '
        Me.TxtDocPreview.BackColor = System.Drawing.SystemColors.Info
        Me.TxtDocPreview.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDocPreview.Location = New System.Drawing.Point(5, 37)
        Me.TxtDocPreview.MaxLength = 15
        Me.TxtDocPreview.Name = "TxtDocPreview"
        Me.TxtDocPreview.Size = New System.Drawing.Size(82, 24)
        Me.TxtDocPreview.TabIndex = 214
        '
        'LblInfo
        '
        Me.LblInfo.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.LblInfo.Location = New System.Drawing.Point(10, 532)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(166, 13)
        Me.LblInfo.TabIndex = 213
        Me.LblInfo.Text = "Save Info"
        Me.LblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.ImageIndex = 13
        Me.Button1.ImageList = Me.ImageList3
        Me.Button1.Location = New System.Drawing.Point(6, 448)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(31, 31)
        Me.Button1.TabIndex = 192
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TxtDownDist
        '
        Me.TxtDownDist.BackColor = System.Drawing.SystemColors.Control
        Me.TxtDownDist.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtDownDist.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TxtDownDist.Location = New System.Drawing.Point(91, 177)
        Me.TxtDownDist.Name = "TxtDownDist"
        Me.TxtDownDist.Size = New System.Drawing.Size(72, 20)
        Me.TxtDownDist.TabIndex = 191
        Me.TxtDownDist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTopDist
        '
        Me.TxtTopDist.BackColor = System.Drawing.SystemColors.Control
        Me.TxtTopDist.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtTopDist.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TxtTopDist.Location = New System.Drawing.Point(91, 79)
        Me.TxtTopDist.Name = "TxtTopDist"
        Me.TxtTopDist.Size = New System.Drawing.Size(72, 20)
        Me.TxtTopDist.TabIndex = 190
        Me.TxtTopDist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtLeftDist
        '
        Me.TxtLeftDist.BackColor = System.Drawing.SystemColors.Control
        Me.TxtLeftDist.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtLeftDist.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TxtLeftDist.Location = New System.Drawing.Point(4, 131)
        Me.TxtLeftDist.Name = "TxtLeftDist"
        Me.TxtLeftDist.Size = New System.Drawing.Size(68, 20)
        Me.TxtLeftDist.TabIndex = 189
        Me.TxtLeftDist.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnL
        '
        Me.BtnL.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnL.BackgroundImage = CType(resources.GetObject("BtnL.BackgroundImage"), System.Drawing.Image)
        Me.BtnL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnL.ImageIndex = 17
        Me.BtnL.Location = New System.Drawing.Point(74, 120)
        Me.BtnL.Name = "BtnL"
        Me.BtnL.Size = New System.Drawing.Size(36, 36)
        Me.BtnL.TabIndex = 188
        Me.BtnL.UseVisualStyleBackColor = False
        '
        'BtnR
        '
        Me.BtnR.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnR.BackgroundImage = CType(resources.GetObject("BtnR.BackgroundImage"), System.Drawing.Image)
        Me.BtnR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnR.ImageIndex = 16
        Me.BtnR.Location = New System.Drawing.Point(144, 121)
        Me.BtnR.Name = "BtnR"
        Me.BtnR.Size = New System.Drawing.Size(36, 36)
        Me.BtnR.TabIndex = 187
        Me.BtnR.UseVisualStyleBackColor = False
        '
        'BtnDn
        '
        Me.BtnDn.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnDn.BackgroundImage = CType(resources.GetObject("BtnDn.BackgroundImage"), System.Drawing.Image)
        Me.BtnDn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnDn.ImageIndex = 14
        Me.BtnDn.Location = New System.Drawing.Point(109, 138)
        Me.BtnDn.Name = "BtnDn"
        Me.BtnDn.Size = New System.Drawing.Size(36, 36)
        Me.BtnDn.TabIndex = 186
        Me.BtnDn.UseVisualStyleBackColor = False
        '
        'BtnUp
        '
        Me.BtnUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnUp.BackgroundImage = CType(resources.GetObject("BtnUp.BackgroundImage"), System.Drawing.Image)
        Me.BtnUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnUp.ImageIndex = 15
        Me.BtnUp.Location = New System.Drawing.Point(109, 103)
        Me.BtnUp.Name = "BtnUp"
        Me.BtnUp.Size = New System.Drawing.Size(36, 36)
        Me.BtnUp.TabIndex = 185
        Me.BtnUp.UseVisualStyleBackColor = False
        '
        'BtnBTF
        '
        Me.BtnBTF.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnBTF.ImageIndex = 12
        Me.BtnBTF.Location = New System.Drawing.Point(6, 285)
        Me.BtnBTF.Name = "BtnBTF"
        Me.BtnBTF.Size = New System.Drawing.Size(31, 31)
        Me.BtnBTF.TabIndex = 174
        Me.BtnBTF.Text = "BF"
        Me.BtnBTF.UseVisualStyleBackColor = False
        '
        'BtnSTB
        '
        Me.BtnSTB.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnSTB.ImageIndex = 12
        Me.BtnSTB.Location = New System.Drawing.Point(43, 285)
        Me.BtnSTB.Name = "BtnSTB"
        Me.BtnSTB.Size = New System.Drawing.Size(31, 31)
        Me.BtnSTB.TabIndex = 173
        Me.BtnSTB.Text = "SB"
        Me.BtnSTB.UseVisualStyleBackColor = False
        '
        'BtnRec
        '
        Me.BtnRec.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnRec.ImageIndex = 12
        Me.BtnRec.ImageList = Me.ImageList3
        Me.BtnRec.Location = New System.Drawing.Point(43, 248)
        Me.BtnRec.Name = "BtnRec"
        Me.BtnRec.Size = New System.Drawing.Size(31, 31)
        Me.BtnRec.TabIndex = 172
        Me.BtnRec.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Bisque
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.ImageKey = "Exit01.ico"
        Me.Button4.ImageList = Me.ImageList3
        Me.Button4.Location = New System.Drawing.Point(39, 548)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(107, 30)
        Me.Button4.TabIndex = 46
        Me.Button4.Tag = ""
        Me.Button4.Text = "خـــــــروج"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.UseVisualStyleBackColor = False
        '
        'BtnDsnSave
        '
        Me.BtnDsnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnDsnSave.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnDsnSave.ForeColor = System.Drawing.Color.Black
        Me.BtnDsnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDsnSave.ImageKey = "SaveData01.ico"
        Me.BtnDsnSave.ImageList = Me.ImageList3
        Me.BtnDsnSave.Location = New System.Drawing.Point(10, 499)
        Me.BtnDsnSave.Name = "BtnDsnSave"
        Me.BtnDsnSave.Size = New System.Drawing.Size(169, 30)
        Me.BtnDsnSave.TabIndex = 45
        Me.BtnDsnSave.Tag = ""
        Me.BtnDsnSave.Text = "حفـــظ التصميــم "
        Me.BtnDsnSave.UseVisualStyleBackColor = False
        '
        'BtnLeft
        '
        Me.BtnLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnLeft.BackgroundImage = CType(resources.GetObject("BtnLeft.BackgroundImage"), System.Drawing.Image)
        Me.BtnLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnLeft.ImageIndex = 9
        Me.BtnLeft.Location = New System.Drawing.Point(78, 285)
        Me.BtnLeft.Name = "BtnLeft"
        Me.BtnLeft.Size = New System.Drawing.Size(31, 31)
        Me.BtnLeft.TabIndex = 44
        Me.BtnLeft.UseVisualStyleBackColor = False
        '
        'BtnCenter
        '
        Me.BtnCenter.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnCenter.ImageIndex = 8
        Me.BtnCenter.ImageList = Me.ImageList3
        Me.BtnCenter.Location = New System.Drawing.Point(113, 285)
        Me.BtnCenter.Name = "BtnCenter"
        Me.BtnCenter.Size = New System.Drawing.Size(31, 31)
        Me.BtnCenter.TabIndex = 43
        Me.BtnCenter.UseVisualStyleBackColor = False
        '
        'BtnRight
        '
        Me.BtnRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnRight.BackgroundImage = CType(resources.GetObject("BtnRight.BackgroundImage"), System.Drawing.Image)
        Me.BtnRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnRight.ImageIndex = 7
        Me.BtnRight.Location = New System.Drawing.Point(148, 285)
        Me.BtnRight.Name = "BtnRight"
        Me.BtnRight.Size = New System.Drawing.Size(31, 31)
        Me.BtnRight.TabIndex = 42
        Me.BtnRight.UseVisualStyleBackColor = False
        '
        'BtnImage
        '
        Me.BtnImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnImage.BackgroundImage = CType(resources.GetObject("BtnImage.BackgroundImage"), System.Drawing.Image)
        Me.BtnImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnImage.ImageIndex = 11
        Me.BtnImage.Location = New System.Drawing.Point(148, 248)
        Me.BtnImage.Name = "BtnImage"
        Me.BtnImage.Size = New System.Drawing.Size(31, 31)
        Me.BtnImage.TabIndex = 41
        Me.BtnImage.UseVisualStyleBackColor = False
        '
        'BtnLin
        '
        Me.BtnLin.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnLin.BackgroundImage = CType(resources.GetObject("BtnLin.BackgroundImage"), System.Drawing.Image)
        Me.BtnLin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnLin.ImageIndex = 8
        Me.BtnLin.Location = New System.Drawing.Point(113, 248)
        Me.BtnLin.Name = "BtnLin"
        Me.BtnLin.Size = New System.Drawing.Size(31, 31)
        Me.BtnLin.TabIndex = 40
        Me.BtnLin.UseVisualStyleBackColor = False
        '
        'Btntxt
        '
        Me.Btntxt.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btntxt.BackgroundImage = CType(resources.GetObject("Btntxt.BackgroundImage"), System.Drawing.Image)
        Me.Btntxt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btntxt.ImageIndex = 8
        Me.Btntxt.Location = New System.Drawing.Point(6, 211)
        Me.Btntxt.Name = "Btntxt"
        Me.Btntxt.Size = New System.Drawing.Size(31, 31)
        Me.Btntxt.TabIndex = 39
        Me.Btntxt.UseVisualStyleBackColor = False
        '
        'Btnrefresh
        '
        Me.Btnrefresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btnrefresh.ImageIndex = 7
        Me.Btnrefresh.ImageList = Me.ImageList1
        Me.Btnrefresh.Location = New System.Drawing.Point(6, 248)
        Me.Btnrefresh.Name = "Btnrefresh"
        Me.Btnrefresh.Size = New System.Drawing.Size(31, 31)
        Me.Btnrefresh.TabIndex = 38
        Me.Btnrefresh.Tag = ""
        Me.Btnrefresh.UseVisualStyleBackColor = False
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
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.ImageKey = "printPreview.ico"
        Me.Button3.ImageList = Me.ImageList3
        Me.Button3.Location = New System.Drawing.Point(3, 5)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(176, 30)
        Me.Button3.TabIndex = 37
        Me.Button3.Text = "معاينة"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'BtnBackColor
        '
        Me.BtnBackColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnBackColor.BackgroundImage = CType(resources.GetObject("BtnBackColor.BackgroundImage"), System.Drawing.Image)
        Me.BtnBackColor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnBackColor.ImageIndex = 3
        Me.BtnBackColor.Location = New System.Drawing.Point(43, 211)
        Me.BtnBackColor.Name = "BtnBackColor"
        Me.BtnBackColor.Size = New System.Drawing.Size(31, 31)
        Me.BtnBackColor.TabIndex = 36
        Me.BtnBackColor.UseVisualStyleBackColor = False
        '
        'BtnFocolor
        '
        Me.BtnFocolor.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnFocolor.BackgroundImage = CType(resources.GetObject("BtnFocolor.BackgroundImage"), System.Drawing.Image)
        Me.BtnFocolor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnFocolor.ImageIndex = 4
        Me.BtnFocolor.Location = New System.Drawing.Point(78, 211)
        Me.BtnFocolor.Name = "BtnFocolor"
        Me.BtnFocolor.Size = New System.Drawing.Size(31, 31)
        Me.BtnFocolor.TabIndex = 35
        Me.BtnFocolor.UseVisualStyleBackColor = False
        '
        'BtnFont
        '
        Me.BtnFont.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnFont.BackgroundImage = CType(resources.GetObject("BtnFont.BackgroundImage"), System.Drawing.Image)
        Me.BtnFont.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnFont.ImageIndex = 1
        Me.BtnFont.Location = New System.Drawing.Point(113, 211)
        Me.BtnFont.Name = "BtnFont"
        Me.BtnFont.Size = New System.Drawing.Size(31, 31)
        Me.BtnFont.TabIndex = 34
        Me.BtnFont.UseVisualStyleBackColor = False
        '
        'BtnObjDel
        '
        Me.BtnObjDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnObjDel.BackgroundImage = CType(resources.GetObject("BtnObjDel.BackgroundImage"), System.Drawing.Image)
        Me.BtnObjDel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnObjDel.ImageIndex = 0
        Me.BtnObjDel.Location = New System.Drawing.Point(148, 211)
        Me.BtnObjDel.Name = "BtnObjDel"
        Me.BtnObjDel.Size = New System.Drawing.Size(31, 31)
        Me.BtnObjDel.TabIndex = 33
        Me.BtnObjDel.UseVisualStyleBackColor = False
        '
        'Chk67NewDes
        '
        Me.Chk67NewDes.Location = New System.Drawing.Point(10, 476)
        Me.Chk67NewDes.Name = "Chk67NewDes"
        Me.Chk67NewDes.Size = New System.Drawing.Size(166, 17)
        Me.Chk67NewDes.TabIndex = 193
        Me.Chk67NewDes.Text = "تصميم جديد"
        Me.Chk67NewDes.UseVisualStyleBackColor = True
        '
        'Txt2
        '
        Me.Txt2.BackColor = System.Drawing.Color.SandyBrown
        Me.Txt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt2.Location = New System.Drawing.Point(4, 417)
        Me.Txt2.Multiline = True
        Me.Txt2.Name = "Txt2"
        Me.Txt2.ReadOnly = True
        Me.Txt2.Size = New System.Drawing.Size(180, 23)
        Me.Txt2.TabIndex = 11
        '
        'Txtinformation
        '
        Me.Txtinformation.BackColor = System.Drawing.Color.NavajoWhite
        Me.Txtinformation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txtinformation.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Txtinformation.Location = New System.Drawing.Point(4, 475)
        Me.Txtinformation.Multiline = True
        Me.Txtinformation.Name = "Txtinformation"
        Me.Txtinformation.Size = New System.Drawing.Size(180, 51)
        Me.Txtinformation.TabIndex = 10
        Me.Txtinformation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DGV1
        '
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.ColumnHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.Location = New System.Drawing.Point(4, 35)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(180, 108)
        Me.DGV1.TabIndex = 1
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TxtPhotoPath
        '
        Me.TxtPhotoPath.BackColor = System.Drawing.Color.LightBlue
        Me.TxtPhotoPath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtPhotoPath.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.TxtPhotoPath.Location = New System.Drawing.Point(4, 446)
        Me.TxtPhotoPath.Multiline = True
        Me.TxtPhotoPath.Name = "TxtPhotoPath"
        Me.TxtPhotoPath.ReadOnly = True
        Me.TxtPhotoPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPhotoPath.Size = New System.Drawing.Size(180, 23)
        Me.TxtPhotoPath.TabIndex = 22
        '
        'DGV2
        '
        Me.DGV2.AllowUserToResizeRows = False
        Me.DGV2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGV2.Location = New System.Drawing.Point(4, 178)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(180, 108)
        Me.DGV2.TabIndex = 23
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 10
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.ReshowDelay = 500
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "download.jpg")
        Me.ImageList2.Images.SetKeyName(1, "My Fonts.ico")
        Me.ImageList2.Images.SetKeyName(2, "images (2).jpg")
        Me.ImageList2.Images.SetKeyName(3, "d1.jpg")
        Me.ImageList2.Images.SetKeyName(4, "images (1).jpg")
        Me.ImageList2.Images.SetKeyName(5, "back_2.ico")
        Me.ImageList2.Images.SetKeyName(6, "mail_reply_all.ico")
        Me.ImageList2.Images.SetKeyName(7, "refresh.ico")
        Me.ImageList2.Images.SetKeyName(8, "Execute.ico")
        Me.ImageList2.Images.SetKeyName(9, "redesign.ico")
        Me.ImageList2.Images.SetKeyName(10, "redesign01.ico")
        '
        'OpenD1
        '
        Me.OpenD1.FileName = "OpenFileDialog1"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.GRB1)
        Me.Panel1.Location = New System.Drawing.Point(4, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(828, 665)
        Me.Panel1.TabIndex = 6
        '
        'GRB1
        '
        Me.GRB1.BackColor = System.Drawing.Color.White
        Me.GRB1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GRB1.Location = New System.Drawing.Point(4, -2)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB1.Size = New System.Drawing.Size(808, 1168)
        Me.GRB1.TabIndex = 0
        Me.GRB1.TabStop = False
        '
        'ppdCoreSample
        '
        Me.ppdCoreSample.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ppdCoreSample.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ppdCoreSample.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppdCoreSample.Document = Me.pdocCoreSample
        Me.ppdCoreSample.Enabled = True
        Me.ppdCoreSample.Icon = CType(resources.GetObject("ppdCoreSample.Icon"), System.Drawing.Icon)
        Me.ppdCoreSample.Name = "ppdCoreSample"
        Me.ppdCoreSample.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(830, 54)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(190, 613)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.BackgroundImage = CType(resources.GetObject("TabPage1.BackgroundImage"), System.Drawing.Image)
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.VSCRowHeight)
        Me.TabPage1.Controls.Add(Me.VSCRowTop)
        Me.TabPage1.Controls.Add(Me.TxtRowH)
        Me.TabPage1.Controls.Add(Me.TxtRowT)
        Me.TabPage1.Controls.Add(Me.VSCTblHeight)
        Me.TabPage1.Controls.Add(Me.VSCTblTop)
        Me.TabPage1.Controls.Add(Me.TxtTblH)
        Me.TabPage1.Controls.Add(Me.TxtTblT)
        Me.TabPage1.Controls.Add(Me.TxtDesCase)
        Me.TabPage1.Controls.Add(Me.TxtDocType)
        Me.TabPage1.Controls.Add(Me.TxtDsnName)
        Me.TabPage1.Controls.Add(Me.TxtDsnFile)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.DGV2)
        Me.TabPage1.Controls.Add(Me.TxtPhotoPath)
        Me.TabPage1.Controls.Add(Me.Txt2)
        Me.TabPage1.Controls.Add(Me.Txtinformation)
        Me.TabPage1.Controls.Add(Me.DGV1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(182, 587)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "الحقول "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label5.Location = New System.Drawing.Point(29, 299)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 22)
        Me.Label5.TabIndex = 211
        Me.Label5.Text = "حدود السطر"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(102, 299)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 22)
        Me.Label4.TabIndex = 210
        Me.Label4.Text = "حدود الجدول"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VSCRowHeight
        '
        Me.VSCRowHeight.Location = New System.Drawing.Point(77, 359)
        Me.VSCRowHeight.Maximum = 1100
        Me.VSCRowHeight.Name = "VSCRowHeight"
        Me.VSCRowHeight.Size = New System.Drawing.Size(23, 30)
        Me.VSCRowHeight.TabIndex = 209
        '
        'VSCRowTop
        '
        Me.VSCRowTop.Location = New System.Drawing.Point(77, 326)
        Me.VSCRowTop.Maximum = 1100
        Me.VSCRowTop.Name = "VSCRowTop"
        Me.VSCRowTop.Size = New System.Drawing.Size(23, 30)
        Me.VSCRowTop.SmallChange = 2
        Me.VSCRowTop.TabIndex = 208
        '
        'TxtRowH
        '
        Me.TxtRowH.BackColor = System.Drawing.Color.SandyBrown
        Me.TxtRowH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtRowH.Location = New System.Drawing.Point(33, 363)
        Me.TxtRowH.Multiline = True
        Me.TxtRowH.Name = "TxtRowH"
        Me.TxtRowH.ReadOnly = True
        Me.TxtRowH.Size = New System.Drawing.Size(42, 23)
        Me.TxtRowH.TabIndex = 207
        '
        'TxtRowT
        '
        Me.TxtRowT.BackColor = System.Drawing.Color.SandyBrown
        Me.TxtRowT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtRowT.Location = New System.Drawing.Point(33, 331)
        Me.TxtRowT.Multiline = True
        Me.TxtRowT.Name = "TxtRowT"
        Me.TxtRowT.ReadOnly = True
        Me.TxtRowT.Size = New System.Drawing.Size(42, 23)
        Me.TxtRowT.TabIndex = 206
        '
        'VSCTblHeight
        '
        Me.VSCTblHeight.Location = New System.Drawing.Point(154, 357)
        Me.VSCTblHeight.Maximum = 1100
        Me.VSCTblHeight.Name = "VSCTblHeight"
        Me.VSCTblHeight.Size = New System.Drawing.Size(23, 30)
        Me.VSCTblHeight.TabIndex = 205
        '
        'VSCTblTop
        '
        Me.VSCTblTop.Location = New System.Drawing.Point(154, 324)
        Me.VSCTblTop.Maximum = 1100
        Me.VSCTblTop.Name = "VSCTblTop"
        Me.VSCTblTop.Size = New System.Drawing.Size(23, 30)
        Me.VSCTblTop.SmallChange = 2
        Me.VSCTblTop.TabIndex = 204
        '
        'TxtTblH
        '
        Me.TxtTblH.BackColor = System.Drawing.Color.SandyBrown
        Me.TxtTblH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtTblH.Location = New System.Drawing.Point(110, 361)
        Me.TxtTblH.Multiline = True
        Me.TxtTblH.Name = "TxtTblH"
        Me.TxtTblH.ReadOnly = True
        Me.TxtTblH.Size = New System.Drawing.Size(42, 23)
        Me.TxtTblH.TabIndex = 203
        '
        'TxtTblT
        '
        Me.TxtTblT.BackColor = System.Drawing.Color.SandyBrown
        Me.TxtTblT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtTblT.Location = New System.Drawing.Point(110, 329)
        Me.TxtTblT.Multiline = True
        Me.TxtTblT.Name = "TxtTblT"
        Me.TxtTblT.ReadOnly = True
        Me.TxtTblT.Size = New System.Drawing.Size(42, 23)
        Me.TxtTblT.TabIndex = 202
        '
        'TxtDesCase
        '
        Me.TxtDesCase.BackColor = System.Drawing.SystemColors.Info
        Me.TxtDesCase.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDesCase.Location = New System.Drawing.Point(5, 554)
        Me.TxtDesCase.MaxLength = 15
        Me.TxtDesCase.Name = "TxtDesCase"
        Me.TxtDesCase.Size = New System.Drawing.Size(43, 24)
        Me.TxtDesCase.TabIndex = 188
        '
        'TxtDocType
        '
        Me.TxtDocType.BackColor = System.Drawing.SystemColors.Info
        Me.TxtDocType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDocType.Location = New System.Drawing.Point(5, 529)
        Me.TxtDocType.MaxLength = 15
        Me.TxtDocType.Name = "TxtDocType"
        Me.TxtDocType.Size = New System.Drawing.Size(43, 24)
        Me.TxtDocType.TabIndex = 187
        '
        'TxtDsnName
        '
        Me.TxtDsnName.BackColor = System.Drawing.SystemColors.Info
        Me.TxtDsnName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDsnName.Location = New System.Drawing.Point(49, 554)
        Me.TxtDsnName.MaxLength = 15
        Me.TxtDsnName.Name = "TxtDsnName"
        Me.TxtDsnName.Size = New System.Drawing.Size(130, 24)
        Me.TxtDsnName.TabIndex = 186
        '
        'TxtDsnFile
        '
        Me.TxtDsnFile.BackColor = System.Drawing.SystemColors.Info
        Me.TxtDsnFile.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDsnFile.Location = New System.Drawing.Point(49, 529)
        Me.TxtDsnFile.MaxLength = 15
        Me.TxtDsnFile.Name = "TxtDsnFile"
        Me.TxtDsnFile.Size = New System.Drawing.Size(130, 24)
        Me.TxtDsnFile.TabIndex = 185
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(4, 149)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(180, 22)
        Me.Label3.TabIndex = 180
        Me.Label3.Text = "حقــول الجــدول "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(4, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 22)
        Me.Label2.TabIndex = 179
        Me.Label2.Text = "الحقــول العــامة "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbDsnLst
        '
        Me.CmbDsnLst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDsnLst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbDsnLst.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbDsnLst.FormattingEnabled = True
        Me.CmbDsnLst.Location = New System.Drawing.Point(834, 24)
        Me.CmbDsnLst.Name = "CmbDsnLst"
        Me.CmbDsnLst.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmbDsnLst.Size = New System.Drawing.Size(180, 24)
        Me.CmbDsnLst.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(877, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "برجـــاء اختيــار التصميم "
        '
        'Form67
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 669)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CmbDsnLst)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Form67"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form67"
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
