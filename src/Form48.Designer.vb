Partial Class Form48
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form48))
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.BtnNew = New System.Windows.Forms.RadioButton
        Me.BtnEdit = New System.Windows.Forms.RadioButton
        Me.BtnDelete = New System.Windows.Forms.RadioButton
        Me.BtnReview = New System.Windows.Forms.RadioButton
        Me.BtnSave = New System.Windows.Forms.RadioButton
        Me.BtnExit = New System.Windows.Forms.RadioButton
        Me.BtnImpData = New System.Windows.Forms.Button
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.BDN = New System.Windows.Forms.Button
        Me.BUP = New System.Windows.Forms.Button
        Me.BtnSearch = New System.Windows.Forms.Button
        Me.BtnCarSearch = New System.Windows.Forms.Button
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MskUDateA = New System.Windows.Forms.MaskedTextBox
        Me.TxtEstUserName = New System.Windows.Forms.TextBox
        Me.TxtEstUserNo = New System.Windows.Forms.TextBox
        Me.ReDesWindow48TSM = New System.Windows.Forms.ToolStripMenuItem
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SaveDsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.GRB11 = New System.Windows.Forms.GroupBox
        Me.TxtItmQnt = New System.Windows.Forms.TextBox
        Me.BtnDel = New System.Windows.Forms.Button
        Me.LblTOTDB = New System.Windows.Forms.Label
        Me.TxtAmntTot = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.RdMaintOk = New System.Windows.Forms.RadioButton
        Me.MskUTimeA = New System.Windows.Forms.MaskedTextBox
        Me.TxtNotes = New System.Windows.Forms.TextBox
        Me.LblNotes = New System.Windows.Forms.Label
        Me.RdMaintNo = New System.Windows.Forms.RadioButton
        Me.TxtRef = New System.Windows.Forms.TextBox
        Me.LblRef = New System.Windows.Forms.Label
        Me.LblDlvry = New System.Windows.Forms.Label
        Me.GRB6 = New System.Windows.Forms.GroupBox
        Me.LblCarYear = New System.Windows.Forms.Label
        Me.LblLwhaNo = New System.Windows.Forms.Label
        Me.LblShasiNo = New System.Windows.Forms.Label
        Me.TxtCarYear = New System.Windows.Forms.TextBox
        Me.TxtLwhaNo = New System.Windows.Forms.TextBox
        Me.TxtShasiNo = New System.Windows.Forms.TextBox
        Me.CmbOwnerType = New System.Windows.Forms.ComboBox
        Me.LblOwnerType = New System.Windows.Forms.Label
        Me.LblserNo = New System.Windows.Forms.Label
        Me.TxtserNo = New System.Windows.Forms.TextBox
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.CombNoCopy01 = New System.Windows.Forms.ComboBox
        Me.DTPFTime = New System.Windows.Forms.DateTimePicker
        Me.LblTime = New System.Windows.Forms.Label
        Me.TXTNO = New System.Windows.Forms.TextBox
        Me.L1 = New System.Windows.Forms.Label
        Me.Btnprint = New System.Windows.Forms.RadioButton
        Me.GRB1 = New System.Windows.Forms.GroupBox
        Me.CombNo = New System.Windows.Forms.ComboBox
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.GRB8 = New System.Windows.Forms.GroupBox
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel
        Me.GRB9 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.MskStartDate = New System.Windows.Forms.MaskedTextBox
        Me.TxtItmPrice = New System.Windows.Forms.TextBox
        Me.LblMaintNotes = New System.Windows.Forms.Label
        Me.TxtMaintNotes = New System.Windows.Forms.TextBox
        Me.TxtItmName = New System.Windows.Forms.TextBox
        Me.LblMaintDayes = New System.Windows.Forms.Label
        Me.LblStartDate = New System.Windows.Forms.Label
        Me.LblMaintKM = New System.Windows.Forms.Label
        Me.TxtMaintDayes = New System.Windows.Forms.TextBox
        Me.TxtMaintKM = New System.Windows.Forms.TextBox
        Me.LblItm = New System.Windows.Forms.Label
        Me.TxtItmNo = New System.Windows.Forms.TextBox
        Me.BtnItmSearch = New System.Windows.Forms.Button
        Me.BtnAddWay = New System.Windows.Forms.Button
        Me.RdMaintWithDayes = New System.Windows.Forms.RadioButton
        Me.RdMaintWithKM = New System.Windows.Forms.RadioButton
        Me.LblItmMaintKind = New System.Windows.Forms.Label
        Me.LblKmRead = New System.Windows.Forms.Label
        Me.TxtKmRead = New System.Windows.Forms.TextBox
        Me.PopUpMenu.SuspendLayout()
        Me.GRB11.SuspendLayout()
        Me.GRB6.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB1.SuspendLayout()
        Me.GRB8.SuspendLayout()
        Me.FLP1.SuspendLayout()
        Me.GRB9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnNew
        '
        Me.BtnNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnNew.BackColor = System.Drawing.Color.LightBlue
        Me.BtnNew.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNew.Location = New System.Drawing.Point(511, 3)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(80, 40)
        Me.BtnNew.TabIndex = 128
        Me.BtnNew.TabStop = True
        Me.BtnNew.Text = "انشاء"
        Me.BtnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnEdit
        '
        Me.BtnEdit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnEdit.BackColor = System.Drawing.Color.LightBlue
        Me.BtnEdit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEdit.Location = New System.Drawing.Point(431, 3)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(80, 40)
        Me.BtnEdit.TabIndex = 84
        Me.BtnEdit.TabStop = True
        Me.BtnEdit.Text = "تعديل"
        Me.BtnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        Me.BtnDelete.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnDelete.AutoCheck = False
        Me.BtnDelete.BackColor = System.Drawing.Color.LightBlue
        Me.BtnDelete.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.Image = CType(resources.GetObject("BtnDelete.Image"), System.Drawing.Image)
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelete.Location = New System.Drawing.Point(351, 3)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(80, 40)
        Me.BtnDelete.TabIndex = 85
        Me.BtnDelete.TabStop = True
        Me.BtnDelete.Text = "الغاء"
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnReview
        '
        Me.BtnReview.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnReview.BackColor = System.Drawing.Color.LightBlue
        Me.BtnReview.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnReview.Image = CType(resources.GetObject("BtnReview.Image"), System.Drawing.Image)
        Me.BtnReview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReview.Location = New System.Drawing.Point(271, 3)
        Me.BtnReview.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnReview.Name = "BtnReview"
        Me.BtnReview.Size = New System.Drawing.Size(80, 40)
        Me.BtnReview.TabIndex = 86
        Me.BtnReview.TabStop = True
        Me.BtnReview.Text = "عرض"
        Me.BtnReview.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnReview.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnSave.BackColor = System.Drawing.Color.LightBlue
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(191, 3)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(80, 40)
        Me.BtnSave.TabIndex = 87
        Me.BtnSave.TabStop = True
        Me.BtnSave.Text = "حفظ"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnExit.AutoCheck = False
        Me.BtnExit.BackColor = System.Drawing.Color.LightBlue
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(7, 3)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(104, 40)
        Me.BtnExit.TabIndex = 89
        Me.BtnExit.TabStop = True
        Me.BtnExit.Text = "خــروج"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnImpData
        '
        Me.BtnImpData.ImageIndex = 2
        Me.BtnImpData.ImageList = Me.ImageList2
        Me.BtnImpData.Location = New System.Drawing.Point(253, 8)
        Me.BtnImpData.Name = "BtnImpData"
        Me.BtnImpData.Size = New System.Drawing.Size(48, 34)
        Me.BtnImpData.TabIndex = 192
        Me.BtnImpData.TabStop = False
        Me.BtnImpData.UseVisualStyleBackColor = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "up1.jpg")
        Me.ImageList2.Images.SetKeyName(1, "down.ico")
        Me.ImageList2.Images.SetKeyName(2, "ImpExp.ico")
        Me.ImageList2.Images.SetKeyName(3, "Search.ico")
        Me.ImageList2.Images.SetKeyName(4, "old_edit_find_replace.ico")
        Me.ImageList2.Images.SetKeyName(5, "Zerode-Plump-Search.ico")
        Me.ImageList2.Images.SetKeyName(6, "Uriy1966-Steel-System-Search.ico")
        '
        'BDN
        '
        Me.BDN.ImageIndex = 1
        Me.BDN.ImageList = Me.ImageList2
        Me.BDN.Location = New System.Drawing.Point(320, 8)
        Me.BDN.Name = "BDN"
        Me.BDN.Size = New System.Drawing.Size(29, 34)
        Me.BDN.TabIndex = 103
        Me.BDN.UseVisualStyleBackColor = True
        '
        'BUP
        '
        Me.BUP.ImageIndex = 0
        Me.BUP.ImageList = Me.ImageList2
        Me.BUP.Location = New System.Drawing.Point(350, 8)
        Me.BUP.Name = "BUP"
        Me.BUP.Size = New System.Drawing.Size(29, 34)
        Me.BUP.TabIndex = 102
        Me.BUP.UseVisualStyleBackColor = True
        '
        'BtnSearch
        '
        Me.BtnSearch.ImageIndex = 5
        Me.BtnSearch.ImageList = Me.ImageList2
        Me.BtnSearch.Location = New System.Drawing.Point(271, 8)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnSearch.TabIndex = 104
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'BtnCarSearch
        '
        Me.BtnCarSearch.ImageIndex = 5
        Me.BtnCarSearch.ImageList = Me.ImageList2
        Me.BtnCarSearch.Location = New System.Drawing.Point(9, 9)
        Me.BtnCarSearch.Name = "BtnCarSearch"
        Me.BtnCarSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnCarSearch.TabIndex = 121
        Me.BtnCarSearch.TabStop = False
        Me.BtnCarSearch.UseVisualStyleBackColor = True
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
        Me.ppdCoreSample.Icon = CType(resources.GetObject("ppdCoreSample.Icon"), System.Drawing.Icon)
        Me.ppdCoreSample.Name = "ppdCoreSample"
        Me.ppdCoreSample.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Kyo-Tux-Phuzion-Sign-Select.ico")
        Me.ImageList1.Images.SetKeyName(1, "ico_compstui0004.ico")
        Me.ImageList1.Images.SetKeyName(2, "Down01.bmp")
        Me.ImageList1.Images.SetKeyName(3, "ErrorPic01.jpg")
        '
        'MskUDateA
        '
        Me.MskUDateA.Location = New System.Drawing.Point(195, 9)
        Me.MskUDateA.Mask = "00 /00 /0000"
        Me.MskUDateA.Name = "MskUDateA"
        Me.MskUDateA.Size = New System.Drawing.Size(75, 20)
        Me.MskUDateA.TabIndex = 238
        Me.MskUDateA.Visible = False
        '
        'TxtEstUserName
        '
        Me.TxtEstUserName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserName.Location = New System.Drawing.Point(75, 9)
        Me.TxtEstUserName.Name = "TxtEstUserName"
        Me.TxtEstUserName.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserName.TabIndex = 241
        Me.TxtEstUserName.Visible = False
        '
        'TxtEstUserNo
        '
        Me.TxtEstUserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEstUserNo.Location = New System.Drawing.Point(135, 9)
        Me.TxtEstUserNo.Name = "TxtEstUserNo"
        Me.TxtEstUserNo.Size = New System.Drawing.Size(54, 24)
        Me.TxtEstUserNo.TabIndex = 240
        Me.TxtEstUserNo.Visible = False
        '
        'ReDesWindow48TSM
        '
        Me.ReDesWindow48TSM.Name = "ReDesWindow48TSM"
        Me.ReDesWindow48TSM.Size = New System.Drawing.Size(177, 22)
        Me.ReDesWindow48TSM.Text = "اعادة تصميم النافذة"
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveDsMenu, Me.ReDesWindow48TSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.Size = New System.Drawing.Size(178, 48)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'SaveDsMenu
        '
        Me.SaveDsMenu.Name = "SaveDsMenu"
        Me.SaveDsMenu.Size = New System.Drawing.Size(177, 22)
        Me.SaveDsMenu.Text = "حفـظ تصميـم الجـدول"
        '
        'GRB11
        '
        Me.GRB11.Controls.Add(Me.TxtItmQnt)
        Me.GRB11.Controls.Add(Me.BtnDel)
        Me.GRB11.Controls.Add(Me.LblTOTDB)
        Me.GRB11.Controls.Add(Me.TxtAmntTot)
        Me.GRB11.Controls.Add(Me.Label18)
        Me.GRB11.Location = New System.Drawing.Point(6, 579)
        Me.GRB11.Name = "GRB11"
        Me.GRB11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB11.Size = New System.Drawing.Size(590, 43)
        Me.GRB11.TabIndex = 233
        Me.GRB11.TabStop = False
        '
        'TxtItmQnt
        '
        Me.TxtItmQnt.BackColor = System.Drawing.Color.LightBlue
        Me.TxtItmQnt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItmQnt.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtItmQnt.Location = New System.Drawing.Point(413, 11)
        Me.TxtItmQnt.Name = "TxtItmQnt"
        Me.TxtItmQnt.Size = New System.Drawing.Size(73, 24)
        Me.TxtItmQnt.TabIndex = 175
        Me.TxtItmQnt.TabStop = False
        '
        'BtnDel
        '
        Me.BtnDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnDel.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDel.ImageIndex = 3
        Me.BtnDel.ImageList = Me.ImageList1
        Me.BtnDel.Location = New System.Drawing.Point(7, 11)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(108, 30)
        Me.BtnDel.TabIndex = 245
        Me.BtnDel.TabStop = False
        Me.BtnDel.Text = "حذف"
        Me.BtnDel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDel.UseVisualStyleBackColor = False
        '
        'LblTOTDB
        '
        Me.LblTOTDB.BackColor = System.Drawing.Color.LightGray
        Me.LblTOTDB.Location = New System.Drawing.Point(491, 11)
        Me.LblTOTDB.Name = "LblTOTDB"
        Me.LblTOTDB.Size = New System.Drawing.Size(90, 22)
        Me.LblTOTDB.TabIndex = 174
        Me.LblTOTDB.Text = "اجمالي الكميات "
        Me.LblTOTDB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtAmntTot
        '
        Me.TxtAmntTot.BackColor = System.Drawing.Color.MistyRose
        Me.TxtAmntTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmntTot.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtAmntTot.Location = New System.Drawing.Point(233, 11)
        Me.TxtAmntTot.Name = "TxtAmntTot"
        Me.TxtAmntTot.Size = New System.Drawing.Size(73, 24)
        Me.TxtAmntTot.TabIndex = 147
        Me.TxtAmntTot.TabStop = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.LightGray
        Me.Label18.Location = New System.Drawing.Point(311, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 22)
        Me.Label18.TabIndex = 146
        Me.Label18.Text = "صافي  الصيانة"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RdMaintOk
        '
        Me.RdMaintOk.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdMaintOk.Location = New System.Drawing.Point(136, 74)
        Me.RdMaintOk.Name = "RdMaintOk"
        Me.RdMaintOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdMaintOk.Size = New System.Drawing.Size(120, 22)
        Me.RdMaintOk.TabIndex = 23
        Me.RdMaintOk.TabStop = True
        Me.RdMaintOk.Text = "تفعيل"
        Me.RdMaintOk.UseVisualStyleBackColor = False
        '
        'MskUTimeA
        '
        Me.MskUTimeA.Location = New System.Drawing.Point(13, 11)
        Me.MskUTimeA.Mask = "00:00:00"
        Me.MskUTimeA.Name = "MskUTimeA"
        Me.MskUTimeA.Size = New System.Drawing.Size(56, 20)
        Me.MskUTimeA.TabIndex = 239
        Me.MskUTimeA.ValidatingType = GetType(Date)
        Me.MskUTimeA.Visible = False
        '
        'TxtNotes
        '
        Me.TxtNotes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtNotes.Location = New System.Drawing.Point(214, 101)
        Me.TxtNotes.Name = "TxtNotes"
        Me.TxtNotes.Size = New System.Drawing.Size(270, 24)
        Me.TxtNotes.TabIndex = 25
        '
        'LblNotes
        '
        Me.LblNotes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblNotes.Location = New System.Drawing.Point(493, 101)
        Me.LblNotes.Name = "LblNotes"
        Me.LblNotes.Size = New System.Drawing.Size(95, 20)
        Me.LblNotes.TabIndex = 123
        Me.LblNotes.Text = "الملاحظــــات"
        '
        'RdMaintNo
        '
        Me.RdMaintNo.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdMaintNo.Location = New System.Drawing.Point(10, 74)
        Me.RdMaintNo.Name = "RdMaintNo"
        Me.RdMaintNo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdMaintNo.Size = New System.Drawing.Size(120, 22)
        Me.RdMaintNo.TabIndex = 24
        Me.RdMaintNo.TabStop = True
        Me.RdMaintNo.Text = "ايقاف"
        Me.RdMaintNo.UseVisualStyleBackColor = False
        '
        'TxtRef
        '
        Me.TxtRef.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtRef.Location = New System.Drawing.Point(9, 101)
        Me.TxtRef.Name = "TxtRef"
        Me.TxtRef.Size = New System.Drawing.Size(121, 24)
        Me.TxtRef.TabIndex = 26
        '
        'LblRef
        '
        Me.LblRef.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblRef.Location = New System.Drawing.Point(136, 101)
        Me.LblRef.Name = "LblRef"
        Me.LblRef.Size = New System.Drawing.Size(72, 24)
        Me.LblRef.TabIndex = 124
        Me.LblRef.Text = "المرجع"
        '
        'LblDlvry
        '
        Me.LblDlvry.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblDlvry.Location = New System.Drawing.Point(263, 74)
        Me.LblDlvry.Name = "LblDlvry"
        Me.LblDlvry.Size = New System.Drawing.Size(97, 22)
        Me.LblDlvry.TabIndex = 122
        Me.LblDlvry.Text = "حالة الصيانة"
        '
        'GRB6
        '
        Me.GRB6.Controls.Add(Me.TxtRef)
        Me.GRB6.Controls.Add(Me.LblCarYear)
        Me.GRB6.Controls.Add(Me.LblRef)
        Me.GRB6.Controls.Add(Me.LblLwhaNo)
        Me.GRB6.Controls.Add(Me.TxtNotes)
        Me.GRB6.Controls.Add(Me.LblShasiNo)
        Me.GRB6.Controls.Add(Me.LblNotes)
        Me.GRB6.Controls.Add(Me.TxtCarYear)
        Me.GRB6.Controls.Add(Me.TxtLwhaNo)
        Me.GRB6.Controls.Add(Me.TxtShasiNo)
        Me.GRB6.Controls.Add(Me.CmbOwnerType)
        Me.GRB6.Controls.Add(Me.LblOwnerType)
        Me.GRB6.Controls.Add(Me.LblserNo)
        Me.GRB6.Controls.Add(Me.TxtserNo)
        Me.GRB6.Controls.Add(Me.RdMaintNo)
        Me.GRB6.Controls.Add(Me.RdMaintOk)
        Me.GRB6.Controls.Add(Me.BtnCarSearch)
        Me.GRB6.Controls.Add(Me.LblDlvry)
        Me.GRB6.Location = New System.Drawing.Point(3, 103)
        Me.GRB6.Name = "GRB6"
        Me.GRB6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB6.Size = New System.Drawing.Size(590, 130)
        Me.GRB6.TabIndex = 230
        Me.GRB6.TabStop = False
        Me.GRB6.Text = "اختر السيارة"
        '
        'LblCarYear
        '
        Me.LblCarYear.BackColor = System.Drawing.Color.Snow
        Me.LblCarYear.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblCarYear.ForeColor = System.Drawing.Color.Black
        Me.LblCarYear.Location = New System.Drawing.Point(489, 74)
        Me.LblCarYear.Name = "LblCarYear"
        Me.LblCarYear.Size = New System.Drawing.Size(95, 20)
        Me.LblCarYear.TabIndex = 131
        Me.LblCarYear.Text = "سنة الصنع"
        '
        'LblLwhaNo
        '
        Me.LblLwhaNo.BackColor = System.Drawing.Color.Snow
        Me.LblLwhaNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblLwhaNo.ForeColor = System.Drawing.Color.Black
        Me.LblLwhaNo.Location = New System.Drawing.Point(489, 48)
        Me.LblLwhaNo.Name = "LblLwhaNo"
        Me.LblLwhaNo.Size = New System.Drawing.Size(95, 20)
        Me.LblLwhaNo.TabIndex = 130
        Me.LblLwhaNo.Text = "رقم اللوحة  *"
        '
        'LblShasiNo
        '
        Me.LblShasiNo.BackColor = System.Drawing.Color.Snow
        Me.LblShasiNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblShasiNo.ForeColor = System.Drawing.Color.Black
        Me.LblShasiNo.Location = New System.Drawing.Point(262, 48)
        Me.LblShasiNo.Name = "LblShasiNo"
        Me.LblShasiNo.Size = New System.Drawing.Size(95, 20)
        Me.LblShasiNo.TabIndex = 129
        Me.LblShasiNo.Text = "رقم الهيكل *"
        '
        'TxtCarYear
        '
        Me.TxtCarYear.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCarYear.Location = New System.Drawing.Point(368, 74)
        Me.TxtCarYear.Name = "TxtCarYear"
        Me.TxtCarYear.Size = New System.Drawing.Size(115, 24)
        Me.TxtCarYear.TabIndex = 128
        '
        'TxtLwhaNo
        '
        Me.TxtLwhaNo.AcceptsTab = True
        Me.TxtLwhaNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtLwhaNo.Location = New System.Drawing.Point(368, 48)
        Me.TxtLwhaNo.Name = "TxtLwhaNo"
        Me.TxtLwhaNo.Size = New System.Drawing.Size(115, 24)
        Me.TxtLwhaNo.TabIndex = 127
        '
        'TxtShasiNo
        '
        Me.TxtShasiNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtShasiNo.Location = New System.Drawing.Point(10, 48)
        Me.TxtShasiNo.Name = "TxtShasiNo"
        Me.TxtShasiNo.Size = New System.Drawing.Size(246, 24)
        Me.TxtShasiNo.TabIndex = 126
        '
        'CmbOwnerType
        '
        Me.CmbOwnerType.FormattingEnabled = True
        Me.CmbOwnerType.Location = New System.Drawing.Point(124, 23)
        Me.CmbOwnerType.Name = "CmbOwnerType"
        Me.CmbOwnerType.Size = New System.Drawing.Size(132, 21)
        Me.CmbOwnerType.TabIndex = 132
        '
        'LblOwnerType
        '
        Me.LblOwnerType.BackColor = System.Drawing.Color.Snow
        Me.LblOwnerType.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblOwnerType.ForeColor = System.Drawing.Color.Black
        Me.LblOwnerType.Location = New System.Drawing.Point(261, 23)
        Me.LblOwnerType.Name = "LblOwnerType"
        Me.LblOwnerType.Size = New System.Drawing.Size(92, 20)
        Me.LblOwnerType.TabIndex = 125
        Me.LblOwnerType.Text = "نوع الملكية *"
        '
        'LblserNo
        '
        Me.LblserNo.BackColor = System.Drawing.Color.Snow
        Me.LblserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblserNo.ForeColor = System.Drawing.Color.Black
        Me.LblserNo.Location = New System.Drawing.Point(489, 23)
        Me.LblserNo.Name = "LblserNo"
        Me.LblserNo.Size = New System.Drawing.Size(95, 20)
        Me.LblserNo.TabIndex = 124
        Me.LblserNo.Text = "تسلسل"
        '
        'TxtserNo
        '
        Me.TxtserNo.AcceptsTab = True
        Me.TxtserNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtserNo.Location = New System.Drawing.Point(368, 23)
        Me.TxtserNo.Name = "TxtserNo"
        Me.TxtserNo.Size = New System.Drawing.Size(115, 24)
        Me.TxtserNo.TabIndex = 123
        '
        'MskFDATE
        '
        Me.MskFDATE.AllowDrop = True
        Me.MskFDATE.Location = New System.Drawing.Point(130, 12)
        Me.MskFDATE.Mask = "00 /00 /0000"
        Me.MskFDATE.Name = "MskFDATE"
        Me.MskFDATE.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskFDATE.Size = New System.Drawing.Size(67, 20)
        Me.MskFDATE.TabIndex = 15
        Me.MskFDATE.ValidatingType = GetType(Date)
        '
        'DGV1
        '
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGV1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGV1.ColumnHeadersHeight = 25
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle14
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(6, 13)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.RowHeadersWidth = 25
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(578, 162)
        Me.DGV1.TabIndex = 201
        '
        'CombNoCopy01
        '
        Me.CombNoCopy01.FormattingEnabled = True
        Me.CombNoCopy01.Location = New System.Drawing.Point(104, 11)
        Me.CombNoCopy01.Name = "CombNoCopy01"
        Me.CombNoCopy01.Size = New System.Drawing.Size(54, 21)
        Me.CombNoCopy01.TabIndex = 106
        '
        'DTPFTime
        '
        Me.DTPFTime.CalendarFont = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPFTime.CustomFormat = "HH:mm"
        Me.DTPFTime.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPFTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFTime.Location = New System.Drawing.Point(7, 10)
        Me.DTPFTime.Name = "DTPFTime"
        Me.DTPFTime.ShowUpDown = True
        Me.DTPFTime.Size = New System.Drawing.Size(65, 27)
        Me.DTPFTime.TabIndex = 229
        '
        'LblTime
        '
        Me.LblTime.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblTime.Location = New System.Drawing.Point(78, 10)
        Me.LblTime.Name = "LblTime"
        Me.LblTime.Size = New System.Drawing.Size(40, 24)
        Me.LblTime.TabIndex = 228
        Me.LblTime.Text = "الوقت"
        '
        'TXTNO
        '
        Me.TXTNO.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TXTNO.Location = New System.Drawing.Point(382, 10)
        Me.TXTNO.Name = "TXTNO"
        Me.TXTNO.Size = New System.Drawing.Size(85, 24)
        Me.TXTNO.TabIndex = 13
        '
        'L1
        '
        Me.L1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.L1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L1.Location = New System.Drawing.Point(468, 10)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(117, 24)
        Me.L1.TabIndex = 101
        Me.L1.Text = "رقم السند"
        '
        'Btnprint
        '
        Me.Btnprint.Appearance = System.Windows.Forms.Appearance.Button
        Me.Btnprint.BackColor = System.Drawing.Color.LightBlue
        Me.Btnprint.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Btnprint.Image = CType(resources.GetObject("Btnprint.Image"), System.Drawing.Image)
        Me.Btnprint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnprint.Location = New System.Drawing.Point(111, 3)
        Me.Btnprint.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.Btnprint.Name = "Btnprint"
        Me.Btnprint.Size = New System.Drawing.Size(80, 40)
        Me.Btnprint.TabIndex = 88
        Me.Btnprint.TabStop = True
        Me.Btnprint.Text = "طباعة"
        Me.Btnprint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btnprint.UseVisualStyleBackColor = False
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.DTPFTime)
        Me.GRB1.Controls.Add(Me.BtnImpData)
        Me.GRB1.Controls.Add(Me.LblTime)
        Me.GRB1.Controls.Add(Me.BDN)
        Me.GRB1.Controls.Add(Me.BUP)
        Me.GRB1.Controls.Add(Me.CombNo)
        Me.GRB1.Controls.Add(Me.MskFDATE)
        Me.GRB1.Controls.Add(Me.Lbl2)
        Me.GRB1.Controls.Add(Me.TXTNO)
        Me.GRB1.Controls.Add(Me.L1)
        Me.GRB1.Controls.Add(Me.BtnSearch)
        Me.GRB1.Controls.Add(Me.CombNoCopy01)
        Me.GRB1.Location = New System.Drawing.Point(3, 57)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(590, 40)
        Me.GRB1.TabIndex = 228
        Me.GRB1.TabStop = False
        '
        'CombNo
        '
        Me.CombNo.FormattingEnabled = True
        Me.CombNo.Location = New System.Drawing.Point(382, 18)
        Me.CombNo.Name = "CombNo"
        Me.CombNo.Size = New System.Drawing.Size(85, 21)
        Me.CombNo.TabIndex = 14
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl2.Location = New System.Drawing.Point(202, 11)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(64, 24)
        Me.Lbl2.TabIndex = 105
        Me.Lbl2.Text = "تاريخ السند"
        '
        'GRB8
        '
        Me.GRB8.Controls.Add(Me.DGV1)
        Me.GRB8.Location = New System.Drawing.Point(3, 398)
        Me.GRB8.Name = "GRB8"
        Me.GRB8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB8.Size = New System.Drawing.Size(590, 182)
        Me.GRB8.TabIndex = 232
        Me.GRB8.TabStop = False
        Me.GRB8.Text = " "
        '
        'FLP1
        '
        Me.FLP1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FLP1.Controls.Add(Me.BtnNew)
        Me.FLP1.Controls.Add(Me.BtnEdit)
        Me.FLP1.Controls.Add(Me.BtnDelete)
        Me.FLP1.Controls.Add(Me.BtnReview)
        Me.FLP1.Controls.Add(Me.BtnSave)
        Me.FLP1.Controls.Add(Me.Btnprint)
        Me.FLP1.Controls.Add(Me.BtnExit)
        Me.FLP1.Location = New System.Drawing.Point(2, 2)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLP1.Size = New System.Drawing.Size(594, 49)
        Me.FLP1.TabIndex = 234
        '
        'GRB9
        '
        Me.GRB9.Controls.Add(Me.MskUDateA)
        Me.GRB9.Controls.Add(Me.TxtEstUserNo)
        Me.GRB9.Controls.Add(Me.TxtEstUserName)
        Me.GRB9.Controls.Add(Me.MskUTimeA)
        Me.GRB9.Location = New System.Drawing.Point(335, 584)
        Me.GRB9.Name = "GRB9"
        Me.GRB9.Size = New System.Drawing.Size(282, 23)
        Me.GRB9.TabIndex = 242
        Me.GRB9.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblKmRead)
        Me.GroupBox1.Controls.Add(Me.TxtKmRead)
        Me.GroupBox1.Controls.Add(Me.RdMaintWithDayes)
        Me.GroupBox1.Controls.Add(Me.RdMaintWithKM)
        Me.GroupBox1.Controls.Add(Me.LblItmMaintKind)
        Me.GroupBox1.Controls.Add(Me.MskStartDate)
        Me.GroupBox1.Controls.Add(Me.TxtItmPrice)
        Me.GroupBox1.Controls.Add(Me.LblMaintNotes)
        Me.GroupBox1.Controls.Add(Me.TxtMaintNotes)
        Me.GroupBox1.Controls.Add(Me.TxtItmName)
        Me.GroupBox1.Controls.Add(Me.LblMaintDayes)
        Me.GroupBox1.Controls.Add(Me.LblStartDate)
        Me.GroupBox1.Controls.Add(Me.LblMaintKM)
        Me.GroupBox1.Controls.Add(Me.TxtMaintDayes)
        Me.GroupBox1.Controls.Add(Me.TxtMaintKM)
        Me.GroupBox1.Controls.Add(Me.LblItm)
        Me.GroupBox1.Controls.Add(Me.TxtItmNo)
        Me.GroupBox1.Controls.Add(Me.BtnItmSearch)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 235)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GroupBox1.Size = New System.Drawing.Size(590, 125)
        Me.GroupBox1.TabIndex = 243
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "اضف عنصر الصيانة"
        '
        'MskStartDate
        '
        Me.MskStartDate.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MskStartDate.Location = New System.Drawing.Point(371, 48)
        Me.MskStartDate.Mask = "00 /00 /0000"
        Me.MskStartDate.Name = "MskStartDate"
        Me.MskStartDate.Size = New System.Drawing.Size(115, 24)
        Me.MskStartDate.TabIndex = 398
        Me.MskStartDate.ValidatingType = GetType(Date)
        '
        'TxtItmPrice
        '
        Me.TxtItmPrice.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtItmPrice.Location = New System.Drawing.Point(59, 21)
        Me.TxtItmPrice.Name = "TxtItmPrice"
        Me.TxtItmPrice.Size = New System.Drawing.Size(64, 24)
        Me.TxtItmPrice.TabIndex = 135
        '
        'LblMaintNotes
        '
        Me.LblMaintNotes.BackColor = System.Drawing.Color.Snow
        Me.LblMaintNotes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblMaintNotes.ForeColor = System.Drawing.Color.Black
        Me.LblMaintNotes.Location = New System.Drawing.Point(265, 74)
        Me.LblMaintNotes.Name = "LblMaintNotes"
        Me.LblMaintNotes.Size = New System.Drawing.Size(95, 20)
        Me.LblMaintNotes.TabIndex = 134
        Me.LblMaintNotes.Text = "ملاحظات "
        '
        'TxtMaintNotes
        '
        Me.TxtMaintNotes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtMaintNotes.Location = New System.Drawing.Point(9, 74)
        Me.TxtMaintNotes.Name = "TxtMaintNotes"
        Me.TxtMaintNotes.Size = New System.Drawing.Size(250, 24)
        Me.TxtMaintNotes.TabIndex = 133
        '
        'TxtItmName
        '
        Me.TxtItmName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtItmName.Location = New System.Drawing.Point(124, 21)
        Me.TxtItmName.Name = "TxtItmName"
        Me.TxtItmName.Size = New System.Drawing.Size(246, 24)
        Me.TxtItmName.TabIndex = 132
        '
        'LblMaintDayes
        '
        Me.LblMaintDayes.BackColor = System.Drawing.Color.Snow
        Me.LblMaintDayes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblMaintDayes.ForeColor = System.Drawing.Color.Black
        Me.LblMaintDayes.Location = New System.Drawing.Point(489, 74)
        Me.LblMaintDayes.Name = "LblMaintDayes"
        Me.LblMaintDayes.Size = New System.Drawing.Size(95, 20)
        Me.LblMaintDayes.TabIndex = 131
        Me.LblMaintDayes.Text = "صيانة بالايام"
        '
        'LblStartDate
        '
        Me.LblStartDate.BackColor = System.Drawing.Color.Snow
        Me.LblStartDate.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblStartDate.ForeColor = System.Drawing.Color.Black
        Me.LblStartDate.Location = New System.Drawing.Point(489, 48)
        Me.LblStartDate.Name = "LblStartDate"
        Me.LblStartDate.Size = New System.Drawing.Size(95, 20)
        Me.LblStartDate.TabIndex = 130
        Me.LblStartDate.Text = "تاريخ البداية "
        '
        'LblMaintKM
        '
        Me.LblMaintKM.BackColor = System.Drawing.Color.Snow
        Me.LblMaintKM.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblMaintKM.ForeColor = System.Drawing.Color.Black
        Me.LblMaintKM.Location = New System.Drawing.Point(265, 48)
        Me.LblMaintKM.Name = "LblMaintKM"
        Me.LblMaintKM.Size = New System.Drawing.Size(95, 20)
        Me.LblMaintKM.TabIndex = 129
        Me.LblMaintKM.Text = "صيانة كم"
        '
        'TxtMaintDayes
        '
        Me.TxtMaintDayes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtMaintDayes.Location = New System.Drawing.Point(371, 74)
        Me.TxtMaintDayes.Name = "TxtMaintDayes"
        Me.TxtMaintDayes.Size = New System.Drawing.Size(115, 24)
        Me.TxtMaintDayes.TabIndex = 128
        '
        'TxtMaintKM
        '
        Me.TxtMaintKM.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtMaintKM.Location = New System.Drawing.Point(9, 48)
        Me.TxtMaintKM.Name = "TxtMaintKM"
        Me.TxtMaintKM.Size = New System.Drawing.Size(250, 24)
        Me.TxtMaintKM.TabIndex = 126
        '
        'LblItm
        '
        Me.LblItm.BackColor = System.Drawing.Color.Snow
        Me.LblItm.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.LblItm.ForeColor = System.Drawing.Color.Black
        Me.LblItm.Location = New System.Drawing.Point(489, 23)
        Me.LblItm.Name = "LblItm"
        Me.LblItm.Size = New System.Drawing.Size(95, 20)
        Me.LblItm.TabIndex = 124
        Me.LblItm.Text = "رقم/اسم الصنف"
        '
        'TxtItmNo
        '
        Me.TxtItmNo.AcceptsTab = True
        Me.TxtItmNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtItmNo.Location = New System.Drawing.Point(371, 21)
        Me.TxtItmNo.Name = "TxtItmNo"
        Me.TxtItmNo.Size = New System.Drawing.Size(115, 24)
        Me.TxtItmNo.TabIndex = 123
        '
        'BtnItmSearch
        '
        Me.BtnItmSearch.ImageIndex = 5
        Me.BtnItmSearch.ImageList = Me.ImageList2
        Me.BtnItmSearch.Location = New System.Drawing.Point(9, 9)
        Me.BtnItmSearch.Name = "BtnItmSearch"
        Me.BtnItmSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnItmSearch.TabIndex = 121
        Me.BtnItmSearch.TabStop = False
        Me.BtnItmSearch.UseVisualStyleBackColor = True
        '
        'BtnAddWay
        '
        Me.BtnAddWay.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnAddWay.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnAddWay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAddWay.ImageKey = "Down01.bmp"
        Me.BtnAddWay.ImageList = Me.ImageList1
        Me.BtnAddWay.Location = New System.Drawing.Point(67, 366)
        Me.BtnAddWay.Name = "BtnAddWay"
        Me.BtnAddWay.Size = New System.Drawing.Size(461, 34)
        Me.BtnAddWay.TabIndex = 244
        Me.BtnAddWay.TabStop = False
        Me.BtnAddWay.Text = "اضافة عنصر لجدول الصيانة الدورية"
        Me.BtnAddWay.UseVisualStyleBackColor = False
        '
        'RdMaintWithDayes
        '
        Me.RdMaintWithDayes.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdMaintWithDayes.Location = New System.Drawing.Point(13, 99)
        Me.RdMaintWithDayes.Name = "RdMaintWithDayes"
        Me.RdMaintWithDayes.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdMaintWithDayes.Size = New System.Drawing.Size(120, 22)
        Me.RdMaintWithDayes.TabIndex = 400
        Me.RdMaintWithDayes.TabStop = True
        Me.RdMaintWithDayes.Text = "الايام"
        Me.RdMaintWithDayes.UseVisualStyleBackColor = False
        '
        'RdMaintWithKM
        '
        Me.RdMaintWithKM.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdMaintWithKM.Location = New System.Drawing.Point(139, 99)
        Me.RdMaintWithKM.Name = "RdMaintWithKM"
        Me.RdMaintWithKM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdMaintWithKM.Size = New System.Drawing.Size(120, 22)
        Me.RdMaintWithKM.TabIndex = 399
        Me.RdMaintWithKM.TabStop = True
        Me.RdMaintWithKM.Text = "كيلوامترات"
        Me.RdMaintWithKM.UseVisualStyleBackColor = False
        '
        'LblItmMaintKind
        '
        Me.LblItmMaintKind.BackColor = System.Drawing.Color.Snow
        Me.LblItmMaintKind.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblItmMaintKind.Location = New System.Drawing.Point(266, 99)
        Me.LblItmMaintKind.Name = "LblItmMaintKind"
        Me.LblItmMaintKind.Size = New System.Drawing.Size(97, 22)
        Me.LblItmMaintKind.TabIndex = 401
        Me.LblItmMaintKind.Text = "الصيانة الدورية"
        '
        'LblKmRead
        '
        Me.LblKmRead.BackColor = System.Drawing.Color.Snow
        Me.LblKmRead.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LblKmRead.ForeColor = System.Drawing.Color.Black
        Me.LblKmRead.Location = New System.Drawing.Point(489, 100)
        Me.LblKmRead.Name = "LblKmRead"
        Me.LblKmRead.Size = New System.Drawing.Size(95, 20)
        Me.LblKmRead.TabIndex = 403
        Me.LblKmRead.Text = "قراءة العداد كم"
        '
        'TxtKmRead
        '
        Me.TxtKmRead.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtKmRead.Location = New System.Drawing.Point(371, 100)
        Me.TxtKmRead.Name = "TxtKmRead"
        Me.TxtKmRead.Size = New System.Drawing.Size(115, 24)
        Me.TxtKmRead.TabIndex = 402
        '
        'Form48
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(597, 625)
        Me.Controls.Add(Me.BtnAddWay)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GRB11)
        Me.Controls.Add(Me.GRB6)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.GRB8)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.GRB9)
        Me.Name = "Form48"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form48"
        Me.PopUpMenu.ResumeLayout(False)
        Me.GRB11.ResumeLayout(False)
        Me.GRB11.PerformLayout()
        Me.GRB6.ResumeLayout(False)
        Me.GRB6.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB8.ResumeLayout(False)
        Me.FLP1.ResumeLayout(False)
        Me.GRB9.ResumeLayout(False)
        Me.GRB9.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
