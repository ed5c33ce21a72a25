Partial Class Form84
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form84))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl01 = New System.Windows.Forms.TabControl()
        Me.TP1 = New System.Windows.Forms.TabPage()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnDel = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.CmbVatClass = New System.Windows.Forms.ComboBox()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.CmbVatType = New System.Windows.Forms.ComboBox()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Txtnotes = New System.Windows.Forms.TextBox()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.TxtVatPer = New System.Windows.Forms.TextBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.TxtVatEnName = New System.Windows.Forms.TextBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TxtVatArName = New System.Windows.Forms.TextBox()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.TxtCustNo = New System.Windows.Forms.TextBox()
        Me.BtnCustSearch = New System.Windows.Forms.Button()
        Me.CmbCustName = New System.Windows.Forms.ComboBox()
        Me.LblCustNo = New System.Windows.Forms.Label()
        Me.LblCashAco = New System.Windows.Forms.Label()
        Me.TP2 = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TxtRadCrAccNo = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CmbRadCrAccName = New System.Windows.Forms.ComboBox()
        Me.TxtRadDbAccNo = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CmbRadDbAccName = New System.Windows.Forms.ComboBox()
        Me.TxtDeselCrAccNO = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CmbDeselCrAccName = New System.Windows.Forms.ComboBox()
        Me.TxtDeselDbAccNO = New System.Windows.Forms.TextBox()
        Me.BtnOwnerSearch = New System.Windows.Forms.Button()
        Me.CmbDeselDbAccName = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TP3 = New System.Windows.Forms.TabPage()
        Me.TxtEnOmlaPrtG = New System.Windows.Forms.TextBox()
        Me.TxtEnOmlaPrtS = New System.Windows.Forms.TextBox()
        Me.TxtArOmlaPrtG = New System.Windows.Forms.TextBox()
        Me.TxtArOmlaPrtS = New System.Windows.Forms.TextBox()
        Me.TxtEnOmlaOneG = New System.Windows.Forms.TextBox()
        Me.TxtEnOmlaOneS = New System.Windows.Forms.TextBox()
        Me.TxtArOmlaOneG = New System.Windows.Forms.TextBox()
        Me.TxtArOmlaOneS = New System.Windows.Forms.TextBox()
        Me.Chk311 = New System.Windows.Forms.CheckBox()
        Me.Chk310 = New System.Windows.Forms.CheckBox()
        Me.Chk309 = New System.Windows.Forms.CheckBox()
        Me.Chk308 = New System.Windows.Forms.CheckBox()
        Me.Lbl03Info = New System.Windows.Forms.Label()
        Me.Chk307 = New System.Windows.Forms.CheckBox()
        Me.TxtUrl = New System.Windows.Forms.TextBox()
        Me.Chk306 = New System.Windows.Forms.CheckBox()
        Me.Chk305 = New System.Windows.Forms.CheckBox()
        Me.Txt04 = New System.Windows.Forms.TextBox()
        Me.Chk304 = New System.Windows.Forms.CheckBox()
        Me.Chk303 = New System.Windows.Forms.CheckBox()
        Me.Chk302 = New System.Windows.Forms.CheckBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Chk301 = New System.Windows.Forms.CheckBox()
        Me.TP4 = New System.Windows.Forms.TabPage()
        Me.TxtNHeight = New System.Windows.Forms.TextBox()
        Me.TxtNWidth = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.BtnSelectItm = New System.Windows.Forms.Button()
        Me.TxtItmNo = New System.Windows.Forms.TextBox()
        Me.ChkItm = New System.Windows.Forms.CheckBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.BtnPrvw = New System.Windows.Forms.Button()
        Me.LblInfo04 = New System.Windows.Forms.Label()
        Me.PRG1 = New System.Windows.Forms.ProgressBar()
        Me.BtnSaveAs = New System.Windows.Forms.Button()
        Me.BtnExit3 = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.GRB0402 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CmbFontStyle = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CmbFontName = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CmbFontSize = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CmbInstPrnts = New System.Windows.Forms.ComboBox()
        Me.Txt203 = New System.Windows.Forms.TextBox()
        Me.Txt202 = New System.Windows.Forms.TextBox()
        Me.Chk203 = New System.Windows.Forms.CheckBox()
        Me.Chk202 = New System.Windows.Forms.CheckBox()
        Me.Txt201 = New System.Windows.Forms.TextBox()
        Me.Chk201 = New System.Windows.Forms.CheckBox()
        Me.N020304 = New System.Windows.Forms.NumericUpDown()
        Me.N020303 = New System.Windows.Forms.NumericUpDown()
        Me.N020302 = New System.Windows.Forms.NumericUpDown()
        Me.N020301 = New System.Windows.Forms.NumericUpDown()
        Me.N020204 = New System.Windows.Forms.NumericUpDown()
        Me.N020203 = New System.Windows.Forms.NumericUpDown()
        Me.N020202 = New System.Windows.Forms.NumericUpDown()
        Me.N020201 = New System.Windows.Forms.NumericUpDown()
        Me.N020104 = New System.Windows.Forms.NumericUpDown()
        Me.N020103 = New System.Windows.Forms.NumericUpDown()
        Me.N020102 = New System.Windows.Forms.NumericUpDown()
        Me.N020101 = New System.Windows.Forms.NumericUpDown()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GRB0401 = New System.Windows.Forms.GroupBox()
        Me.N010101 = New System.Windows.Forms.NumericUpDown()
        Me.N010801 = New System.Windows.Forms.NumericUpDown()
        Me.N010701 = New System.Windows.Forms.NumericUpDown()
        Me.N010601 = New System.Windows.Forms.NumericUpDown()
        Me.N010501 = New System.Windows.Forms.NumericUpDown()
        Me.N010401 = New System.Windows.Forms.NumericUpDown()
        Me.N010301 = New System.Windows.Forms.NumericUpDown()
        Me.N010201 = New System.Windows.Forms.NumericUpDown()
        Me.Chk8 = New System.Windows.Forms.CheckBox()
        Me.Chk1 = New System.Windows.Forms.CheckBox()
        Me.Chk7 = New System.Windows.Forms.CheckBox()
        Me.N010804 = New System.Windows.Forms.NumericUpDown()
        Me.Chk6 = New System.Windows.Forms.CheckBox()
        Me.N010803 = New System.Windows.Forms.NumericUpDown()
        Me.Chk5 = New System.Windows.Forms.CheckBox()
        Me.N010802 = New System.Windows.Forms.NumericUpDown()
        Me.Chk4 = New System.Windows.Forms.CheckBox()
        Me.Chk3 = New System.Windows.Forms.CheckBox()
        Me.N010704 = New System.Windows.Forms.NumericUpDown()
        Me.Chk2 = New System.Windows.Forms.CheckBox()
        Me.N010703 = New System.Windows.Forms.NumericUpDown()
        Me.N010702 = New System.Windows.Forms.NumericUpDown()
        Me.N010604 = New System.Windows.Forms.NumericUpDown()
        Me.N010603 = New System.Windows.Forms.NumericUpDown()
        Me.N010602 = New System.Windows.Forms.NumericUpDown()
        Me.N010504 = New System.Windows.Forms.NumericUpDown()
        Me.N010503 = New System.Windows.Forms.NumericUpDown()
        Me.N010502 = New System.Windows.Forms.NumericUpDown()
        Me.N010404 = New System.Windows.Forms.NumericUpDown()
        Me.N010403 = New System.Windows.Forms.NumericUpDown()
        Me.N010402 = New System.Windows.Forms.NumericUpDown()
        Me.N010304 = New System.Windows.Forms.NumericUpDown()
        Me.N010303 = New System.Windows.Forms.NumericUpDown()
        Me.N010302 = New System.Windows.Forms.NumericUpDown()
        Me.N010204 = New System.Windows.Forms.NumericUpDown()
        Me.N010203 = New System.Windows.Forms.NumericUpDown()
        Me.N010202 = New System.Windows.Forms.NumericUpDown()
        Me.N010104 = New System.Windows.Forms.NumericUpDown()
        Me.N010103 = New System.Windows.Forms.NumericUpDown()
        Me.N010102 = New System.Windows.Forms.NumericUpDown()
        Me.FLP41 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.FLP4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbBrcList = New System.Windows.Forms.ComboBox()
        Me.TP5 = New System.Windows.Forms.TabPage()
        Me.LblInfo05 = New System.Windows.Forms.Label()
        Me.GRB0502 = New System.Windows.Forms.GroupBox()
        Me.MSK1202 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK1201 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK1102 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK1101 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK1002 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK1001 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0902 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0901 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0802 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0801 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0702 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0701 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0602 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0601 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0502 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0501 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0402 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0401 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0302 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0301 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0202 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0201 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0102 = New System.Windows.Forms.MaskedTextBox()
        Me.MSK0101 = New System.Windows.Forms.MaskedTextBox()
        Me.Chk02 = New System.Windows.Forms.CheckBox()
        Me.Label0212 = New System.Windows.Forms.Label()
        Me.Label0211 = New System.Windows.Forms.Label()
        Me.Label0210 = New System.Windows.Forms.Label()
        Me.Label0209 = New System.Windows.Forms.Label()
        Me.Label0208 = New System.Windows.Forms.Label()
        Me.Label0207 = New System.Windows.Forms.Label()
        Me.Label0206 = New System.Windows.Forms.Label()
        Me.Label0205 = New System.Windows.Forms.Label()
        Me.Label0204 = New System.Windows.Forms.Label()
        Me.Label0203 = New System.Windows.Forms.Label()
        Me.Label0202 = New System.Windows.Forms.Label()
        Me.Label0201 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.FLP51 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Btn05Exit = New System.Windows.Forms.Button()
        Me.Btn05ReprsSave = New System.Windows.Forms.Button()
        Me.GRB0501 = New System.Windows.Forms.GroupBox()
        Me.Chk01 = New System.Windows.Forms.CheckBox()
        Me.Label0112 = New System.Windows.Forms.Label()
        Me.Label0111 = New System.Windows.Forms.Label()
        Me.Label0110 = New System.Windows.Forms.Label()
        Me.Label0109 = New System.Windows.Forms.Label()
        Me.Label0108 = New System.Windows.Forms.Label()
        Me.Label0107 = New System.Windows.Forms.Label()
        Me.Label0106 = New System.Windows.Forms.Label()
        Me.Label0105 = New System.Windows.Forms.Label()
        Me.Label0104 = New System.Windows.Forms.Label()
        Me.Label0103 = New System.Windows.Forms.Label()
        Me.Label0102 = New System.Windows.Forms.Label()
        Me.Label0101 = New System.Windows.Forms.Label()
        Me.NUD0101 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0801 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0701 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0601 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0501 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0401 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0301 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0201 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0802 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0702 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0602 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0502 = New System.Windows.Forms.NumericUpDown()
        Me.NUD1202 = New System.Windows.Forms.NumericUpDown()
        Me.NUD1201 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0402 = New System.Windows.Forms.NumericUpDown()
        Me.NUD1102 = New System.Windows.Forms.NumericUpDown()
        Me.NUD1101 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0302 = New System.Windows.Forms.NumericUpDown()
        Me.NUD1002 = New System.Windows.Forms.NumericUpDown()
        Me.NUD1001 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0202 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0902 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0901 = New System.Windows.Forms.NumericUpDown()
        Me.NUD0102 = New System.Windows.Forms.NumericUpDown()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TP6 = New System.Windows.Forms.TabPage()
        Me.LblInfo06 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.BtnStokPrepSave = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CmbAccSselect = New System.Windows.Forms.ComboBox()
        Me.DGV5 = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LblLosPrftAcc = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.CmbLosPrftAcc = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.CmbStkSysType = New System.Windows.Forms.ComboBox()
        Me.ChkStokRelate = New System.Windows.Forms.CheckBox()
        Me.ChkOneAcc = New System.Windows.Forms.CheckBox()
        Me.TP7 = New System.Windows.Forms.TabPage()
        Me.GRB904 = New System.Windows.Forms.GroupBox()
        Me.Msk09TO = New System.Windows.Forms.MaskedTextBox()
        Me.Msk09FROM = New System.Windows.Forms.MaskedTextBox()
        Me.RDSELECT = New System.Windows.Forms.RadioButton()
        Me.RDALL = New System.Windows.Forms.RadioButton()
        Me.RdCurrBlnce = New System.Windows.Forms.RadioButton()
        Me.RdOpenBlnce = New System.Windows.Forms.RadioButton()
        Me.PRG7 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LblWhsName = New System.Windows.Forms.Label()
        Me.CmbWhsName = New System.Windows.Forms.ComboBox()
        Me.GRB71 = New System.Windows.Forms.GroupBox()
        Me.Lbl09WhsNo = New System.Windows.Forms.Label()
        Me.LblInfo07 = New System.Windows.Forms.Label()
        Me.Btn07Exit = New System.Windows.Forms.Button()
        Me.Btn07Save = New System.Windows.Forms.Button()
        Me.TP8 = New System.Windows.Forms.TabPage()
        Me.Btn08Del = New System.Windows.Forms.Button()
        Me.Btn08Exit = New System.Windows.Forms.Button()
        Me.GRB02 = New System.Windows.Forms.GroupBox()
        Me.DGV801 = New System.Windows.Forms.DataGridView()
        Me.Btn8AddWay = New System.Windows.Forms.Button()
        Me.GRB01 = New System.Windows.Forms.GroupBox()
        Me.Lbl08VatPer = New System.Windows.Forms.Label()
        Me.Txt08CommNo = New System.Windows.Forms.TextBox()
        Me.Btn08CommSearch = New System.Windows.Forms.Button()
        Me.Cmb08CommName = New System.Windows.Forms.ComboBox()
        Me.LblCommAcc = New System.Windows.Forms.Label()
        Me.Lbl08VatAccName = New System.Windows.Forms.Label()
        Me.Lbl08VatAccNo = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Cmb08VatClass = New System.Windows.Forms.ComboBox()
        Me.Chk08Vatrelate = New System.Windows.Forms.CheckBox()
        Me.Txt08CommMax = New System.Windows.Forms.TextBox()
        Me.LblTP805 = New System.Windows.Forms.Label()
        Me.CmbPayType = New System.Windows.Forms.ComboBox()
        Me.LblTP807 = New System.Windows.Forms.Label()
        Me.Txt08Notes = New System.Windows.Forms.TextBox()
        Me.LblTP808 = New System.Windows.Forms.Label()
        Me.Txt08CommPer = New System.Windows.Forms.TextBox()
        Me.LblTP804 = New System.Windows.Forms.Label()
        Me.Txt08PayEnName = New System.Windows.Forms.TextBox()
        Me.LblTP806 = New System.Windows.Forms.Label()
        Me.Txt08PayArName = New System.Windows.Forms.TextBox()
        Me.LblTP803 = New System.Windows.Forms.Label()
        Me.Txt08CustNo = New System.Windows.Forms.TextBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Cmb08CustName = New System.Windows.Forms.ComboBox()
        Me.LblTP801 = New System.Windows.Forms.Label()
        Me.TP9 = New System.Windows.Forms.TabPage()
        Me.Lbl9Info = New System.Windows.Forms.Label()
        Me.Btn9Exit = New System.Windows.Forms.Button()
        Me.Btn9Exe = New System.Windows.Forms.Button()
        Me.PRG9 = New System.Windows.Forms.ProgressBar()
        Me.DGV901 = New System.Windows.Forms.DataGridView()
        Me.LblInfo09 = New System.Windows.Forms.Label()
        Me.TP10 = New System.Windows.Forms.TabPage()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.FLP10Cont = New System.Windows.Forms.Panel()
        Me.Txt10GroupDesc = New System.Windows.Forms.TextBox()
        Me.Txt10 = New System.Windows.Forms.Label()
        Me.Btn10Del = New System.Windows.Forms.Button()
        Me.Btn10Add = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PIC10Photo = New System.Windows.Forms.PictureBox()
        Me.Txt10GroupNameEn = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Txt10GroupNameAr = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Lbl10Info = New System.Windows.Forms.Label()
        Me.Btn10Exit = New System.Windows.Forms.Button()
        Me.Btn10Save = New System.Windows.Forms.Button()
        Me.TP11 = New System.Windows.Forms.TabPage()
        Me.Lbl11DesNo = New System.Windows.Forms.Label()
        Me.Lbl11Info = New System.Windows.Forms.Label()
        Me.Chk11Cashier = New System.Windows.Forms.CheckBox()
        Me.Lbl11DocNo = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Btn11Save = New System.Windows.Forms.Button()
        Me.Cmb11PrntDes = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Cmb11Prnters = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Cmb11DocType = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PD1 = New System.Windows.Forms.PrintDialog()
        Me.OpenD1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl01.SuspendLayout()
        Me.TP1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB1.SuspendLayout()
        Me.TP2.SuspendLayout()
        Me.TP3.SuspendLayout()
        Me.TP4.SuspendLayout()
        Me.GRB0402.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.N020304, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N020303, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N020302, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N020301, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N020204, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N020203, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N020202, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N020201, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N020104, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N020103, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N020102, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N020101, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GRB0401.SuspendLayout()
        CType(Me.N010101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010801, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010701, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010601, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010501, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010401, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010301, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010201, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010804, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010803, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010802, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010704, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010703, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010702, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010604, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010603, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010602, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010504, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010503, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010502, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010404, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010403, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010402, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010304, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010303, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010302, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010204, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010203, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010202, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010104, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010103, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N010102, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FLP41.SuspendLayout()
        Me.FLP4.SuspendLayout()
        Me.TP5.SuspendLayout()
        Me.GRB0502.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FLP51.SuspendLayout()
        Me.GRB0501.SuspendLayout()
        CType(Me.NUD0101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0801, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0701, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0601, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0501, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0401, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0301, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0201, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0802, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0702, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0602, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0502, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD1202, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD1201, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0402, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD1102, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD1101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0302, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD1002, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD1001, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0202, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0902, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0901, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD0102, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.TP6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGV5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.TP7.SuspendLayout()
        Me.GRB904.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GRB71.SuspendLayout()
        Me.TP8.SuspendLayout()
        Me.GRB02.SuspendLayout()
        CType(Me.DGV801, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRB01.SuspendLayout()
        Me.TP9.SuspendLayout()
        CType(Me.DGV901, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP10.SuspendLayout()
        CType(Me.PIC10Photo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP11.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1498964720_arrow-down.ico")
        Me.ImageList1.Images.SetKeyName(1, "Awicons-Vista-Artistic-Delete.ico")
        Me.ImageList1.Images.SetKeyName(2, "1482544701_Log Out.ico")
        Me.ImageList1.Images.SetKeyName(3, "Designbolts-Seo-Search-Engine-Optimization.ico")
        Me.ImageList1.Images.SetKeyName(4, ChrW(&H202B) & "Aha-Soft-Large-Business-Card-file - نسخة.ico")
        Me.ImageList1.Images.SetKeyName(5, "images18.jpg")
        Me.ImageList1.Images.SetKeyName(6, "printPreview.ico")
        Me.ImageList1.Images.SetKeyName(7, "print7.jpg")
        Me.ImageList1.Images.SetKeyName(8, "Search03.ico")
        Me.ImageList1.Images.SetKeyName(9, "AddImg.ico")
        '
        'TabControl01
        '
        Me.TabControl01.Controls.Add(Me.TP1)
        Me.TabControl01.Controls.Add(Me.TP2)
        Me.TabControl01.Controls.Add(Me.TP3)
        Me.TabControl01.Controls.Add(Me.TP4)
        Me.TabControl01.Controls.Add(Me.TP5)
        Me.TabControl01.Controls.Add(Me.TP6)
        Me.TabControl01.Controls.Add(Me.TP7)
        Me.TabControl01.Controls.Add(Me.TP8)
        Me.TabControl01.Controls.Add(Me.TP9)
        Me.TabControl01.Controls.Add(Me.TP10)
        Me.TabControl01.Controls.Add(Me.TP11)
        Me.TabControl01.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl01.Location = New System.Drawing.Point(0, 0)
        Me.TabControl01.Name = "TabControl01"
        Me.TabControl01.RightToLeftLayout = True
        Me.TabControl01.SelectedIndex = 0
        Me.TabControl01.Size = New System.Drawing.Size(758, 487)
        Me.TabControl01.TabIndex = 205
        '
        'TP1
        '
        Me.TP1.Controls.Add(Me.BtnExit)
        Me.TP1.Controls.Add(Me.BtnDel)
        Me.TP1.Controls.Add(Me.DGV1)
        Me.TP1.Controls.Add(Me.BtnAdd)
        Me.TP1.Controls.Add(Me.GRB1)
        Me.TP1.Location = New System.Drawing.Point(4, 22)
        Me.TP1.Name = "TP1"
        Me.TP1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP1.Size = New System.Drawing.Size(750, 461)
        Me.TP1.TabIndex = 0
        Me.TP1.Text = "القيمة المضافة"
        Me.TP1.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.ImageIndex = 2
        Me.BtnExit.ImageList = Me.ImageList1
        Me.BtnExit.Location = New System.Drawing.Point(8, 430)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(108, 30)
        Me.BtnExit.TabIndex = 209
        Me.BtnExit.TabStop = False
        Me.BtnExit.Text = "خــروج"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnDel
        '
        Me.BtnDel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnDel.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDel.ImageKey = "Awicons-Vista-Artistic-Delete.ico"
        Me.BtnDel.ImageList = Me.ImageList1
        Me.BtnDel.Location = New System.Drawing.Point(639, 430)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(108, 30)
        Me.BtnDel.TabIndex = 208
        Me.BtnDel.TabStop = False
        Me.BtnDel.Text = "حذف"
        Me.BtnDel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDel.UseVisualStyleBackColor = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.ColumnHeadersHeight = 25
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGV1.EnableHeadersVisualStyles = False
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(8, 208)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.RowHeadersWidth = 25
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(739, 221)
        Me.DGV1.TabIndex = 207
        '
        'BtnAdd
        '
        Me.BtnAdd.BackColor = System.Drawing.Color.SkyBlue
        Me.BtnAdd.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAdd.ImageKey = "1498964720_arrow-down.ico"
        Me.BtnAdd.ImageList = Me.ImageList1
        Me.BtnAdd.Location = New System.Drawing.Point(145, 172)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(461, 34)
        Me.BtnAdd.TabIndex = 206
        Me.BtnAdd.TabStop = False
        Me.BtnAdd.Text = "اضافة الحساب الي قائمة ضريبة القيمة المضافة"
        Me.BtnAdd.UseVisualStyleBackColor = False
        '
        'GRB1
        '
        Me.GRB1.BackColor = System.Drawing.Color.FloralWhite
        Me.GRB1.Controls.Add(Me.CmbVatClass)
        Me.GRB1.Controls.Add(Me.Lbl6)
        Me.GRB1.Controls.Add(Me.CmbVatType)
        Me.GRB1.Controls.Add(Me.Lbl5)
        Me.GRB1.Controls.Add(Me.Txtnotes)
        Me.GRB1.Controls.Add(Me.Lbl4)
        Me.GRB1.Controls.Add(Me.TxtVatPer)
        Me.GRB1.Controls.Add(Me.Lbl3)
        Me.GRB1.Controls.Add(Me.TxtVatEnName)
        Me.GRB1.Controls.Add(Me.Lbl2)
        Me.GRB1.Controls.Add(Me.TxtVatArName)
        Me.GRB1.Controls.Add(Me.Lbl1)
        Me.GRB1.Controls.Add(Me.TxtCustNo)
        Me.GRB1.Controls.Add(Me.BtnCustSearch)
        Me.GRB1.Controls.Add(Me.CmbCustName)
        Me.GRB1.Controls.Add(Me.LblCustNo)
        Me.GRB1.Controls.Add(Me.LblCashAco)
        Me.GRB1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB1.Location = New System.Drawing.Point(8, 6)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(739, 165)
        Me.GRB1.TabIndex = 205
        Me.GRB1.TabStop = False
        Me.GRB1.Text = "اضف بيانات حساب القيمة المضافة التالية "
        '
        'CmbVatClass
        '
        Me.CmbVatClass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbVatClass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbVatClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbVatClass.FormattingEnabled = True
        Me.CmbVatClass.Location = New System.Drawing.Point(7, 108)
        Me.CmbVatClass.Name = "CmbVatClass"
        Me.CmbVatClass.Size = New System.Drawing.Size(171, 22)
        Me.CmbVatClass.TabIndex = 128
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.Color.FloralWhite
        Me.Lbl6.Location = New System.Drawing.Point(184, 108)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.Size = New System.Drawing.Size(121, 24)
        Me.Lbl6.TabIndex = 129
        Me.Lbl6.Text = "تصنيف الضريبة "
        Me.Lbl6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbVatType
        '
        Me.CmbVatType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbVatType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbVatType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbVatType.FormattingEnabled = True
        Me.CmbVatType.Location = New System.Drawing.Point(7, 82)
        Me.CmbVatType.Name = "CmbVatType"
        Me.CmbVatType.Size = New System.Drawing.Size(171, 22)
        Me.CmbVatType.TabIndex = 126
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.Color.FloralWhite
        Me.Lbl5.Location = New System.Drawing.Point(184, 80)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(121, 24)
        Me.Lbl5.TabIndex = 127
        Me.Lbl5.Text = "نوع الضريبة "
        Me.Lbl5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Txtnotes
        '
        Me.Txtnotes.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Txtnotes.Location = New System.Drawing.Point(7, 136)
        Me.Txtnotes.MaxLength = 70
        Me.Txtnotes.Name = "Txtnotes"
        Me.Txtnotes.Size = New System.Drawing.Size(336, 24)
        Me.Txtnotes.TabIndex = 125
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.Color.FloralWhite
        Me.Lbl4.Location = New System.Drawing.Point(348, 138)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.Size = New System.Drawing.Size(86, 24)
        Me.Lbl4.TabIndex = 124
        Me.Lbl4.Text = "ملاحظات "
        Me.Lbl4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtVatPer
        '
        Me.TxtVatPer.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtVatPer.Location = New System.Drawing.Point(449, 136)
        Me.TxtVatPer.Name = "TxtVatPer"
        Me.TxtVatPer.Size = New System.Drawing.Size(189, 24)
        Me.TxtVatPer.TabIndex = 123
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.Color.FloralWhite
        Me.Lbl3.Location = New System.Drawing.Point(643, 138)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(86, 24)
        Me.Lbl3.TabIndex = 122
        Me.Lbl3.Text = "نسبة الضريبة"
        Me.Lbl3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtVatEnName
        '
        Me.TxtVatEnName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtVatEnName.Location = New System.Drawing.Point(449, 108)
        Me.TxtVatEnName.MaxLength = 25
        Me.TxtVatEnName.Name = "TxtVatEnName"
        Me.TxtVatEnName.Size = New System.Drawing.Size(189, 24)
        Me.TxtVatEnName.TabIndex = 121
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.Color.FloralWhite
        Me.Lbl2.Location = New System.Drawing.Point(643, 110)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(86, 24)
        Me.Lbl2.TabIndex = 120
        Me.Lbl2.Text = "الانجليزية"
        Me.Lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtVatArName
        '
        Me.TxtVatArName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtVatArName.Location = New System.Drawing.Point(449, 80)
        Me.TxtVatArName.MaxLength = 25
        Me.TxtVatArName.Name = "TxtVatArName"
        Me.TxtVatArName.Size = New System.Drawing.Size(189, 24)
        Me.TxtVatArName.TabIndex = 119
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.Color.FloralWhite
        Me.Lbl1.Location = New System.Drawing.Point(643, 82)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(86, 24)
        Me.Lbl1.TabIndex = 118
        Me.Lbl1.Text = "مسمي بالعربية"
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCustNo
        '
        Me.TxtCustNo.Enabled = False
        Me.TxtCustNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtCustNo.Location = New System.Drawing.Point(449, 52)
        Me.TxtCustNo.Name = "TxtCustNo"
        Me.TxtCustNo.Size = New System.Drawing.Size(189, 24)
        Me.TxtCustNo.TabIndex = 117
        '
        'BtnCustSearch
        '
        Me.BtnCustSearch.ImageIndex = 3
        Me.BtnCustSearch.ImageList = Me.ImageList1
        Me.BtnCustSearch.Location = New System.Drawing.Point(184, 21)
        Me.BtnCustSearch.Name = "BtnCustSearch"
        Me.BtnCustSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnCustSearch.TabIndex = 116
        Me.BtnCustSearch.TabStop = False
        Me.BtnCustSearch.UseVisualStyleBackColor = True
        '
        'CmbCustName
        '
        Me.CmbCustName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCustName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCustName.Enabled = False
        Me.CmbCustName.FormattingEnabled = True
        Me.CmbCustName.Location = New System.Drawing.Point(238, 26)
        Me.CmbCustName.Name = "CmbCustName"
        Me.CmbCustName.Size = New System.Drawing.Size(400, 22)
        Me.CmbCustName.TabIndex = 113
        '
        'LblCustNo
        '
        Me.LblCustNo.BackColor = System.Drawing.Color.FloralWhite
        Me.LblCustNo.Location = New System.Drawing.Point(643, 54)
        Me.LblCustNo.Name = "LblCustNo"
        Me.LblCustNo.Size = New System.Drawing.Size(86, 24)
        Me.LblCustNo.TabIndex = 115
        Me.LblCustNo.Text = "رقم الحساب"
        Me.LblCustNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCashAco
        '
        Me.LblCashAco.BackColor = System.Drawing.Color.FloralWhite
        Me.LblCashAco.Location = New System.Drawing.Point(643, 26)
        Me.LblCashAco.Name = "LblCashAco"
        Me.LblCashAco.Size = New System.Drawing.Size(86, 24)
        Me.LblCashAco.TabIndex = 114
        Me.LblCashAco.Text = "اسم الحساب"
        Me.LblCashAco.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TP2
        '
        Me.TP2.Controls.Add(Me.TextBox1)
        Me.TP2.Controls.Add(Me.Button6)
        Me.TP2.Controls.Add(Me.ComboBox1)
        Me.TP2.Controls.Add(Me.Label4)
        Me.TP2.Controls.Add(Me.Button5)
        Me.TP2.Controls.Add(Me.Button4)
        Me.TP2.Controls.Add(Me.TxtRadCrAccNo)
        Me.TP2.Controls.Add(Me.Button3)
        Me.TP2.Controls.Add(Me.CmbRadCrAccName)
        Me.TP2.Controls.Add(Me.TxtRadDbAccNo)
        Me.TP2.Controls.Add(Me.Button2)
        Me.TP2.Controls.Add(Me.CmbRadDbAccName)
        Me.TP2.Controls.Add(Me.TxtDeselCrAccNO)
        Me.TP2.Controls.Add(Me.Button1)
        Me.TP2.Controls.Add(Me.CmbDeselCrAccName)
        Me.TP2.Controls.Add(Me.TxtDeselDbAccNO)
        Me.TP2.Controls.Add(Me.BtnOwnerSearch)
        Me.TP2.Controls.Add(Me.CmbDeselDbAccName)
        Me.TP2.Controls.Add(Me.Label2)
        Me.TP2.Controls.Add(Me.Label3)
        Me.TP2.Controls.Add(Me.Label1)
        Me.TP2.Controls.Add(Me.Label22)
        Me.TP2.Location = New System.Drawing.Point(4, 22)
        Me.TP2.Name = "TP2"
        Me.TP2.Padding = New System.Windows.Forms.Padding(3)
        Me.TP2.Size = New System.Drawing.Size(750, 461)
        Me.TP2.TabIndex = 1
        Me.TP2.Text = "النقليات"
        Me.TP2.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TextBox1.Location = New System.Drawing.Point(398, 150)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(90, 24)
        Me.TextBox1.TabIndex = 214
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button6.BackgroundImage = CType(resources.GetObject("Button6.BackgroundImage"), System.Drawing.Image)
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button6.ImageKey = "sEARCH2.ico"
        Me.Button6.Location = New System.Drawing.Point(194, 145)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(29, 34)
        Me.Button6.TabIndex = 213
        Me.Button6.TabStop = False
        Me.Button6.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(226, 150)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(170, 24)
        Me.ComboBox1.TabIndex = 212
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Snow
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(492, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 24)
        Me.Label4.TabIndex = 211
        Me.Label4.Text = "ح الضريبة للنقليات"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.ImageIndex = 2
        Me.Button5.ImageList = Me.ImageList1
        Me.Button5.Location = New System.Drawing.Point(8, 387)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(108, 30)
        Me.Button5.TabIndex = 210
        Me.Button5.TabStop = False
        Me.Button5.Text = "خــروج"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.ImageKey = ChrW(&H202B) & "Aha-Soft-Large-Business-Card-file - نسخة.ico"
        Me.Button4.ImageList = Me.ImageList1
        Me.Button4.Location = New System.Drawing.Point(125, 387)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(125, 30)
        Me.Button4.TabIndex = 207
        Me.Button4.TabStop = False
        Me.Button4.Text = "حفــظ"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.UseVisualStyleBackColor = False
        '
        'TxtRadCrAccNo
        '
        Me.TxtRadCrAccNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtRadCrAccNo.Location = New System.Drawing.Point(398, 114)
        Me.TxtRadCrAccNo.Name = "TxtRadCrAccNo"
        Me.TxtRadCrAccNo.ReadOnly = True
        Me.TxtRadCrAccNo.Size = New System.Drawing.Size(90, 24)
        Me.TxtRadCrAccNo.TabIndex = 119
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button3.BackgroundImage = CType(resources.GetObject("Button3.BackgroundImage"), System.Drawing.Image)
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.ImageKey = "sEARCH2.ico"
        Me.Button3.Location = New System.Drawing.Point(194, 109)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(29, 34)
        Me.Button3.TabIndex = 118
        Me.Button3.TabStop = False
        Me.Button3.UseVisualStyleBackColor = False
        '
        'CmbRadCrAccName
        '
        Me.CmbRadCrAccName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbRadCrAccName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbRadCrAccName.Enabled = False
        Me.CmbRadCrAccName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbRadCrAccName.FormattingEnabled = True
        Me.CmbRadCrAccName.Location = New System.Drawing.Point(226, 114)
        Me.CmbRadCrAccName.Name = "CmbRadCrAccName"
        Me.CmbRadCrAccName.Size = New System.Drawing.Size(170, 24)
        Me.CmbRadCrAccName.TabIndex = 117
        '
        'TxtRadDbAccNo
        '
        Me.TxtRadDbAccNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtRadDbAccNo.Location = New System.Drawing.Point(398, 80)
        Me.TxtRadDbAccNo.Name = "TxtRadDbAccNo"
        Me.TxtRadDbAccNo.ReadOnly = True
        Me.TxtRadDbAccNo.Size = New System.Drawing.Size(90, 24)
        Me.TxtRadDbAccNo.TabIndex = 116
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.ImageKey = "sEARCH2.ico"
        Me.Button2.Location = New System.Drawing.Point(194, 75)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(29, 34)
        Me.Button2.TabIndex = 115
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = False
        '
        'CmbRadDbAccName
        '
        Me.CmbRadDbAccName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbRadDbAccName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbRadDbAccName.Enabled = False
        Me.CmbRadDbAccName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbRadDbAccName.FormattingEnabled = True
        Me.CmbRadDbAccName.Location = New System.Drawing.Point(226, 80)
        Me.CmbRadDbAccName.Name = "CmbRadDbAccName"
        Me.CmbRadDbAccName.Size = New System.Drawing.Size(170, 24)
        Me.CmbRadDbAccName.TabIndex = 114
        '
        'TxtDeselCrAccNO
        '
        Me.TxtDeselCrAccNO.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDeselCrAccNO.Location = New System.Drawing.Point(398, 46)
        Me.TxtDeselCrAccNO.Name = "TxtDeselCrAccNO"
        Me.TxtDeselCrAccNO.ReadOnly = True
        Me.TxtDeselCrAccNO.Size = New System.Drawing.Size(90, 24)
        Me.TxtDeselCrAccNO.TabIndex = 113
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.ImageKey = "sEARCH2.ico"
        Me.Button1.Location = New System.Drawing.Point(194, 41)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(29, 34)
        Me.Button1.TabIndex = 112
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CmbDeselCrAccName
        '
        Me.CmbDeselCrAccName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbDeselCrAccName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbDeselCrAccName.Enabled = False
        Me.CmbDeselCrAccName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbDeselCrAccName.FormattingEnabled = True
        Me.CmbDeselCrAccName.Location = New System.Drawing.Point(226, 46)
        Me.CmbDeselCrAccName.Name = "CmbDeselCrAccName"
        Me.CmbDeselCrAccName.Size = New System.Drawing.Size(170, 24)
        Me.CmbDeselCrAccName.TabIndex = 111
        '
        'TxtDeselDbAccNO
        '
        Me.TxtDeselDbAccNO.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtDeselDbAccNO.Location = New System.Drawing.Point(398, 12)
        Me.TxtDeselDbAccNO.Name = "TxtDeselDbAccNO"
        Me.TxtDeselDbAccNO.ReadOnly = True
        Me.TxtDeselDbAccNO.Size = New System.Drawing.Size(90, 24)
        Me.TxtDeselDbAccNO.TabIndex = 110
        '
        'BtnOwnerSearch
        '
        Me.BtnOwnerSearch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnOwnerSearch.BackgroundImage = CType(resources.GetObject("BtnOwnerSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnOwnerSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnOwnerSearch.ImageKey = "sEARCH2.ico"
        Me.BtnOwnerSearch.Location = New System.Drawing.Point(194, 7)
        Me.BtnOwnerSearch.Name = "BtnOwnerSearch"
        Me.BtnOwnerSearch.Size = New System.Drawing.Size(29, 34)
        Me.BtnOwnerSearch.TabIndex = 109
        Me.BtnOwnerSearch.TabStop = False
        Me.BtnOwnerSearch.UseVisualStyleBackColor = False
        '
        'CmbDeselDbAccName
        '
        Me.CmbDeselDbAccName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbDeselDbAccName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbDeselDbAccName.Enabled = False
        Me.CmbDeselDbAccName.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbDeselDbAccName.FormattingEnabled = True
        Me.CmbDeselDbAccName.Location = New System.Drawing.Point(226, 12)
        Me.CmbDeselDbAccName.Name = "CmbDeselDbAccName"
        Me.CmbDeselDbAccName.Size = New System.Drawing.Size(170, 24)
        Me.CmbDeselDbAccName.TabIndex = 108
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Snow
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(492, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 24)
        Me.Label2.TabIndex = 107
        Me.Label2.Text = "مصروف الرد / مدين"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Snow
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(492, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 24)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "مصروف الرد / دائن"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Snow
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(492, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 24)
        Me.Label1.TabIndex = 105
        Me.Label1.Text = "مصروف الديزل / مدين"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Snow
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(492, 46)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(114, 24)
        Me.Label22.TabIndex = 104
        Me.Label22.Text = "مصروف الديزل / دائن"
        '
        'TP3
        '
        Me.TP3.Controls.Add(Me.TxtEnOmlaPrtG)
        Me.TP3.Controls.Add(Me.TxtEnOmlaPrtS)
        Me.TP3.Controls.Add(Me.TxtArOmlaPrtG)
        Me.TP3.Controls.Add(Me.TxtArOmlaPrtS)
        Me.TP3.Controls.Add(Me.TxtEnOmlaOneG)
        Me.TP3.Controls.Add(Me.TxtEnOmlaOneS)
        Me.TP3.Controls.Add(Me.TxtArOmlaOneG)
        Me.TP3.Controls.Add(Me.TxtArOmlaOneS)
        Me.TP3.Controls.Add(Me.Chk311)
        Me.TP3.Controls.Add(Me.Chk310)
        Me.TP3.Controls.Add(Me.Chk309)
        Me.TP3.Controls.Add(Me.Chk308)
        Me.TP3.Controls.Add(Me.Lbl03Info)
        Me.TP3.Controls.Add(Me.Chk307)
        Me.TP3.Controls.Add(Me.TxtUrl)
        Me.TP3.Controls.Add(Me.Chk306)
        Me.TP3.Controls.Add(Me.Chk305)
        Me.TP3.Controls.Add(Me.Txt04)
        Me.TP3.Controls.Add(Me.Chk304)
        Me.TP3.Controls.Add(Me.Chk303)
        Me.TP3.Controls.Add(Me.Chk302)
        Me.TP3.Controls.Add(Me.Button7)
        Me.TP3.Controls.Add(Me.Button8)
        Me.TP3.Controls.Add(Me.Chk301)
        Me.TP3.Location = New System.Drawing.Point(4, 22)
        Me.TP3.Name = "TP3"
        Me.TP3.Padding = New System.Windows.Forms.Padding(3)
        Me.TP3.Size = New System.Drawing.Size(750, 461)
        Me.TP3.TabIndex = 2
        Me.TP3.Text = "اعدادات عامة # 1"
        Me.TP3.UseVisualStyleBackColor = True
        '
        'TxtEnOmlaPrtG
        '
        Me.TxtEnOmlaPrtG.BackColor = System.Drawing.Color.White
        Me.TxtEnOmlaPrtG.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEnOmlaPrtG.Location = New System.Drawing.Point(379, 261)
        Me.TxtEnOmlaPrtG.MaxLength = 15
        Me.TxtEnOmlaPrtG.Name = "TxtEnOmlaPrtG"
        Me.TxtEnOmlaPrtG.Size = New System.Drawing.Size(119, 24)
        Me.TxtEnOmlaPrtG.TabIndex = 418
        Me.TxtEnOmlaPrtG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtEnOmlaPrtS
        '
        Me.TxtEnOmlaPrtS.BackColor = System.Drawing.Color.White
        Me.TxtEnOmlaPrtS.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtEnOmlaPrtS.Location = New System.Drawing.Point(499, 261)
        Me.TxtEnOmlaPrtS.MaxLength = 15
        Me.TxtEnOmlaPrtS.Name = "TxtEnOmlaPrtS"
        Me.TxtEnOmlaPrtS.Size = New System.Drawing.Size(119, 24)
        Me.TxtEnOmlaPrtS.TabIndex = 417
        Me.TxtEnOmlaPrtS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtArOmlaPrtG
        '
        Me.TxtArOmlaPrtG.BackColor = System.Drawing.Color.White
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub
End Class
