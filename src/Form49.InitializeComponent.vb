Partial Public Class Form49
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form49))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Tab1 = New System.Windows.Forms.TabControl()
        Me.TP1 = New System.Windows.Forms.TabPage()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.BtnExcute = New System.Windows.Forms.Button()
        Me.BtnCarSearch = New System.Windows.Forms.Button()
        Me.txtCarLawha = New System.Windows.Forms.TextBox()
        Me.TxtCarNo = New System.Windows.Forms.TextBox()
        Me.ChkTestCar = New System.Windows.Forms.CheckBox()
        Me.TxtKmTo = New System.Windows.Forms.TextBox()
        Me.TxtKmFrom = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkTestKm = New System.Windows.Forms.CheckBox()
        Me.MskTo = New System.Windows.Forms.MaskedTextBox()
        Me.LblTo = New System.Windows.Forms.Label()
        Me.MskFrom = New System.Windows.Forms.MaskedTextBox()
        Me.ChkTestDate = New System.Windows.Forms.CheckBox()
        Me.BtnEventExec = New System.Windows.Forms.Button()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.LblLastEventIndex = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Txtcurrkm = New System.Windows.Forms.TextBox()
        Me.LblEventInfo = New System.Windows.Forms.Label()
        Me.BtnSaveEvent = New System.Windows.Forms.Button()
        Me.CmbEngName = New System.Windows.Forms.ComboBox()
        Me.CmbTechName = New System.Windows.Forms.ComboBox()
        Me.LblTechName = New System.Windows.Forms.Label()
        Me.LblEngName = New System.Windows.Forms.Label()
        Me.DTPEventTime = New System.Windows.Forms.DateTimePicker()
        Me.MskEventDATE = New System.Windows.Forms.MaskedTextBox()
        Me.LblDAteTime = New System.Windows.Forms.Label()
        Me.CmbEvent = New System.Windows.Forms.ComboBox()
        Me.LblEvent = New System.Windows.Forms.Label()
        Me.TP2 = New System.Windows.Forms.TabPage()
        Me.GRB23 = New System.Windows.Forms.GroupBox()
        Me.LblInfo32 = New System.Windows.Forms.Label()
        Me.BtnEvDel = New System.Windows.Forms.Button()
        Me.LblInfo31 = New System.Windows.Forms.Label()
        Me.GRB22 = New System.Windows.Forms.GroupBox()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.GRB21 = New System.Windows.Forms.GroupBox()
        Me.MskEvToDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnEvHstry = New System.Windows.Forms.Button()
        Me.BtnCarSerachEv = New System.Windows.Forms.Button()
        Me.CarlwhaNoEv = New System.Windows.Forms.TextBox()
        Me.TxtcarNoEv = New System.Windows.Forms.TextBox()
        Me.ChkCarEv = New System.Windows.Forms.CheckBox()
        Me.MskEvFromDate = New System.Windows.Forms.MaskedTextBox()
        Me.ChkEvToDate = New System.Windows.Forms.CheckBox()
        Me.TP3 = New System.Windows.Forms.TabPage()
        Me.GRB31 = New System.Windows.Forms.GroupBox()
        Me.Btn03Excute = New System.Windows.Forms.Button()
        Me.TxtSearchCard = New System.Windows.Forms.Button()
        Me.Txt03CustName = New System.Windows.Forms.TextBox()
        Me.TxtCardNo = New System.Windows.Forms.TextBox()
        Me.ChkMaintcard = New System.Windows.Forms.CheckBox()
        Me.GRB33 = New System.Windows.Forms.GroupBox()
        Me.Lbl03LastEventIndex = New System.Windows.Forms.Label()
        Me.Btn03Exit = New System.Windows.Forms.Button()
        Me.Txt03Currkm = New System.Windows.Forms.TextBox()
        Me.Lbl03EventInfo = New System.Windows.Forms.Label()
        Me.Btn03SaveEvent = New System.Windows.Forms.Button()
        Me.Cmb03EngName = New System.Windows.Forms.ComboBox()
        Me.Cmb03TechName = New System.Windows.Forms.ComboBox()
        Me.Lbl302 = New System.Windows.Forms.Label()
        Me.Lbl304 = New System.Windows.Forms.Label()
        Me.DTP03EventTime = New System.Windows.Forms.DateTimePicker()
        Me.Msk03EventDATE = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl303 = New System.Windows.Forms.Label()
        Me.Cmb03Event = New System.Windows.Forms.ComboBox()
        Me.Lbl301 = New System.Windows.Forms.Label()
        Me.GRB32 = New System.Windows.Forms.GroupBox()
        Me.DGV3 = New System.Windows.Forms.DataGridView()
        Me.TP4 = New System.Windows.Forms.TabPage()
        Me.GRB43 = New System.Windows.Forms.GroupBox()
        Me.Lbl04Info32 = New System.Windows.Forms.Label()
        Me.Btn04EvDel = New System.Windows.Forms.Button()
        Me.Lbl04Info31 = New System.Windows.Forms.Label()
        Me.GRB42 = New System.Windows.Forms.GroupBox()
        Me.DGV4 = New System.Windows.Forms.DataGridView()
        Me.GRB41 = New System.Windows.Forms.GroupBox()
        Me.Msk04EvToDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Btn04EvHstry = New System.Windows.Forms.Button()
        Me.Txt04SearchCard = New System.Windows.Forms.Button()
        Me.Txt04CustName = New System.Windows.Forms.TextBox()
        Me.Txt04CardNo = New System.Windows.Forms.TextBox()
        Me.Chk04CardEv = New System.Windows.Forms.CheckBox()
        Me.Msk04EvFromDate = New System.Windows.Forms.MaskedTextBox()
        Me.Chk04EvToDate = New System.Windows.Forms.CheckBox()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.PopUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReDesWindow49TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Btn03EventExec = New System.Windows.Forms.Button()
        Me.Tab1.SuspendLayout()
        Me.TP1.SuspendLayout()
        Me.GRB2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB1.SuspendLayout()
        Me.GRB3.SuspendLayout()
        Me.TP2.SuspendLayout()
        Me.GRB23.SuspendLayout()
        Me.GRB22.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB21.SuspendLayout()
        Me.TP3.SuspendLayout()
        Me.GRB31.SuspendLayout()
        Me.GRB33.SuspendLayout()
        Me.GRB32.SuspendLayout()
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP4.SuspendLayout()
        Me.GRB43.SuspendLayout()
        Me.GRB42.SuspendLayout()
        CType(Me.DGV4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB41.SuspendLayout()
        Me.PopUpMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Kyo-Tux-Phuzion-Sign-Select.ico")
        Me.ImageList1.Images.SetKeyName(1, "ico_compstui0004.ico")
        Me.ImageList1.Images.SetKeyName(2, "Down01.bmp")
        Me.ImageList1.Images.SetKeyName(3, "ErrorPic01.jpg")
        Me.ImageList1.Images.SetKeyName(4, "Iconshock-Real-Vista-Text-Search-b.ico")
        Me.ImageList1.Images.SetKeyName(5, "sEARCH2.ico")
        Me.ImageList1.Images.SetKeyName(6, "Search_File01.ico")
        Me.ImageList1.Images.SetKeyName(7, "sEARCH2.ico")
        Me.ImageList1.Images.SetKeyName(8, "Execute.ico")
        Me.ImageList1.Images.SetKeyName(9, "Execute02.png")
        '
        'Tab1
        '
        Me.Tab1.Controls.Add(Me.TP1)
        Me.Tab1.Controls.Add(Me.TP2)
        Me.Tab1.Controls.Add(Me.TP3)
        Me.Tab1.Controls.Add(Me.TP4)
        Me.Tab1.Location = New System.Drawing.Point(0, 2)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.RightToLeftLayout = True
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(816, 597)
        Me.Tab1.TabIndex = 4
        '
        'TP1
        '
        Me.TP1.Controls.Add(Me.GRB2)
        Me.TP1.Controls.Add(Me.GRB1)
        Me.TP1.Controls.Add(Me.BtnEventExec)
        Me.TP1.Controls.Add(Me.GRB3)
        Me.TP1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TP1.Location = New System.Drawing.Point(4, 22)
        Me.TP1.Name = "TP1"
        Me.TP1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP1.Size = New System.Drawing.Size(808, 571)
        Me.TP1.TabIndex = 0
        Me.TP1.Text = "تقرير الصيانة الدورية "
        Me.TP1.UseVisualStyleBackColor = True
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.DGV1)
        Me.GRB2.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GRB2.Location = New System.Drawing.Point(4, 123)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(796, 315)
        Me.GRB2.TabIndex = 5
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "دوري : النتيجة"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToOrderColumns = True
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.ColumnHeadersHeight = 25
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(3, 14)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.RowHeadersWidth = 25
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(789, 295)
        Me.DGV1.TabIndex = 202
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.BtnExcute)
        Me.GRB1.Controls.Add(Me.BtnCarSearch)
        Me.GRB1.Controls.Add(Me.txtCarLawha)
        Me.GRB1.Controls.Add(Me.TxtCarNo)
        Me.GRB1.Controls.Add(Me.ChkTestCar)
        Me.GRB1.Controls.Add(Me.TxtKmTo)
        Me.GRB1.Controls.Add(Me.TxtKmFrom)
        Me.GRB1.Controls.Add(Me.Label1)
        Me.GRB1.Controls.Add(Me.ChkTestKm)
        Me.GRB1.Controls.Add(Me.MskTo)
        Me.GRB1.Controls.Add(Me.LblTo)
        Me.GRB1.Controls.Add(Me.MskFrom)
        Me.GRB1.Controls.Add(Me.ChkTestDate)
        Me.GRB1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GRB1.Location = New System.Drawing.Point(3, 6)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(797, 118)
        Me.GRB1.TabIndex = 4
        Me.GRB1.TabStop = False
        Me.GRB1.Text = "شروط التقرير  الصيانة الدورية "
        '
        'BtnExcute
        '
        Me.BtnExcute.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnExcute.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.BtnExcute.Image = CType(resources.GetObject("BtnExcute.Image"), System.Drawing.Image)
        Me.BtnExcute.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExcute.Location = New System.Drawing.Point(6, 22)
        Me.BtnExcute.Name = "BtnExcute"
        Me.BtnExcute.Size = New System.Drawing.Size(140, 70)
        Me.BtnExcute.TabIndex = 409
        Me.BtnExcute.Text = "تنفيذ"
        Me.BtnExcute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExcute.UseVisualStyleBackColor = False
        '
        'BtnCarSearch
        '
        Me.BtnCarSearch.ImageIndex = 7
        Me.BtnCarSearch.ImageList = Me.ImageList1
        Me.BtnCarSearch.Location = New System.Drawing.Point(335, 81)
        Me.BtnCarSearch.Name = "BtnCarSearch"
        Me.BtnCarSearch.Size = New System.Drawing.Size(44, 32)
        Me.BtnCarSearch.TabIndex = 408
        Me.BtnCarSearch.TabStop = False
        Me.BtnCarSearch.UseVisualStyleBackColor = True
        '
        'txtCarLawha
        '
        Me.txtCarLawha.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtCarLawha.Location = New System.Drawing.Point(385, 85)
        Me.txtCarLawha.Name = "txtCarLawha"
        Me.txtCarLawha.Size = New System.Drawing.Size(147, 24)
        Me.txtCarLawha.TabIndex = 407
        '
        'TxtCarNo
        '
        Me.TxtCarNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCarNo.Location = New System.Drawing.Point(535, 85)
        Me.TxtCarNo.Name = "TxtCarNo"
        Me.TxtCarNo.Size = New System.Drawing.Size(107, 24)
        Me.TxtCarNo.TabIndex = 406
        '
        'ChkTestCar
        '
        Me.ChkTestCar.Location = New System.Drawing.Point(651, 85)
        Me.ChkTestCar.Name = "ChkTestCar"
        Me.ChkTestCar.Size = New System.Drawing.Size(139, 20)
        Me.ChkTestCar.TabIndex = 405
        Me.ChkTestCar.Text = "اختر الصيانة للسيارة"
        Me.ChkTestCar.UseVisualStyleBackColor = True
        '
        'TxtKmTo
        '
        Me.TxtKmTo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtKmTo.Location = New System.Drawing.Point(385, 54)
        Me.TxtKmTo.Name = "TxtKmTo"
        Me.TxtKmTo.Size = New System.Drawing.Size(107, 24)
        Me.TxtKmTo.TabIndex = 404
        '
        'TxtKmFrom
        '
        Me.TxtKmFrom.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtKmFrom.Location = New System.Drawing.Point(535, 54)
        Me.TxtKmFrom.Name = "TxtKmFrom"
        Me.TxtKmFrom.Size = New System.Drawing.Size(107, 24)
        Me.TxtKmFrom.TabIndex = 403
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Label1.Location = New System.Drawing.Point(498, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 18)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "الي"
        '
        'ChkTestKm
        '
        Me.ChkTestKm.Location = New System.Drawing.Point(651, 54)
        Me.ChkTestKm.Name = "ChkTestKm"
        Me.ChkTestKm.Size = New System.Drawing.Size(139, 20)
        Me.ChkTestKm.TabIndex = 8
        Me.ChkTestKm.Text = "عدد الكيلومترات من "
        Me.ChkTestKm.UseVisualStyleBackColor = True
        '
        'MskTo
        '
        Me.MskTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskTo.Location = New System.Drawing.Point(385, 22)
        Me.MskTo.Mask = "00 /00 /0000"
        Me.MskTo.Name = "MskTo"
        Me.MskTo.Size = New System.Drawing.Size(107, 23)
        Me.MskTo.TabIndex = 7
        Me.MskTo.ValidatingType = GetType(Date)
        '
        'LblTo
        '
        Me.LblTo.AutoSize = True
        Me.LblTo.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.LblTo.Location = New System.Drawing.Point(498, 26)
        Me.LblTo.Name = "LblTo"
        Me.LblTo.Size = New System.Drawing.Size(31, 18)
        Me.LblTo.TabIndex = 6
        Me.LblTo.Text = "الي"
        '
        'MskFrom
        '
        Me.MskFrom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskFrom.Location = New System.Drawing.Point(535, 22)
        Me.MskFrom.Mask = "00 /00 /0000"
        Me.MskFrom.Name = "MskFrom"
        Me.MskFrom.Size = New System.Drawing.Size(107, 23)
        Me.MskFrom.TabIndex = 5
        Me.MskFrom.ValidatingType = GetType(Date)
        '
        'ChkTestDate
        '
        Me.ChkTestDate.Location = New System.Drawing.Point(651, 24)
        Me.ChkTestDate.Name = "ChkTestDate"
        Me.ChkTestDate.Size = New System.Drawing.Size(139, 20)
        Me.ChkTestDate.TabIndex = 0
        Me.ChkTestDate.Text = "تاريخ الصيانة الدورية من"
        Me.ChkTestDate.UseVisualStyleBackColor = True
        '
        'BtnEventExec
        '
        Me.BtnEventExec.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnEventExec.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnEventExec.Image = CType(resources.GetObject("BtnEventExec.Image"), System.Drawing.Image)
        Me.BtnEventExec.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEventExec.Location = New System.Drawing.Point(6, 453)
        Me.BtnEventExec.Name = "BtnEventExec"
        Me.BtnEventExec.Size = New System.Drawing.Size(172, 30)
        Me.BtnEventExec.TabIndex = 11
        Me.BtnEventExec.Text = "مهمة جديده"
        Me.BtnEventExec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEventExec.UseVisualStyleBackColor = False
        '
        'GRB3
        '
        Me.GRB3.Controls.Add(Me.LblLastEventIndex)
        Me.GRB3.Controls.Add(Me.Button1)
        Me.GRB3.Controls.Add(Me.Txtcurrkm)
        Me.GRB3.Controls.Add(Me.LblEventInfo)
        Me.GRB3.Controls.Add(Me.BtnSaveEvent)
        Me.GRB3.Controls.Add(Me.CmbEngName)
        Me.GRB3.Controls.Add(Me.CmbTechName)
        Me.GRB3.Controls.Add(Me.LblTechName)
        Me.GRB3.Controls.Add(Me.LblEngName)
        Me.GRB3.Controls.Add(Me.DTPEventTime)
        Me.GRB3.Controls.Add(Me.MskEventDATE)
        Me.GRB3.Controls.Add(Me.LblDAteTime)
        Me.GRB3.Controls.Add(Me.CmbEvent)
        Me.GRB3.Controls.Add(Me.LblEvent)
        Me.GRB3.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GRB3.Location = New System.Drawing.Point(4, 444)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.Size = New System.Drawing.Size(796, 111)
        Me.GRB3.TabIndex = 6
        Me.GRB3.TabStop = False
        Me.GRB3.Text = "اجراءات الصيانة الدورية"
        '
        'LblLastEventIndex
        '
        Me.LblLastEventIndex.BackColor = System.Drawing.Color.SkyBlue
        Me.LblLastEventIndex.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.LblLastEventIndex.ForeColor = System.Drawing.Color.White
        Me.LblLastEventIndex.Location = New System.Drawing.Point(3, 84)
        Me.LblLastEventIndex.Name = "LblLastEventIndex"
        Me.LblLastEventIndex.Size = New System.Drawing.Size(28, 24)
        Me.LblLastEventIndex.TabIndex = 409
        Me.LblLastEventIndex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.ImageKey = "ErrorPic01.jpg"
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(6, 47)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(140, 36)
        Me.Button1.TabIndex = 408
        Me.Button1.Text = "الغاء"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Txtcurrkm
        '
        Me.Txtcurrkm.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtcurrkm.Location = New System.Drawing.Point(221, 53)
        Me.Txtcurrkm.Name = "Txtcurrkm"
        Me.Txtcurrkm.Size = New System.Drawing.Size(65, 24)
        Me.Txtcurrkm.TabIndex = 407
        '
        'LblEventInfo
        '
        Me.LblEventInfo.BackColor = System.Drawing.Color.SkyBlue
        Me.LblEventInfo.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.LblEventInfo.ForeColor = System.Drawing.Color.White
        Me.LblEventInfo.Location = New System.Drawing.Point(32, 84)
        Me.LblEventInfo.Name = "LblEventInfo"
        Me.LblEventInfo.Size = New System.Drawing.Size(763, 24)
        Me.LblEventInfo.TabIndex = 405
        Me.LblEventInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnSaveEvent
        '
        Me.BtnSaveEvent.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnSaveEvent.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.BtnSaveEvent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSaveEvent.ImageKey = "Execute02.png"
        Me.BtnSaveEvent.ImageList = Me.ImageList1
        Me.BtnSaveEvent.Location = New System.Drawing.Point(5, 11)
        Me.BtnSaveEvent.Name = "BtnSaveEvent"
        Me.BtnSaveEvent.Size = New System.Drawing.Size(140, 36)
        Me.BtnSaveEvent.TabIndex = 404
        Me.BtnSaveEvent.Text = "حفظ الاجراء "
        Me.BtnSaveEvent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSaveEvent.UseVisualStyleBackColor = False
        '
        'CmbEngName
        '
        Me.CmbEngName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEngName.FormattingEnabled = True
        Me.CmbEngName.Location = New System.Drawing.Point(290, 53)
        Me.CmbEngName.Name = "CmbEngName"
        Me.CmbEngName.Size = New System.Drawing.Size(132, 24)
        Me.CmbEngName.TabIndex = 236
        '
        'CmbTechName
        '
        Me.CmbTechName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTechName.FormattingEnabled = True
        Me.CmbTechName.Location = New System.Drawing.Point(564, 53)
        Me.CmbTechName.Name = "CmbTechName"
        Me.CmbTechName.Size = New System.Drawing.Size(132, 24)
        Me.CmbTechName.TabIndex = 235
        '
        'LblTechName
        '
        Me.LblTechName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblTechName.Location = New System.Drawing.Point(699, 53)
        Me.LblTechName.Name = "LblTechName"
        Me.LblTechName.Size = New System.Drawing.Size(93, 24)
        Me.LblTechName.TabIndex = 234
        Me.LblTechName.Text = "اسم الفني"
        '
        'LblEngName
        '
        Me.LblEngName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblEngName.Location = New System.Drawing.Point(426, 53)
        Me.LblEngName.Name = "LblEngName"
        Me.LblEngName.Size = New System.Drawing.Size(110, 24)
        Me.LblEngName.TabIndex = 233
        Me.LblEngName.Text = "اسم المهندس/ كم عداد"
        '
        'DTPEventTime
        '
        Me.DTPEventTime.CalendarFont = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPEventTime.CustomFormat = "HH:mm"
        Me.DTPEventTime.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTPEventTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPEventTime.Location = New System.Drawing.Point(221, 23)
        Me.DTPEventTime.Name = "DTPEventTime"
        Me.DTPEventTime.ShowUpDown = True
        Me.DTPEventTime.Size = New System.Drawing.Size(65, 27)
        Me.DTPEventTime.TabIndex = 232
        '
        'MskEventDATE
        '
        Me.MskEventDATE.AllowDrop = True
        Me.MskEventDATE.Location = New System.Drawing.Point(290, 23)
        Me.MskEventDATE.Mask = "00 /00 /0000"
        Me.MskEventDATE.Name = "MskEventDATE"
        Me.MskEventDATE.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MskEventDATE.Size = New System.Drawing.Size(132, 23)
        Me.MskEventDATE.TabIndex = 230
        Me.MskEventDATE.ValidatingType = GetType(Date)
        '
        'LblDAteTime
        '
        Me.LblDAteTime.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblDAteTime.Location = New System.Drawing.Point(426, 23)
        Me.LblDAteTime.Name = "LblDAteTime"
        Me.LblDAteTime.Size = New System.Drawing.Size(110, 24)
        Me.LblDAteTime.TabIndex = 231
        Me.LblDAteTime.Text = "تاريخ/وقت الاجراء"
        '
        'CmbEvent
        '
        Me.CmbEvent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEvent.FormattingEnabled = True
        Me.CmbEvent.Location = New System.Drawing.Point(564, 23)
        Me.CmbEvent.Name = "CmbEvent"
        Me.CmbEvent.Size = New System.Drawing.Size(132, 24)
        Me.CmbEvent.TabIndex = 133
        '
        'LblEvent
        '
        Me.LblEvent.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblEvent.Location = New System.Drawing.Point(699, 23)
        Me.LblEvent.Name = "LblEvent"
        Me.LblEvent.Size = New System.Drawing.Size(93, 24)
        Me.LblEvent.TabIndex = 106
        Me.LblEvent.Text = "الاجـراء"
        '
        'TP2
        '
        Me.TP2.Controls.Add(Me.GRB23)
        Me.TP2.Controls.Add(Me.GRB22)
        Me.TP2.Controls.Add(Me.GRB21)
        Me.TP2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TP2.Location = New System.Drawing.Point(4, 22)
        Me.TP2.Name = "TP2"
        Me.TP2.Padding = New System.Windows.Forms.Padding(3)
        Me.TP2.Size = New System.Drawing.Size(808, 571)
        Me.TP2.TabIndex = 1
        Me.TP2.Text = "دوري : الاجراءات السابقة "
        Me.TP2.UseVisualStyleBackColor = True
        '
        'GRB23
        '
        Me.GRB23.Controls.Add(Me.LblInfo32)
        Me.GRB23.Controls.Add(Me.BtnEvDel)
        Me.GRB23.Controls.Add(Me.LblInfo31)
        Me.GRB23.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GRB23.Location = New System.Drawing.Point(6, 409)
        Me.GRB23.Name = "GRB23"
        Me.GRB23.Size = New System.Drawing.Size(796, 91)
        Me.GRB23.TabIndex = 7
        Me.GRB23.TabStop = False
        Me.GRB23.Text = "دوري : اجراءات الصيانة"
        '
        'LblInfo32
        '
        Me.LblInfo32.BackColor = System.Drawing.Color.SkyBlue
        Me.LblInfo32.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.LblInfo32.ForeColor = System.Drawing.Color.White
        Me.LblInfo32.Location = New System.Drawing.Point(3, 62)
        Me.LblInfo32.Name = "LblInfo32"
        Me.LblInfo32.Size = New System.Drawing.Size(28, 24)
        Me.LblInfo32.TabIndex = 409
        Me.LblInfo32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnEvDel
        '
        Me.BtnEvDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnEvDel.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.BtnEvDel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEvDel.ImageKey = "ErrorPic01.jpg"
        Me.BtnEvDel.ImageList = Me.ImageList1
        Me.BtnEvDel.Location = New System.Drawing.Point(17, 22)
        Me.BtnEvDel.Name = "BtnEvDel"
        Me.BtnEvDel.Size = New System.Drawing.Size(773, 36)
        Me.BtnEvDel.TabIndex = 408
        Me.BtnEvDel.Text = "الغاء الاجراء الحالي "
        Me.BtnEvDel.UseVisualStyleBackColor = False
        '
        'LblInfo31
        '
        Me.LblInfo31.BackColor = System.Drawing.Color.SkyBlue
        Me.LblInfo31.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.LblInfo31.ForeColor = System.Drawing.Color.White
        Me.LblInfo31.Location = New System.Drawing.Point(32, 62)
        Me.LblInfo31.Name = "LblInfo31"
        Me.LblInfo31.Size = New System.Drawing.Size(763, 24)
        Me.LblInfo31.TabIndex = 405
        Me.LblInfo31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GRB22
        '
        Me.GRB22.Controls.Add(Me.DGV2)
        Me.GRB22.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GRB22.Location = New System.Drawing.Point(6, 88)
        Me.GRB22.Name = "GRB22"
        Me.GRB22.Size = New System.Drawing.Size(796, 315)
        Me.GRB22.TabIndex = 6
        Me.GRB22.TabStop = False
        Me.GRB22.Text = "دوري : النتيجة"
        '
        'DGV2
        '
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToOrderColumns = True
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGV2.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGV2.ColumnHeadersHeight = 25
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV2.EnableHeadersVisualStyles = False
        Me.DGV2.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV2.Location = New System.Drawing.Point(3, 14)
        Me.DGV2.MultiSelect = False
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.RowHeadersWidth = 25
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV2.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(789, 295)
        Me.DGV2.TabIndex = 202
        '
        'GRB21
        '
        Me.GRB21.Controls.Add(Me.MskEvToDate)
        Me.GRB21.Controls.Add(Me.Label2)
        Me.GRB21.Controls.Add(Me.BtnEvHstry)
        Me.GRB21.Controls.Add(Me.BtnCarSerachEv)
        Me.GRB21.Controls.Add(Me.CarlwhaNoEv)
        Me.GRB21.Controls.Add(Me.TxtcarNoEv)
        Me.GRB21.Controls.Add(Me.ChkCarEv)
        Me.GRB21.Controls.Add(Me.MskEvFromDate)
        Me.GRB21.Controls.Add(Me.ChkEvToDate)
        Me.GRB21.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GRB21.Location = New System.Drawing.Point(6, 7)
        Me.GRB21.Name = "GRB21"
        Me.GRB21.Size = New System.Drawing.Size(797, 79)
        Me.GRB21.TabIndex = 5
        Me.GRB21.TabStop = False
        Me.GRB21.Text = "دوري : شروط التقرير "
        '
        'MskEvToDate
        '
        Me.MskEvToDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskEvToDate.Location = New System.Drawing.Point(385, 21)
        Me.MskEvToDate.Mask = "00 /00 /0000"
        Me.MskEvToDate.Name = "MskEvToDate"
        Me.MskEvToDate.Size = New System.Drawing.Size(107, 23)
        Me.MskEvToDate.TabIndex = 411
        Me.MskEvToDate.ValidatingType = GetType(Date)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Label2.Location = New System.Drawing.Point(498, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 18)
        Me.Label2.TabIndex = 410
        Me.Label2.Text = "الي"
        '
        'BtnEvHstry
        '
        Me.BtnEvHstry.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnEvHstry.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.BtnEvHstry.Image = CType(resources.GetObject("BtnEvHstry.Image"), System.Drawing.Image)
        Me.BtnEvHstry.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEvHstry.Location = New System.Drawing.Point(3, 11)
        Me.BtnEvHstry.Name = "BtnEvHstry"
        Me.BtnEvHstry.Size = New System.Drawing.Size(140, 63)
        Me.BtnEvHstry.TabIndex = 409
        Me.BtnEvHstry.Text = "تنفيذ"
        Me.BtnEvHstry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEvHstry.UseVisualStyleBackColor = False
        '
        'BtnCarSerachEv
        '
        Me.BtnCarSerachEv.ImageIndex = 7
        Me.BtnCarSerachEv.ImageList = Me.ImageList1
        Me.BtnCarSerachEv.Location = New System.Drawing.Point(335, 46)
        Me.BtnCarSerachEv.Name = "BtnCarSerachEv"
        Me.BtnCarSerachEv.Size = New System.Drawing.Size(44, 32)
        Me.BtnCarSerachEv.TabIndex = 408
        Me.BtnCarSerachEv.TabStop = False
        Me.BtnCarSerachEv.UseVisualStyleBackColor = True
        '
        'CarlwhaNoEv
        '
        Me.CarlwhaNoEv.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CarlwhaNoEv.Location = New System.Drawing.Point(385, 50)
        Me.CarlwhaNoEv.Name = "CarlwhaNoEv"
        Me.CarlwhaNoEv.Size = New System.Drawing.Size(147, 24)
        Me.CarlwhaNoEv.TabIndex = 407
        '
        'TxtcarNoEv
        '
        Me.TxtcarNoEv.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtcarNoEv.Location = New System.Drawing.Point(535, 50)
        Me.TxtcarNoEv.Name = "TxtcarNoEv"
        Me.TxtcarNoEv.Size = New System.Drawing.Size(107, 24)
        Me.TxtcarNoEv.TabIndex = 406
        '
        'ChkCarEv
        '
        Me.ChkCarEv.Location = New System.Drawing.Point(651, 50)
        Me.ChkCarEv.Name = "ChkCarEv"
        Me.ChkCarEv.Size = New System.Drawing.Size(139, 20)
        Me.ChkCarEv.TabIndex = 405
        Me.ChkCarEv.Text = "اختر الصيانة للسيارة"
        Me.ChkCarEv.UseVisualStyleBackColor = True
        '
        'MskEvFromDate
        '
        Me.MskEvFromDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskEvFromDate.Location = New System.Drawing.Point(535, 22)
        Me.MskEvFromDate.Mask = "00 /00 /0000"
        Me.MskEvFromDate.Name = "MskEvFromDate"
        Me.MskEvFromDate.Size = New System.Drawing.Size(107, 23)
        Me.MskEvFromDate.TabIndex = 5
        Me.MskEvFromDate.ValidatingType = GetType(Date)
        '
        'ChkEvToDate
        '
        Me.ChkEvToDate.Location = New System.Drawing.Point(651, 24)
        Me.ChkEvToDate.Name = "ChkEvToDate"
        Me.ChkEvToDate.Size = New System.Drawing.Size(139, 20)
        Me.ChkEvToDate.TabIndex = 0
        Me.ChkEvToDate.Text = "تاريخ الصيانة الدورية من"
        Me.ChkEvToDate.UseVisualStyleBackColor = True
        '
        'TP3
        '
        Me.TP3.Controls.Add(Me.Btn03EventExec)
        Me.TP3.Controls.Add(Me.GRB31)
        Me.TP3.Controls.Add(Me.GRB33)
        Me.TP3.Controls.Add(Me.GRB32)
        Me.TP3.Location = New System.Drawing.Point(4, 22)
        Me.TP3.Name = "TP3"
        Me.TP3.Padding = New System.Windows.Forms.Padding(3)
        Me.TP3.Size = New System.Drawing.Size(808, 571)
        Me.TP3.TabIndex = 2
        Me.TP3.Text = "تقرير الصيانة العادية "
        Me.TP3.UseVisualStyleBackColor = True
        '
        'GRB31
        '
        Me.GRB31.Controls.Add(Me.Btn03Excute)
        Me.GRB31.Controls.Add(Me.TxtSearchCard)
        Me.GRB31.Controls.Add(Me.Txt03CustName)
        Me.GRB31.Controls.Add(Me.TxtCardNo)
        Me.GRB31.Controls.Add(Me.ChkMaintcard)
        Me.GRB31.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GRB31.Location = New System.Drawing.Point(6, 3)
        Me.GRB31.Name = "GRB31"
        Me.GRB31.Size = New System.Drawing.Size(797, 87)
        Me.GRB31.TabIndex = 7
        Me.GRB31.TabStop = False
        Me.GRB31.Text = "عادي : شروط التقرير "
        '
        'Btn03Excute
        '
        Me.Btn03Excute.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn03Excute.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn03Excute.Image = CType(resources.GetObject("Btn03Excute.Image"), System.Drawing.Image)
        Me.Btn03Excute.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn03Excute.Location = New System.Drawing.Point(6, 12)
        Me.Btn03Excute.Name = "Btn03Excute"
        Me.Btn03Excute.Size = New System.Drawing.Size(140, 70)
        Me.Btn03Excute.TabIndex = 409
        Me.Btn03Excute.Text = "تنفيذ"
        Me.Btn03Excute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn03Excute.UseVisualStyleBackColor = False
        '
        'TxtSearchCard
        '
        Me.TxtSearchCard.ImageIndex = 7
        Me.TxtSearchCard.ImageList = Me.ImageList1
        Me.TxtSearchCard.Location = New System.Drawing.Point(191, 23)
        Me.TxtSearchCard.Name = "TxtSearchCard"
        Me.TxtSearchCard.Size = New System.Drawing.Size(44, 32)
        Me.TxtSearchCard.TabIndex = 408
        Me.TxtSearchCard.TabStop = False
        Me.TxtSearchCard.UseVisualStyleBackColor = True
        '
        'Txt03CustName
        '
        Me.Txt03CustName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt03CustName.Location = New System.Drawing.Point(241, 27)
        Me.Txt03CustName.Name = "Txt03CustName"
        Me.Txt03CustName.Size = New System.Drawing.Size(291, 24)
        Me.Txt03CustName.TabIndex = 407
        '
        'TxtCardNo
        '
        Me.TxtCardNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCardNo.Location = New System.Drawing.Point(535, 27)
        Me.TxtCardNo.Name = "TxtCardNo"
        Me.TxtCardNo.Size = New System.Drawing.Size(107, 24)
        Me.TxtCardNo.TabIndex = 406
        '
        'ChkMaintcard
        '
        Me.ChkMaintcard.Location = New System.Drawing.Point(651, 27)
        Me.ChkMaintcard.Name = "ChkMaintcard"
        Me.ChkMaintcard.Size = New System.Drawing.Size(139, 20)
        Me.ChkMaintcard.TabIndex = 405
        Me.ChkMaintcard.Text = "اختر كارت الصيانة "
        Me.ChkMaintcard.UseVisualStyleBackColor = True
        '
        'GRB33
        '
        Me.GRB33.Controls.Add(Me.Lbl03LastEventIndex)
        Me.GRB33.Controls.Add(Me.Btn03Exit)
        Me.GRB33.Controls.Add(Me.Txt03Currkm)
        Me.GRB33.Controls.Add(Me.Lbl03EventInfo)
        Me.GRB33.Controls.Add(Me.Btn03SaveEvent)
        Me.GRB33.Controls.Add(Me.Cmb03EngName)
        Me.GRB33.Controls.Add(Me.Cmb03TechName)
        Me.GRB33.Controls.Add(Me.Lbl302)
        Me.GRB33.Controls.Add(Me.Lbl304)
        Me.GRB33.Controls.Add(Me.DTP03EventTime)
        Me.GRB33.Controls.Add(Me.Msk03EventDATE)
        Me.GRB33.Controls.Add(Me.Lbl303)
        Me.GRB33.Controls.Add(Me.Cmb03Event)
        Me.GRB33.Controls.Add(Me.Lbl301)
        Me.GRB33.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GRB33.Location = New System.Drawing.Point(7, 441)
        Me.GRB33.Name = "GRB33"
        Me.GRB33.Size = New System.Drawing.Size(796, 111)
        Me.GRB33.TabIndex = 9
        Me.GRB33.TabStop = False
        Me.GRB33.Text = "عادي : اجراءات الصيانة"
        '
        'Lbl03LastEventIndex
        '
        Me.Lbl03LastEventIndex.BackColor = System.Drawing.Color.SkyBlue
        Me.Lbl03LastEventIndex.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Lbl03LastEventIndex.ForeColor = System.Drawing.Color.White
        Me.Lbl03LastEventIndex.Location = New System.Drawing.Point(3, 84)
        Me.Lbl03LastEventIndex.Name = "Lbl03LastEventIndex"
        Me.Lbl03LastEventIndex.Size = New System.Drawing.Size(28, 24)
        Me.Lbl03LastEventIndex.TabIndex = 409
        Me.Lbl03LastEventIndex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn03Exit
        '
        Me.Btn03Exit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn03Exit.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn03Exit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn03Exit.ImageKey = "ErrorPic01.jpg"
        Me.Btn03Exit.ImageList = Me.ImageList1
        Me.Btn03Exit.Location = New System.Drawing.Point(6, 47)
        Me.Btn03Exit.Name = "Btn03Exit"
        Me.Btn03Exit.Size = New System.Drawing.Size(140, 36)
        Me.Btn03Exit.TabIndex = 408
        Me.Btn03Exit.Text = "الغاء"
        Me.Btn03Exit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn03Exit.UseVisualStyleBackColor = False
        '
        'Txt03Currkm
        '
        Me.Txt03Currkm.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt03Currkm.Location = New System.Drawing.Point(221, 53)
        Me.Txt03Currkm.Name = "Txt03Currkm"
        Me.Txt03Currkm.Size = New System.Drawing.Size(65, 24)
        Me.Txt03Currkm.TabIndex = 407
        '
        'Lbl03EventInfo
        '
        Me.Lbl03EventInfo.BackColor = System.Drawing.Color.SkyBlue
        Me.Lbl03EventInfo.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Lbl03EventInfo.ForeColor = System.Drawing.Color.White
        Me.Lbl03EventInfo.Location = New System.Drawing.Point(32, 84)
        Me.Lbl03EventInfo.Name = "Lbl03EventInfo"
        Me.Lbl03EventInfo.Size = New System.Drawing.Size(763, 24)
        Me.Lbl03EventInfo.TabIndex = 405
        Me.Lbl03EventInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn03SaveEvent
        '
        Me.Btn03SaveEvent.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn03SaveEvent.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn03SaveEvent.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn03SaveEvent.ImageKey = "Execute02.png"
        Me.Btn03SaveEvent.ImageList = Me.ImageList1
        Me.Btn03SaveEvent.Location = New System.Drawing.Point(5, 11)
        Me.Btn03SaveEvent.Name = "Btn03SaveEvent"
        Me.Btn03SaveEvent.Size = New System.Drawing.Size(140, 36)
        Me.Btn03SaveEvent.TabIndex = 404
        Me.Btn03SaveEvent.Text = "حفظ الاجراء "
        Me.Btn03SaveEvent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn03SaveEvent.UseVisualStyleBackColor = False
        '
        'Cmb03EngName
        '
        Me.Cmb03EngName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb03EngName.FormattingEnabled = True
        Me.Cmb03EngName.Location = New System.Drawing.Point(290, 53)
        Me.Cmb03EngName.Name = "Cmb03EngName"
        Me.Cmb03EngName.Size = New System.Drawing.Size(132, 24)
        Me.Cmb03EngName.TabIndex = 236
        '
        'Cmb03TechName
        '
        Me.Cmb03TechName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb03TechName.FormattingEnabled = True
        Me.Cmb03TechName.Location = New System.Drawing.Point(564, 53)
        Me.Cmb03TechName.Name = "Cmb03TechName"
        Me.Cmb03TechName.Size = New System.Drawing.Size(132, 24)
        Me.Cmb03TechName.TabIndex = 235
        '
        'Lbl302
        '
        Me.Lbl302.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl302.Location = New System.Drawing.Point(699, 53)
        Me.Lbl302.Name = "Lbl302"
        Me.Lbl302.Size = New System.Drawing.Size(93, 24)
        Me.Lbl302.TabIndex = 234
        Me.Lbl302.Text = "اسم الفني"
        '
        'Lbl304
        '
        Me.Lbl304.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl304.Location = New System.Drawing.Point(426, 53)
        Me.Lbl304.Name = "Lbl304"
        Me.Lbl304.Size = New System.Drawing.Size(110, 24)
        Me.Lbl304.TabIndex = 233
        Me.Lbl304.Text = "اسم المهندس/ كم عداد"
        '
        'DTP03EventTime
        '
        Me.DTP03EventTime.CalendarFont = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTP03EventTime.CustomFormat = "HH:mm"
        Me.DTP03EventTime.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.DTP03EventTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP03EventTime.Location = New System.Drawing.Point(221, 23)
        Me.DTP03EventTime.Name = "DTP03EventTime"
        Me.DTP03EventTime.ShowUpDown = True
        Me.DTP03EventTime.Size = New System.Drawing.Size(65, 27)
        Me.DTP03EventTime.TabIndex = 232
        '
        'Msk03EventDATE
        '
        Me.Msk03EventDATE.AllowDrop = True
        Me.Msk03EventDATE.Location = New System.Drawing.Point(290, 23)
        Me.Msk03EventDATE.Mask = "00 /00 /0000"
        Me.Msk03EventDATE.Name = "Msk03EventDATE"
        Me.Msk03EventDATE.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Msk03EventDATE.Size = New System.Drawing.Size(132, 23)
        Me.Msk03EventDATE.TabIndex = 230
        Me.Msk03EventDATE.ValidatingType = GetType(Date)
        '
        'Lbl303
        '
        Me.Lbl303.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl303.Location = New System.Drawing.Point(426, 23)
        Me.Lbl303.Name = "Lbl303"
        Me.Lbl303.Size = New System.Drawing.Size(110, 24)
        Me.Lbl303.TabIndex = 231
        Me.Lbl303.Text = "تاريخ/وقت الاجراء"
        '
        'Cmb03Event
        '
        Me.Cmb03Event.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb03Event.FormattingEnabled = True
        Me.Cmb03Event.Location = New System.Drawing.Point(564, 23)
        Me.Cmb03Event.Name = "Cmb03Event"
        Me.Cmb03Event.Size = New System.Drawing.Size(132, 24)
        Me.Cmb03Event.TabIndex = 133
        '
        'Lbl301
        '
        Me.Lbl301.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl301.Location = New System.Drawing.Point(699, 23)
        Me.Lbl301.Name = "Lbl301"
        Me.Lbl301.Size = New System.Drawing.Size(93, 24)
        Me.Lbl301.TabIndex = 106
        Me.Lbl301.Text = "الاجـراء"
        '
        'GRB32
        '
        Me.GRB32.Controls.Add(Me.DGV3)
        Me.GRB32.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GRB32.Location = New System.Drawing.Point(7, 91)
        Me.GRB32.Name = "GRB32"
        Me.GRB32.Size = New System.Drawing.Size(796, 353)
        Me.GRB32.TabIndex = 8
        Me.GRB32.TabStop = False
        Me.GRB32.Text = "عادي : النتيجة"
        '
        'DGV3
        '
        Me.DGV3.AllowUserToDeleteRows = False
        Me.DGV3.AllowUserToOrderColumns = True
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DGV3.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV3.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DGV3.ColumnHeadersHeight = 25
        Me.DGV3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV3.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV3.EnableHeadersVisualStyles = False
        Me.DGV3.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV3.Location = New System.Drawing.Point(3, 17)
        Me.DGV3.MultiSelect = False
        Me.DGV3.Name = "DGV3"
        Me.DGV3.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV3.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGV3.RowHeadersVisible = False
        Me.DGV3.RowHeadersWidth = 25
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV3.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.DGV3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV3.Size = New System.Drawing.Size(789, 330)
        Me.DGV3.TabIndex = 202
        '
        'TP4
        '
        Me.TP4.Controls.Add(Me.GRB43)
        Me.TP4.Controls.Add(Me.GRB42)
        Me.TP4.Controls.Add(Me.GRB41)
        Me.TP4.Location = New System.Drawing.Point(4, 22)
        Me.TP4.Name = "TP4"
        Me.TP4.Padding = New System.Windows.Forms.Padding(3)
        Me.TP4.Size = New System.Drawing.Size(808, 571)
        Me.TP4.TabIndex = 3
        Me.TP4.Text = "عادي : الاجراءات السابقة "
        Me.TP4.UseVisualStyleBackColor = True
        '
        'GRB43
        '
        Me.GRB43.Controls.Add(Me.Lbl04Info32)
        Me.GRB43.Controls.Add(Me.Btn04EvDel)
        Me.GRB43.Controls.Add(Me.Lbl04Info31)
        Me.GRB43.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GRB43.Location = New System.Drawing.Point(6, 407)
        Me.GRB43.Name = "GRB43"
        Me.GRB43.Size = New System.Drawing.Size(796, 91)
        Me.GRB43.TabIndex = 10
        Me.GRB43.TabStop = False
        Me.GRB43.Text = "دوري : اجراءات الصيانة"
        '
        'Lbl04Info32
        '
        Me.Lbl04Info32.BackColor = System.Drawing.Color.SkyBlue
        Me.Lbl04Info32.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Lbl04Info32.ForeColor = System.Drawing.Color.White
        Me.Lbl04Info32.Location = New System.Drawing.Point(3, 62)
        Me.Lbl04Info32.Name = "Lbl04Info32"
        Me.Lbl04Info32.Size = New System.Drawing.Size(28, 24)
        Me.Lbl04Info32.TabIndex = 409
        Me.Lbl04Info32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn04EvDel
        '
        Me.Btn04EvDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn04EvDel.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn04EvDel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn04EvDel.ImageKey = "ErrorPic01.jpg"
        Me.Btn04EvDel.ImageList = Me.ImageList1
        Me.Btn04EvDel.Location = New System.Drawing.Point(17, 22)
        Me.Btn04EvDel.Name = "Btn04EvDel"
        Me.Btn04EvDel.Size = New System.Drawing.Size(773, 36)
        Me.Btn04EvDel.TabIndex = 408
        Me.Btn04EvDel.Text = "الغاء الاجراء الحالي "
        Me.Btn04EvDel.UseVisualStyleBackColor = False
        '
        'Lbl04Info31
        '
        Me.Lbl04Info31.BackColor = System.Drawing.Color.SkyBlue
        Me.Lbl04Info31.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Lbl04Info31.ForeColor = System.Drawing.Color.White
        Me.Lbl04Info31.Location = New System.Drawing.Point(32, 62)
        Me.Lbl04Info31.Name = "Lbl04Info31"
        Me.Lbl04Info31.Size = New System.Drawing.Size(763, 24)
        Me.Lbl04Info31.TabIndex = 405
        Me.Lbl04Info31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GRB42
        '
        Me.GRB42.Controls.Add(Me.DGV4)
        Me.GRB42.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GRB42.Location = New System.Drawing.Point(6, 86)
        Me.GRB42.Name = "GRB42"
        Me.GRB42.Size = New System.Drawing.Size(796, 315)
        Me.GRB42.TabIndex = 9
        Me.GRB42.TabStop = False
        Me.GRB42.Text = "دوري : النتيجة"
        '
        'DGV4
        '
        Me.DGV4.AllowUserToDeleteRows = False
        Me.DGV4.AllowUserToOrderColumns = True
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV4.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV4.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV4.ColumnHeadersHeight = 25
        Me.DGV4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV4.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV4.EnableHeadersVisualStyles = False
        Me.DGV4.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV4.Location = New System.Drawing.Point(3, 14)
        Me.DGV4.MultiSelect = False
        Me.DGV4.Name = "DGV4"
        Me.DGV4.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV4.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGV4.RowHeadersVisible = False
        Me.DGV4.RowHeadersWidth = 25
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV4.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGV4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV4.Size = New System.Drawing.Size(789, 295)
        Me.DGV4.TabIndex = 202
        '
        'GRB41
        '
        Me.GRB41.Controls.Add(Me.Msk04EvToDate)
        Me.GRB41.Controls.Add(Me.Label5)
        Me.GRB41.Controls.Add(Me.Btn04EvHstry)
        Me.GRB41.Controls.Add(Me.Txt04SearchCard)
        Me.GRB41.Controls.Add(Me.Txt04CustName)
        Me.GRB41.Controls.Add(Me.Txt04CardNo)
        Me.GRB41.Controls.Add(Me.Chk04CardEv)
        Me.GRB41.Controls.Add(Me.Msk04EvFromDate)
        Me.GRB41.Controls.Add(Me.Chk04EvToDate)
        Me.GRB41.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.GRB41.Location = New System.Drawing.Point(6, 5)
        Me.GRB41.Name = "GRB41"
        Me.GRB41.Size = New System.Drawing.Size(797, 79)
        Me.GRB41.TabIndex = 8
        Me.GRB41.TabStop = False
        Me.GRB41.Text = "دوري : شروط التقرير "
        '
        'Msk04EvToDate
        '
        Me.Msk04EvToDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk04EvToDate.Location = New System.Drawing.Point(385, 21)
        Me.Msk04EvToDate.Mask = "00 /00 /0000"
        Me.Msk04EvToDate.Name = "Msk04EvToDate"
        Me.Msk04EvToDate.Size = New System.Drawing.Size(107, 23)
        Me.Msk04EvToDate.TabIndex = 411
        Me.Msk04EvToDate.ValidatingType = GetType(Date)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Label5.Location = New System.Drawing.Point(498, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 18)
        Me.Label5.TabIndex = 410
        Me.Label5.Text = "الي"
        '
        'Btn04EvHstry
        '
        Me.Btn04EvHstry.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn04EvHstry.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Btn04EvHstry.Image = CType(resources.GetObject("Btn04EvHstry.Image"), System.Drawing.Image)
        Me.Btn04EvHstry.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn04EvHstry.Location = New System.Drawing.Point(3, 11)
        Me.Btn04EvHstry.Name = "Btn04EvHstry"
        Me.Btn04EvHstry.Size = New System.Drawing.Size(140, 63)
        Me.Btn04EvHstry.TabIndex = 409
        Me.Btn04EvHstry.Text = "تنفيذ"
        Me.Btn04EvHstry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn04EvHstry.UseVisualStyleBackColor = False
        '
        'Txt04SearchCard
        '
        Me.Txt04SearchCard.ImageIndex = 7
        Me.Txt04SearchCard.ImageList = Me.ImageList1
        Me.Txt04SearchCard.Location = New System.Drawing.Point(335, 46)
        Me.Txt04SearchCard.Name = "Txt04SearchCard"
        Me.Txt04SearchCard.Size = New System.Drawing.Size(44, 32)
        Me.Txt04SearchCard.TabIndex = 408
        Me.Txt04SearchCard.TabStop = False
        Me.Txt04SearchCard.UseVisualStyleBackColor = True
        '
        'Txt04CustName
        '
        Me.Txt04CustName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt04CustName.Location = New System.Drawing.Point(385, 50)
        Me.Txt04CustName.Name = "Txt04CustName"
        Me.Txt04CustName.Size = New System.Drawing.Size(147, 24)
        Me.Txt04CustName.TabIndex = 407
        '
        'Txt04CardNo
        '
        Me.Txt04CardNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txt04CardNo.Location = New System.Drawing.Point(535, 50)
        Me.Txt04CardNo.Name = "Txt04CardNo"
        Me.Txt04CardNo.Size = New System.Drawing.Size(107, 24)
        Me.Txt04CardNo.TabIndex = 406
        '
        'Chk04CardEv
        '
        Me.Chk04CardEv.Location = New System.Drawing.Point(651, 50)
        Me.Chk04CardEv.Name = "Chk04CardEv"
        Me.Chk04CardEv.Size = New System.Drawing.Size(139, 20)
        Me.Chk04CardEv.TabIndex = 405
        Me.Chk04CardEv.Text = "اختر الصيانة للسيارة"
        Me.Chk04CardEv.UseVisualStyleBackColor = True
        '
        'Msk04EvFromDate
        '
        Me.Msk04EvFromDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Msk04EvFromDate.Location = New System.Drawing.Point(535, 22)
        Me.Msk04EvFromDate.Mask = "00 /00 /0000"
        Me.Msk04EvFromDate.Name = "Msk04EvFromDate"
        Me.Msk04EvFromDate.Size = New System.Drawing.Size(107, 23)
        Me.Msk04EvFromDate.TabIndex = 5
        Me.Msk04EvFromDate.ValidatingType = GetType(Date)
        '
        'Chk04EvToDate
        '
        Me.Chk04EvToDate.Location = New System.Drawing.Point(651, 24)
        Me.Chk04EvToDate.Name = "Chk04EvToDate"
        Me.Chk04EvToDate.Size = New System.Drawing.Size(139, 20)
        Me.Chk04EvToDate.TabIndex = 0
        Me.Chk04EvToDate.Text = "تاريخ الصيانة الدورية من"
        Me.Chk04EvToDate.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.ImageIndex = 2
        Me.BtnExit.ImageList = Me.ImageList1
        Me.BtnExit.Location = New System.Drawing.Point(0, 601)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(108, 30)
        Me.BtnExit.TabIndex = 210
        Me.BtnExit.TabStop = False
        Me.BtnExit.Text = "خــروج"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'PopUpMenu
        '
        Me.PopUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReDesWindow49TSM})
        Me.PopUpMenu.Name = "ContextMenuStrip1"
        Me.PopUpMenu.Size = New System.Drawing.Size(172, 26)
        Me.PopUpMenu.Text = "القائمة المنسدلة"
        '
        'ReDesWindow49TSM
        '
        Me.ReDesWindow49TSM.Name = "ReDesWindow49TSM"
        Me.ReDesWindow49TSM.Size = New System.Drawing.Size(171, 22)
        Me.ReDesWindow49TSM.Text = "اعادة تصميم النافذة"
        '
        'Btn03EventExec
        '
        Me.Btn03EventExec.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Btn03EventExec.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Btn03EventExec.Image = CType(resources.GetObject("Btn03EventExec.Image"), System.Drawing.Image)
        Me.Btn03EventExec.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn03EventExec.Location = New System.Drawing.Point(9, 431)
        Me.Btn03EventExec.Name = "Btn03EventExec"
        Me.Btn03EventExec.Size = New System.Drawing.Size(172, 30)
        Me.Btn03EventExec.TabIndex = 17
        Me.Btn03EventExec.Text = "مهمة جديده"
        Me.Btn03EventExec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn03EventExec.UseVisualStyleBackColor = False
        '
        'Form49
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 634)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.Tab1)
        Me.Name = "Form49"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form49"
        Me.Tab1.ResumeLayout(False)
        Me.TP1.ResumeLayout(False)
        Me.GRB2.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB3.ResumeLayout(False)
        Me.GRB3.PerformLayout()
        Me.TP2.ResumeLayout(False)
        Me.GRB23.ResumeLayout(False)
        Me.GRB22.ResumeLayout(False)
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB21.ResumeLayout(False)
        Me.GRB21.PerformLayout()
        Me.TP3.ResumeLayout(False)
        Me.GRB31.ResumeLayout(False)
        Me.GRB31.PerformLayout()
        Me.GRB33.ResumeLayout(False)
        Me.GRB33.PerformLayout()
        Me.GRB32.ResumeLayout(False)
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP4.ResumeLayout(False)
        Me.GRB43.ResumeLayout(False)
        Me.GRB42.ResumeLayout(False)
        CType(Me.DGV4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRB41.ResumeLayout(False)
        Me.GRB41.PerformLayout()
        Me.PopUpMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
