Partial Class Form28
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form28))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnReview = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.GBR2 = New System.Windows.Forms.GroupBox()
        Me.TxtCrACC = New System.Windows.Forms.TextBox()
        Me.TxtDDACC = New System.Windows.Forms.TextBox()
        Me.LblBlncStat = New System.Windows.Forms.Label()
        Me.TxtBlnc = New System.Windows.Forms.TextBox()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.CombNo = New System.Windows.Forms.ComboBox()
        Me.LEVLE = New System.Windows.Forms.TextBox()
        Me.Txtparaccname = New System.Windows.Forms.TextBox()
        Me.Combtype2 = New System.Windows.Forms.ComboBox()
        Me.Lblacctype = New System.Windows.Forms.Label()
        Me.Lblaccno = New System.Windows.Forms.Label()
        Me.Txtparaccno = New System.Windows.Forms.TextBox()
        Me.Txtaccen = New System.Windows.Forms.TextBox()
        Me.Txtaccar = New System.Windows.Forms.TextBox()
        Me.Txtaccno = New System.Windows.Forms.TextBox()
        Me.Lblparentacc = New System.Windows.Forms.Label()
        Me.Lblaccen = New System.Windows.Forms.Label()
        Me.Lblaccar = New System.Windows.Forms.Label()
        Me.GBR1 = New System.Windows.Forms.GroupBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.CmbParAcc = New System.Windows.Forms.ComboBox()
        Me.TabCtrl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TxtAccDate = New System.Windows.Forms.MaskedTextBox()
        Me.TxtOther = New System.Windows.Forms.TextBox()
        Me.TxtFax = New System.Windows.Forms.TextBox()
        Me.CombSales = New System.Windows.Forms.ComboBox()
        Me.TxtEmail = New System.Windows.Forms.TextBox()
        Me.TxtEmp = New System.Windows.Forms.TextBox()
        Me.TxtMobile = New System.Windows.Forms.TextBox()
        Me.TxtTel = New System.Windows.Forms.TextBox()
        Me.TxtAdress2 = New System.Windows.Forms.TextBox()
        Me.TxtAdress1 = New System.Windows.Forms.TextBox()
        Me.LAB18 = New System.Windows.Forms.Label()
        Me.LAB17 = New System.Windows.Forms.Label()
        Me.LAB16 = New System.Windows.Forms.Label()
        Me.LAB15 = New System.Windows.Forms.Label()
        Me.LAB14 = New System.Windows.Forms.Label()
        Me.LAB13 = New System.Windows.Forms.Label()
        Me.LAB12 = New System.Windows.Forms.Label()
        Me.LAB11 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TXTSARFPRICE = New System.Windows.Forms.TextBox()
        Me.TxtOpBCurrDb = New System.Windows.Forms.TextBox()
        Me.TxtOpBCurrCr = New System.Windows.Forms.TextBox()
        Me.BtnCurr = New System.Windows.Forms.Button()
        Me.CombCurr = New System.Windows.Forms.ComboBox()
        Me.TxtOpBDb = New System.Windows.Forms.TextBox()
        Me.TxtOpBCr = New System.Windows.Forms.TextBox()
        Me.LAB27 = New System.Windows.Forms.Label()
        Me.LAB26 = New System.Windows.Forms.Label()
        Me.LAB25 = New System.Windows.Forms.Label()
        Me.LAB24 = New System.Windows.Forms.Label()
        Me.LAB23 = New System.Windows.Forms.Label()
        Me.LAB22 = New System.Windows.Forms.Label()
        Me.LAB21 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ChkCostNeeded = New System.Windows.Forms.CheckBox()
        Me.ChkMobileMssg = New System.Windows.Forms.CheckBox()
        Me.TxtAccNotes = New System.Windows.Forms.TextBox()
        Me.TxtAccStop = New System.Windows.Forms.TextBox()
        Me.ChkAccNotes = New System.Windows.Forms.CheckBox()
        Me.ChkAccStop = New System.Windows.Forms.CheckBox()
        Me.CombScureAcc = New System.Windows.Forms.ComboBox()
        Me.TxtLimtDay = New System.Windows.Forms.TextBox()
        Me.TxtLimtAm = New System.Windows.Forms.TextBox()
        Me.LAB20 = New System.Windows.Forms.Label()
        Me.LAB19 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.FLP1.SuspendLayout()
        Me.GBR2.SuspendLayout()
        Me.GBR1.SuspendLayout()
        Me.TabCtrl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'FLP1
        Me.FLP1.BackColor = System.Drawing.Color.LightBlue
        Me.FLP1.Controls.Add(Me.BtnNew)
        Me.FLP1.Controls.Add(Me.BtnEdit)
        Me.FLP1.Controls.Add(Me.BtnDelete)
        Me.FLP1.Controls.Add(Me.BtnReview)
        Me.FLP1.Controls.Add(Me.BtnSave)
        Me.FLP1.Controls.Add(Me.BtnExit)
        Me.FLP1.Location = New System.Drawing.Point(3, 4)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLP1.Size = New System.Drawing.Size(445, 49)
        Me.FLP1.TabIndex = 91
        'BtnNew
        Me.BtnNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnNew.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNew.Location = New System.Drawing.Point(375, 3)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(67, 40)
        Me.BtnNew.TabIndex = 90
        Me.BtnNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnNew.UseVisualStyleBackColor = True
        'BtnEdit
        Me.BtnEdit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnEdit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEdit.Location = New System.Drawing.Point(308, 3)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(67, 40)
        Me.BtnEdit.TabIndex = 84
        Me.BtnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnEdit.UseVisualStyleBackColor = True
        'BtnDelete
        Me.BtnDelete.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnDelete.AutoCheck = False
        Me.BtnDelete.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.Image = CType(resources.GetObject("BtnDelete.Image"), System.Drawing.Image)
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelete.Location = New System.Drawing.Point(241, 3)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(67, 40)
        Me.BtnDelete.TabIndex = 85
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnDelete.UseVisualStyleBackColor = True
        'BtnReview
        Me.BtnReview.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnReview.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReview.Image = CType(resources.GetObject("BtnReview.Image"), System.Drawing.Image)
        Me.BtnReview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReview.Location = New System.Drawing.Point(174, 3)
        Me.BtnReview.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnReview.Name = "BtnReview"
        Me.BtnReview.Size = New System.Drawing.Size(67, 40)
        Me.BtnReview.TabIndex = 86
        Me.BtnReview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnReview.UseVisualStyleBackColor = True
        'BtnSave
        Me.BtnSave.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(107, 3)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(67, 40)
        Me.BtnSave.TabIndex = 87
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnSave.UseVisualStyleBackColor = True
        'BtnExit
        Me.BtnExit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnExit.AutoCheck = False
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(67, 3)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(40, 40)
        Me.BtnExit.TabIndex = 89
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnExit.UseVisualStyleBackColor = True
        'GBR2
        Me.GBR2.Controls.Add(Me.TxtCrACC)
        Me.GBR2.Controls.Add(Me.TxtDDACC)
        Me.GBR2.Controls.Add(Me.LblBlncStat)
        Me.GBR2.Controls.Add(Me.TxtBlnc)
        Me.GBR2.Controls.Add(Me.Lbl5)
        Me.GBR2.Controls.Add(Me.CombNo)
        Me.GBR2.Controls.Add(Me.LEVLE)
        Me.GBR2.Controls.Add(Me.Txtparaccname)
        Me.GBR2.Controls.Add(Me.Combtype2)
        Me.GBR2.Controls.Add(Me.Lblacctype)
        Me.GBR2.Controls.Add(Me.Lblaccno)
        Me.GBR2.Controls.Add(Me.Txtparaccno)
        Me.GBR2.Controls.Add(Me.Txtaccen)
        Me.GBR2.Controls.Add(Me.Txtaccar)
        Me.GBR2.Controls.Add(Me.Txtaccno)
        Me.GBR2.Controls.Add(Me.Lblparentacc)
        Me.GBR2.Controls.Add(Me.Lblaccen)
        Me.GBR2.Controls.Add(Me.Lblaccar)
        Me.GBR2.Location = New System.Drawing.Point(3, 100)
        Me.GBR2.Name = "GBR2"
        Me.GBR2.Size = New System.Drawing.Size(445, 179)
        Me.GBR2.TabIndex = 92
        Me.GBR2.TabStop = False
        Me.GBR2.Text = "بيانات الحساب التفصيلي "
        'TxtCrACC
        Me.TxtCrACC.BackColor = System.Drawing.Color.White
        Me.TxtCrACC.Location = New System.Drawing.Point(42, 154)
        Me.TxtCrACC.Name = "TxtCrACC"
        Me.TxtCrACC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtCrACC.Size = New System.Drawing.Size(34, 20)
        Me.TxtCrACC.TabIndex = 104
        'TxtDDACC
        Me.TxtDDACC.BackColor = System.Drawing.Color.White
        Me.TxtDDACC.Location = New System.Drawing.Point(4, 154)
        Me.TxtDDACC.Name = "TxtDDACC"
        Me.TxtDDACC.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtDDACC.Size = New System.Drawing.Size(35, 20)
        Me.TxtDDACC.TabIndex = 103
        'LblBlncStat
        Me.LblBlncStat.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblBlncStat.Location = New System.Drawing.Point(110, 154)
        Me.LblBlncStat.Name = "LblBlncStat"
        Me.LblBlncStat.Size = New System.Drawing.Size(67, 21)
        Me.LblBlncStat.TabIndex = 105
        'TxtBlnc
        Me.TxtBlnc.BackColor = System.Drawing.Color.White
        Me.TxtBlnc.Location = New System.Drawing.Point(183, 154)
        Me.TxtBlnc.Name = "TxtBlnc"
        Me.TxtBlnc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtBlnc.Size = New System.Drawing.Size(125, 20)
        Me.TxtBlnc.TabIndex = 103
        'Lbl5
        Me.Lbl5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl5.Location = New System.Drawing.Point(315, 155)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(124, 21)
        Me.Lbl5.TabIndex = 104
        'CombNo
        Me.CombNo.BackColor = System.Drawing.Color.PaleTurquoise
        Me.CombNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CombNo.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CombNo.FormattingEnabled = True
        Me.CombNo.Location = New System.Drawing.Point(9, 2)
        Me.CombNo.Name = "CombNo"
        Me.CombNo.Size = New System.Drawing.Size(193, 22)
        Me.CombNo.TabIndex = 58
        'LEVLE
        Me.LEVLE.BackColor = System.Drawing.Color.White
        Me.LEVLE.Location = New System.Drawing.Point(5, 27)
        Me.LEVLE.Name = "LEVLE"
        Me.LEVLE.Size = New System.Drawing.Size(44, 20)
        Me.LEVLE.TabIndex = 57
        'Txtparaccname
        Me.Txtparaccname.BackColor = System.Drawing.Color.White
        Me.Txtparaccname.Location = New System.Drawing.Point(5, 100)
        Me.Txtparaccname.Name = "Txtparaccname"
        Me.Txtparaccname.Size = New System.Drawing.Size(197, 20)
        Me.Txtparaccname.TabIndex = 56
        'Combtype2
        Me.Combtype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combtype2.FormattingEnabled = True
        Me.Combtype2.Location = New System.Drawing.Point(203, 127)
        Me.Combtype2.Name = "Combtype2"
        Me.Combtype2.Size = New System.Drawing.Size(107, 21)
        Me.Combtype2.TabIndex = 9
        'Lblacctype
        Me.Lblacctype.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblacctype.Location = New System.Drawing.Point(315, 127)
        Me.Lblacctype.Name = "Lblacctype"
        Me.Lblacctype.Size = New System.Drawing.Size(124, 24)
        Me.Lblacctype.TabIndex = 53
        'Lblaccno
        Me.Lblaccno.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblaccno.Location = New System.Drawing.Point(315, 21)
        Me.Lblaccno.Name = "Lblaccno"
        Me.Lblaccno.Size = New System.Drawing.Size(124, 24)
        Me.Lblaccno.TabIndex = 50
        'Txtparaccno
        Me.Txtparaccno.BackColor = System.Drawing.Color.White
        Me.Txtparaccno.Location = New System.Drawing.Point(203, 100)
        Me.Txtparaccno.Name = "Txtparaccno"
        Me.Txtparaccno.Size = New System.Drawing.Size(107, 20)
        Me.Txtparaccno.TabIndex = 49
        'Txtaccen
        Me.Txtaccen.BackColor = System.Drawing.Color.White
        Me.Txtaccen.Location = New System.Drawing.Point(5, 74)
        Me.Txtaccen.Name = "Txtaccen"
        Me.Txtaccen.Size = New System.Drawing.Size(304, 20)
        Me.Txtaccen.TabIndex = 6
        'Txtaccar
        Me.Txtaccar.BackColor = System.Drawing.Color.White
        Me.Txtaccar.Location = New System.Drawing.Point(5, 49)
        Me.Txtaccar.Name = "Txtaccar"
        Me.Txtaccar.Size = New System.Drawing.Size(304, 20)
        Me.Txtaccar.TabIndex = 5
        'Txtaccno
        Me.Txtaccno.BackColor = System.Drawing.Color.White
        Me.Txtaccno.Location = New System.Drawing.Point(57, 23)
        Me.Txtaccno.Name = "Txtaccno"
        Me.Txtaccno.Size = New System.Drawing.Size(252, 20)
        Me.Txtaccno.TabIndex = 4
        'Lblparentacc
        Me.Lblparentacc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblparentacc.Location = New System.Drawing.Point(315, 100)
        Me.Lblparentacc.Name = "Lblparentacc"
        Me.Lblparentacc.Size = New System.Drawing.Size(124, 24)
        Me.Lblparentacc.TabIndex = 45
        'Lblaccen
        Me.Lblaccen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblaccen.Location = New System.Drawing.Point(315, 73)
        Me.Lblaccen.Name = "Lblaccen"
        Me.Lblaccen.Size = New System.Drawing.Size(124, 24)
        Me.Lblaccen.TabIndex = 44
        'Lblaccar
        Me.Lblaccar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblaccar.Location = New System.Drawing.Point(315, 47)
        Me.Lblaccar.Name = "Lblaccar"
        Me.Lblaccar.Size = New System.Drawing.Size(124, 24)
        Me.Lblaccar.TabIndex = 43
        'GBR1
        Me.GBR1.Controls.Add(Me.Lbl2)
        Me.GBR1.Controls.Add(Me.Lbl1)
        Me.GBR1.Controls.Add(Me.CmbParAcc)
        Me.GBR1.Location = New System.Drawing.Point(3, 56)
        Me.GBR1.Name = "GBR1"
        Me.GBR1.Size = New System.Drawing.Size(445, 40)
        Me.GBR1.TabIndex = 93
        Me.GBR1.TabStop = False
        'Lbl2
        Me.Lbl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl2.Location = New System.Drawing.Point(6, 11)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(96, 24)
        Me.Lbl2.TabIndex = 52
        'Lbl1
        Me.Lbl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl1.Location = New System.Drawing.Point(366, 11)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(76, 24)
        Me.Lbl1.TabIndex = 51
        Me.Lbl1.Text = "LBL1"
        'CmbParAcc
        Me.CmbParAcc.BackColor = System.Drawing.Color.PaleTurquoise
        Me.CmbParAcc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbParAcc.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmbParAcc.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbParAcc.FormattingEnabled = True
        Me.CmbParAcc.Location = New System.Drawing.Point(108, 12)
        Me.CmbParAcc.Name = "CmbParAcc"
        Me.CmbParAcc.Size = New System.Drawing.Size(254, 22)
        Me.CmbParAcc.TabIndex = 50
        'TabCtrl1
        Me.TabCtrl1.Controls.Add(Me.TabPage1)
        Me.TabCtrl1.Controls.Add(Me.TabPage3)
        Me.TabCtrl1.Controls.Add(Me.TabPage2)
        Me.TabCtrl1.Controls.Add(Me.TabPage4)
        Me.TabCtrl1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TabCtrl1.Location = New System.Drawing.Point(5, 282)
        Me.TabCtrl1.Name = "TabCtrl1"
        Me.TabCtrl1.SelectedIndex = 0
        Me.TabCtrl1.Size = New System.Drawing.Size(443, 257)
        Me.TabCtrl1.TabIndex = 94
        'TabPage1
        Me.TabPage1.Controls.Add(Me.TxtAccDate)
        Me.TabPage1.Controls.Add(Me.TxtOther)
        Me.TabPage1.Controls.Add(Me.TxtFax)
        Me.TabPage1.Controls.Add(Me.CombSales)
        Me.TabPage1.Controls.Add(Me.TxtEmail)
        Me.TabPage1.Controls.Add(Me.TxtEmp)
        Me.TabPage1.Controls.Add(Me.TxtMobile)
        Me.TabPage1.Controls.Add(Me.TxtTel)
        Me.TabPage1.Controls.Add(Me.TxtAdress2)
        Me.TabPage1.Controls.Add(Me.TxtAdress1)
        Me.TabPage1.Controls.Add(Me.LAB18)
        Me.TabPage1.Controls.Add(Me.LAB17)
        Me.TabPage1.Controls.Add(Me.LAB16)
        Me.TabPage1.Controls.Add(Me.LAB15)
        Me.TabPage1.Controls.Add(Me.LAB14)
        Me.TabPage1.Controls.Add(Me.LAB13)
        Me.TabPage1.Controls.Add(Me.LAB12)
        Me.TabPage1.Controls.Add(Me.LAB11)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(435, 228)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.UseVisualStyleBackColor = True
        'TxtAccDate
        Me.TxtAccDate.Location = New System.Drawing.Point(164, 189)
        Me.TxtAccDate.Mask = "## /## /####"
        Me.TxtAccDate.Name = "TxtAccDate"
        Me.TxtAccDate.Size = New System.Drawing.Size(159, 24)
        Me.TxtAccDate.TabIndex = 19
        'TxtOther
        Me.TxtOther.BackColor = System.Drawing.Color.White
        Me.TxtOther.Location = New System.Drawing.Point(19, 92)
        Me.TxtOther.Name = "TxtOther"
        Me.TxtOther.Size = New System.Drawing.Size(124, 24)
        Me.TxtOther.TabIndex = 15
        'TxtFax
        Me.TxtFax.BackColor = System.Drawing.Color.White
        Me.TxtFax.Location = New System.Drawing.Point(19, 65)
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(124, 24)
        Me.TxtFax.TabIndex = 13
        'CombSales
        Me.CombSales.FormattingEnabled = True
        Me.CombSales.Location = New System.Drawing.Point(20, 146)
        Me.CombSales.Name = "CombSales"
        Me.CombSales.Size = New System.Drawing.Size(303, 24)
        Me.CombSales.TabIndex = 17
        'TxtEmail
        Me.TxtEmail.BackColor = System.Drawing.Color.White
        Me.TxtEmail.Location = New System.Drawing.Point(19, 174)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(304, 24)
        Me.TxtEmail.TabIndex = 18
        'TxtEmp
        Me.TxtEmp.BackColor = System.Drawing.Color.White
        Me.TxtEmp.Location = New System.Drawing.Point(19, 119)
        Me.TxtEmp.Name = "TxtEmp"
        Me.TxtEmp.Size = New System.Drawing.Size(304, 24)
        Me.TxtEmp.TabIndex = 16
        'TxtMobile
        Me.TxtMobile.BackColor = System.Drawing.Color.White
        Me.TxtMobile.Location = New System.Drawing.Point(149, 92)
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Size = New System.Drawing.Size(174, 24)
        Me.TxtMobile.TabIndex = 14
        'TxtTel
        Me.TxtTel.BackColor = System.Drawing.Color.White
        Me.TxtTel.Location = New System.Drawing.Point(149, 65)
        Me.TxtTel.Name = "TxtTel"
        Me.TxtTel.Size = New System.Drawing.Size(174, 24)
        Me.TxtTel.TabIndex = 12
        'TxtAdress2
        Me.TxtAdress2.BackColor = System.Drawing.Color.White
        Me.TxtAdress2.Location = New System.Drawing.Point(20, 41)
        Me.TxtAdress2.Name = "TxtAdress2"
        Me.TxtAdress2.Size = New System.Drawing.Size(304, 24)
        Me.TxtAdress2.TabIndex = 11
        'TxtAdress1
        Me.TxtAdress1.BackColor = System.Drawing.Color.White
        Me.TxtAdress1.Location = New System.Drawing.Point(19, 10)
        Me.TxtAdress1.Name = "TxtAdress1"
        Me.TxtAdress1.Size = New System.Drawing.Size(304, 24)
        Me.TxtAdress1.TabIndex = 10
        'LAB18
        Me.LAB18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB18.Location = New System.Drawing.Point(329, 185)
        Me.LAB18.Name = "LAB18"
        Me.LAB18.Size = New System.Drawing.Size(97, 24)
        Me.LAB18.TabIndex = 89
        'LAB17
        Me.LAB17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB17.Location = New System.Drawing.Point(329, 160)
        Me.LAB17.Name = "LAB17"
        Me.LAB17.Size = New System.Drawing.Size(97, 24)
        Me.LAB17.TabIndex = 88
        'LAB16
        Me.LAB16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB16.Location = New System.Drawing.Point(329, 135)
        Me.LAB16.Name = "LAB16"
        Me.LAB16.Size = New System.Drawing.Size(97, 24)
        Me.LAB16.TabIndex = 87
        'LAB15
        Me.LAB15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB15.Location = New System.Drawing.Point(329, 110)
        Me.LAB15.Name = "LAB15"
        Me.LAB15.Size = New System.Drawing.Size(97, 24)
        Me.LAB15.TabIndex = 86
        'LAB14
        Me.LAB14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB14.Location = New System.Drawing.Point(329, 85)
        Me.LAB14.Name = "LAB14"
        Me.LAB14.Size = New System.Drawing.Size(97, 24)
        Me.LAB14.TabIndex = 85
        'LAB13
        Me.LAB13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB13.Location = New System.Drawing.Point(329, 60)
        Me.LAB13.Name = "LAB13"
        Me.LAB13.Size = New System.Drawing.Size(97, 24)
        Me.LAB13.TabIndex = 84
        'LAB12
        Me.LAB12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB12.Location = New System.Drawing.Point(329, 35)
        Me.LAB12.Name = "LAB12"
        Me.LAB12.Size = New System.Drawing.Size(97, 24)
        Me.LAB12.TabIndex = 83
        'LAB11
        Me.LAB11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB11.Location = New System.Drawing.Point(329, 10)
        Me.LAB11.Name = "LAB11"
        Me.LAB11.Size = New System.Drawing.Size(97, 24)
        Me.LAB11.TabIndex = 82
        'TabPage3
        Me.TabPage3.Controls.Add(Me.TXTSARFPRICE)
        Me.TabPage3.Controls.Add(Me.TxtOpBCurrDb)
        Me.TabPage3.Controls.Add(Me.TxtOpBCurrCr)
        Me.TabPage3.Controls.Add(Me.BtnCurr)
        Me.TabPage3.Controls.Add(Me.CombCurr)
        Me.TabPage3.Controls.Add(Me.TxtOpBDb)
        Me.TabPage3.Controls.Add(Me.TxtOpBCr)
        Me.TabPage3.Controls.Add(Me.LAB27)
        Me.TabPage3.Controls.Add(Me.LAB26)
        Me.TabPage3.Controls.Add(Me.LAB25)
        Me.TabPage3.Controls.Add(Me.LAB24)
        Me.TabPage3.Controls.Add(Me.LAB23)
        Me.TabPage3.Controls.Add(Me.LAB22)
        Me.TabPage3.Controls.Add(Me.LAB21)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(435, 228)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        'TXTSARFPRICE
        Me.TXTSARFPRICE.BackColor = System.Drawing.Color.White
        Me.TXTSARFPRICE.Location = New System.Drawing.Point(169, 118)
        Me.TXTSARFPRICE.Name = "TXTSARFPRICE"
        Me.TXTSARFPRICE.Size = New System.Drawing.Size(35, 24)
        Me.TXTSARFPRICE.TabIndex = 102
        'TxtOpBCurrDb
        Me.TxtOpBCurrDb.BackColor = System.Drawing.Color.White
        Me.TxtOpBCurrDb.Location = New System.Drawing.Point(176, 153)
        Me.TxtOpBCurrDb.Name = "TxtOpBCurrDb"
        Me.TxtOpBCurrDb.Size = New System.Drawing.Size(68, 24)
        Me.TxtOpBCurrDb.TabIndex = 32
        'TxtOpBCurrCr
        Me.TxtOpBCurrCr.BackColor = System.Drawing.Color.White
        Me.TxtOpBCurrCr.Location = New System.Drawing.Point(26, 153)
        Me.TxtOpBCurrCr.Name = "TxtOpBCurrCr"
        Me.TxtOpBCurrCr.Size = New System.Drawing.Size(68, 24)
        Me.TxtOpBCurrCr.TabIndex = 31
        'BtnCurr
        Me.BtnCurr.Location = New System.Drawing.Point(131, 117)
        Me.BtnCurr.Name = "BtnCurr"
        Me.BtnCurr.Size = New System.Drawing.Size(37, 25)
        Me.BtnCurr.TabIndex = 33
        Me.BtnCurr.UseVisualStyleBackColor = True
        'CombCurr
        Me.CombCurr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CombCurr.FormattingEnabled = True
        Me.CombCurr.Location = New System.Drawing.Point(205, 118)
        Me.CombCurr.Name = "CombCurr"
        Me.CombCurr.Size = New System.Drawing.Size(131, 24)
        Me.CombCurr.TabIndex = 30
        'TxtOpBDb
        Me.TxtOpBDb.BackColor = System.Drawing.Color.White
        Me.TxtOpBDb.Location = New System.Drawing.Point(176, 47)
        Me.TxtOpBDb.Name = "TxtOpBDb"
        Me.TxtOpBDb.Size = New System.Drawing.Size(68, 24)
        Me.TxtOpBDb.TabIndex = 29
        'TxtOpBCr
        Me.TxtOpBCr.BackColor = System.Drawing.Color.White
        Me.TxtOpBCr.Location = New System.Drawing.Point(26, 47)
        Me.TxtOpBCr.Name = "TxtOpBCr"
        Me.TxtOpBCr.Size = New System.Drawing.Size(68, 24)
        Me.TxtOpBCr.TabIndex = 28
        'LAB27
        Me.LAB27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB27.Location = New System.Drawing.Point(100, 153)
        Me.LAB27.Name = "LAB27"
        Me.LAB27.Size = New System.Drawing.Size(75, 24)
        Me.LAB27.TabIndex = 101
        'LAB26
        Me.LAB26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB26.Location = New System.Drawing.Point(250, 153)
        Me.LAB26.Name = "LAB26"
        Me.LAB26.Size = New System.Drawing.Size(66, 24)
        Me.LAB26.TabIndex = 100
        'LAB25
        Me.LAB25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB25.Location = New System.Drawing.Point(339, 118)
        Me.LAB25.Name = "LAB25"
        Me.LAB25.Size = New System.Drawing.Size(75, 24)
        Me.LAB25.TabIndex = 99
        'LAB24
        Me.LAB24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB24.Location = New System.Drawing.Point(100, 47)
        Me.LAB24.Name = "LAB24"
        Me.LAB24.Size = New System.Drawing.Size(66, 24)
        Me.LAB24.TabIndex = 98
        'LAB23
        Me.LAB23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB23.Location = New System.Drawing.Point(246, 47)
        Me.LAB23.Name = "LAB23"
        Me.LAB23.Size = New System.Drawing.Size(75, 24)
        Me.LAB23.TabIndex = 97
        'LAB22
        Me.LAB22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB22.Location = New System.Drawing.Point(118, 85)
        Me.LAB22.Name = "LAB22"
        Me.LAB22.Size = New System.Drawing.Size(299, 24)
        Me.LAB22.TabIndex = 96
        'LAB21
        Me.LAB21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB21.Location = New System.Drawing.Point(115, 12)
        Me.LAB21.Name = "LAB21"
        Me.LAB21.Size = New System.Drawing.Size(302, 24)
        Me.LAB21.TabIndex = 95
        'TabPage2
        Me.TabPage2.Controls.Add(Me.ChkCostNeeded)
        Me.TabPage2.Controls.Add(Me.ChkMobileMssg)
        Me.TabPage2.Controls.Add(Me.TxtAccNotes)
        Me.TabPage2.Controls.Add(Me.TxtAccStop)
        Me.TabPage2.Controls.Add(Me.ChkAccNotes)
        Me.TabPage2.Controls.Add(Me.ChkAccStop)
        Me.TabPage2.Controls.Add(Me.CombScureAcc)
        Me.TabPage2.Controls.Add(Me.TxtLimtDay)
        Me.TabPage2.Controls.Add(Me.TxtLimtAm)
        Me.TabPage2.Controls.Add(Me.LAB20)
        Me.TabPage2.Controls.Add(Me.LAB19)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(435, 228)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        'ChkCostNeeded
        Me.ChkCostNeeded.Location = New System.Drawing.Point(222, 201)
        Me.ChkCostNeeded.Name = "ChkCostNeeded"
        Me.ChkCostNeeded.Size = New System.Drawing.Size(202, 21)
        Me.ChkCostNeeded.TabIndex = 93
        Me.ChkCostNeeded.Text = "CheckBox1"
        Me.ChkCostNeeded.UseVisualStyleBackColor = True
        'ChkMobileMssg
        Me.ChkMobileMssg.Location = New System.Drawing.Point(217, 69)
        Me.ChkMobileMssg.Name = "ChkMobileMssg"
        Me.ChkMobileMssg.Size = New System.Drawing.Size(207, 22)
        Me.ChkMobileMssg.TabIndex = 23
        Me.ChkMobileMssg.Text = "CheckBox1"
        Me.ChkMobileMssg.UseVisualStyleBackColor = True
        'TxtAccNotes
        Me.TxtAccNotes.BackColor = System.Drawing.Color.White
        Me.TxtAccNotes.Location = New System.Drawing.Point(39, 172)
        Me.TxtAccNotes.Name = "TxtAccNotes"
        Me.TxtAccNotes.Size = New System.Drawing.Size(384, 24)
        Me.TxtAccNotes.TabIndex = 27
        'TxtAccStop
        Me.TxtAccStop.BackColor = System.Drawing.Color.White
        Me.TxtAccStop.Location = New System.Drawing.Point(39, 115)
        Me.TxtAccStop.Name = "TxtAccStop"
        Me.TxtAccStop.Size = New System.Drawing.Size(384, 24)
        Me.TxtAccStop.TabIndex = 25
        'ChkAccNotes
        Me.ChkAccNotes.Location = New System.Drawing.Point(221, 146)
        Me.ChkAccNotes.Name = "ChkAccNotes"
        Me.ChkAccNotes.Size = New System.Drawing.Size(202, 21)
        Me.ChkAccNotes.TabIndex = 26
        Me.ChkAccNotes.Text = "CheckBox1"
        Me.ChkAccNotes.UseVisualStyleBackColor = True
        'ChkAccStop
        Me.ChkAccStop.Location = New System.Drawing.Point(217, 90)
        Me.ChkAccStop.Name = "ChkAccStop"
        Me.ChkAccStop.Size = New System.Drawing.Size(207, 22)
        Me.ChkAccStop.TabIndex = 24
        Me.ChkAccStop.Text = "CheckBox1"
        Me.ChkAccStop.UseVisualStyleBackColor = True
        'CombScureAcc
        Me.CombScureAcc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CombScureAcc.FormattingEnabled = True
        Me.CombScureAcc.Location = New System.Drawing.Point(167, 42)
        Me.CombScureAcc.Name = "CombScureAcc"
        Me.CombScureAcc.Size = New System.Drawing.Size(153, 24)
        Me.CombScureAcc.TabIndex = 22
        'TxtLimtDay
        Me.TxtLimtDay.BackColor = System.Drawing.Color.White
        Me.TxtLimtDay.Location = New System.Drawing.Point(167, 12)
        Me.TxtLimtDay.Name = "TxtLimtDay"
        Me.TxtLimtDay.Size = New System.Drawing.Size(49, 24)
        Me.TxtLimtDay.TabIndex = 21
        'TxtLimtAm
        Me.TxtLimtAm.BackColor = System.Drawing.Color.White
        Me.TxtLimtAm.Location = New System.Drawing.Point(222, 12)
        Me.TxtLimtAm.Name = "TxtLimtAm"
        Me.TxtLimtAm.Size = New System.Drawing.Size(98, 24)
        Me.TxtLimtAm.TabIndex = 20
        'LAB20
        Me.LAB20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB20.Location = New System.Drawing.Point(326, 39)
        Me.LAB20.Name = "LAB20"
        Me.LAB20.Size = New System.Drawing.Size(97, 24)
        Me.LAB20.TabIndex = 92
        'LAB19
        Me.LAB19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LAB19.Location = New System.Drawing.Point(326, 12)
        Me.LAB19.Name = "LAB19"
        Me.LAB19.Size = New System.Drawing.Size(97, 24)
        Me.LAB19.TabIndex = 91
        'TabPage4
        Me.TabPage4.Controls.Add(Me.DGV1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(435, 228)
        Me.TabPage4.TabIndex = 5
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        'DGV1
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(5, 8)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(423, 214)
        Me.DGV1.TabIndex = 0
        'Btn1
        Me.Btn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Btn1.Location = New System.Drawing.Point(163, 266)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(137, 35)
        Me.Btn1.TabIndex = 97
        Me.Btn1.Text = "Choose Account "
        Me.Btn1.UseVisualStyleBackColor = False
        Me.Btn1.Visible = False
        'Form28
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(449, 542)
        Me.Controls.Add(Me.Btn1)
        Me.Controls.Add(Me.TabCtrl1)
        Me.Controls.Add(Me.GBR1)
        Me.Controls.Add(Me.GBR2)
        Me.Controls.Add(Me.FLP1)
        Me.Name = "Form28"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form28"
        Me.FLP1.ResumeLayout(False)
        Me.GBR2.ResumeLayout(False)
        Me.GBR2.PerformLayout()
        Me.GBR1.ResumeLayout(False)
        Me.TabCtrl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
