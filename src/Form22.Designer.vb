Partial Class Form22
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form22))
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.LblInfo06 = New System.Windows.Forms.Label()
        Me.LblInfo05 = New System.Windows.Forms.Label()
        Me.LblInfo04 = New System.Windows.Forms.Label()
        Me.LblBrnNo = New System.Windows.Forms.Label()
        Me.LblInfo02 = New System.Windows.Forms.Label()
        Me.LblInfo01 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TrV1 = New System.Windows.Forms.TreeView()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.P1 = New System.Windows.Forms.ProgressBar()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.LblGetUserNo = New System.Windows.Forms.Label()
        Me.CmbName = New System.Windows.Forms.ComboBox()
        Me.LblUserNo = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.LblGetImpUserNo = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.CmbImpUser = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Chk10106 = New System.Windows.Forms.Label()
        Me.GRB4 = New System.Windows.Forms.GroupBox()
        Me.TabCtrl00 = New System.Windows.Forms.TabControl()
        Me.TPg2 = New System.Windows.Forms.TabPage()
        Me.Chk0060 = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Chk0059 = New System.Windows.Forms.CheckBox()
        Me.TPg1 = New System.Windows.Forms.TabPage()
        Me.Chk0058 = New System.Windows.Forms.CheckBox()
        Me.Chk0057 = New System.Windows.Forms.CheckBox()
        Me.Chk0056 = New System.Windows.Forms.CheckBox()
        Me.Chk0055 = New System.Windows.Forms.CheckBox()
        Me.Chk0054 = New System.Windows.Forms.CheckBox()
        Me.Chk0053 = New System.Windows.Forms.CheckBox()
        Me.Chk0052 = New System.Windows.Forms.CheckBox()
        Me.Chk0050 = New System.Windows.Forms.CheckBox()
        Me.Chk0049 = New System.Windows.Forms.CheckBox()
        Me.Chk0006 = New System.Windows.Forms.CheckBox()
        Me.Chk0005 = New System.Windows.Forms.CheckBox()
        Me.Chk0034 = New System.Windows.Forms.CheckBox()
        Me.Chk0033 = New System.Windows.Forms.CheckBox()
        Me.Chk0032 = New System.Windows.Forms.CheckBox()
        Me.Chk0031 = New System.Windows.Forms.CheckBox()
        Me.Chk0030 = New System.Windows.Forms.CheckBox()
        Me.Chk0029 = New System.Windows.Forms.CheckBox()
        Me.Chk0028 = New System.Windows.Forms.CheckBox()
        Me.Chk0004 = New System.Windows.Forms.CheckBox()
        Me.Chk0027 = New System.Windows.Forms.CheckBox()
        Me.Chk0026 = New System.Windows.Forms.CheckBox()
        Me.Chk0025 = New System.Windows.Forms.CheckBox()
        Me.Chk0024 = New System.Windows.Forms.CheckBox()
        Me.Chk0023 = New System.Windows.Forms.CheckBox()
        Me.Chk0022 = New System.Windows.Forms.CheckBox()
        Me.Chk0021 = New System.Windows.Forms.CheckBox()
        Me.Chk0003 = New System.Windows.Forms.CheckBox()
        Me.Chk0020 = New System.Windows.Forms.CheckBox()
        Me.Chk0019 = New System.Windows.Forms.CheckBox()
        Me.Chk0018 = New System.Windows.Forms.CheckBox()
        Me.Chk0017 = New System.Windows.Forms.CheckBox()
        Me.Chk0016 = New System.Windows.Forms.CheckBox()
        Me.Chk0015 = New System.Windows.Forms.CheckBox()
        Me.Chk0014 = New System.Windows.Forms.CheckBox()
        Me.Chk0002 = New System.Windows.Forms.CheckBox()
        Me.Chk0013 = New System.Windows.Forms.CheckBox()
        Me.Chk0012 = New System.Windows.Forms.CheckBox()
        Me.Chk0011 = New System.Windows.Forms.CheckBox()
        Me.Chk0010 = New System.Windows.Forms.CheckBox()
        Me.Chk0009 = New System.Windows.Forms.CheckBox()
        Me.Chk0008 = New System.Windows.Forms.CheckBox()
        Me.Chk0007 = New System.Windows.Forms.CheckBox()
        Me.Chk0001 = New System.Windows.Forms.CheckBox()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChkAll4 = New System.Windows.Forms.CheckBox()
        Me.BtnSave00 = New System.Windows.Forms.Button()
        Me.BtnExit00 = New System.Windows.Forms.Button()
        Me.BrnSelAll00 = New System.Windows.Forms.Button()
        Me.BrnResSel00 = New System.Windows.Forms.Button()
        Me.LblLocName = New System.Windows.Forms.Label()
        Me.LblUser = New System.Windows.Forms.Label()
        Me.GRB6 = New System.Windows.Forms.GroupBox()
        Me.ChkAll6 = New System.Windows.Forms.CheckBox()
        Me.BtnSave04 = New System.Windows.Forms.Button()
        Me.BtnExit04 = New System.Windows.Forms.Button()
        Me.BrnSelAll04 = New System.Windows.Forms.Button()
        Me.BrnResSel04 = New System.Windows.Forms.Button()
        Me.TabCtrl06 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Chk6126 = New System.Windows.Forms.CheckBox()
        Me.Chk6125 = New System.Windows.Forms.CheckBox()
        Me.Chk6124 = New System.Windows.Forms.CheckBox()
        Me.Chk6123 = New System.Windows.Forms.CheckBox()
        Me.Chk6122 = New System.Windows.Forms.CheckBox()
        Me.Chk6121 = New System.Windows.Forms.CheckBox()
        Me.Chk6120 = New System.Windows.Forms.CheckBox()
        Me.Chk6119 = New System.Windows.Forms.CheckBox()
        Me.Chk6008 = New System.Windows.Forms.CheckBox()
        Me.Chk6007 = New System.Windows.Forms.CheckBox()
        Me.Chk6006 = New System.Windows.Forms.CheckBox()
        Me.Chk6005 = New System.Windows.Forms.CheckBox()
        Me.Chk6004 = New System.Windows.Forms.CheckBox()
        Me.Chk6003 = New System.Windows.Forms.CheckBox()
        Me.Chk6002 = New System.Windows.Forms.CheckBox()
        Me.Chk6001 = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Chk6137 = New System.Windows.Forms.CheckBox()
        Me.Chk6136 = New System.Windows.Forms.CheckBox()
        Me.Chk6135 = New System.Windows.Forms.CheckBox()
        Me.Chk6134 = New System.Windows.Forms.CheckBox()
        Me.Chk6133 = New System.Windows.Forms.CheckBox()
        Me.Chk6132 = New System.Windows.Forms.CheckBox()
        Me.Chk6131 = New System.Windows.Forms.CheckBox()
        Me.Chk6130 = New System.Windows.Forms.CheckBox()
        Me.Chk6104 = New System.Windows.Forms.CheckBox()
        Me.Chk6103 = New System.Windows.Forms.CheckBox()
        Me.Chk6102 = New System.Windows.Forms.CheckBox()
        Me.Chk6101 = New System.Windows.Forms.CheckBox()
        Me.Chk6100 = New System.Windows.Forms.CheckBox()
        Me.Chk6099 = New System.Windows.Forms.CheckBox()
        Me.Chk6098 = New System.Windows.Forms.CheckBox()
        Me.Chk6097 = New System.Windows.Forms.CheckBox()
        Me.Chk6096 = New System.Windows.Forms.CheckBox()
        Me.Chk6095 = New System.Windows.Forms.CheckBox()
        Me.Chk6094 = New System.Windows.Forms.CheckBox()
        Me.Chk6093 = New System.Windows.Forms.CheckBox()
        Me.Chk6092 = New System.Windows.Forms.CheckBox()
        Me.Chk6091 = New System.Windows.Forms.CheckBox()
        Me.Chk6090 = New System.Windows.Forms.CheckBox()
        Me.Chk6089 = New System.Windows.Forms.CheckBox()
        Me.Chk6088 = New System.Windows.Forms.CheckBox()
        Me.Chk6087 = New System.Windows.Forms.CheckBox()
        Me.Chk6086 = New System.Windows.Forms.CheckBox()
        Me.Chk6085 = New System.Windows.Forms.CheckBox()
        Me.Chk6084 = New System.Windows.Forms.CheckBox()
        Me.Chk6083 = New System.Windows.Forms.CheckBox()
        Me.Chk6082 = New System.Windows.Forms.CheckBox()
        Me.Chk6081 = New System.Windows.Forms.CheckBox()
        Me.Chk6080 = New System.Windows.Forms.CheckBox()
        Me.Chk6079 = New System.Windows.Forms.CheckBox()
        Me.Chk6078 = New System.Windows.Forms.CheckBox()
        Me.Chk6077 = New System.Windows.Forms.CheckBox()
        Me.Chk6076 = New System.Windows.Forms.CheckBox()
        Me.Chk6075 = New System.Windows.Forms.CheckBox()
        Me.Chk6074 = New System.Windows.Forms.CheckBox()
        Me.Chk6073 = New System.Windows.Forms.CheckBox()
        Me.Chk6072 = New System.Windows.Forms.CheckBox()
        Me.Chk6071 = New System.Windows.Forms.CheckBox()
        Me.Chk6070 = New System.Windows.Forms.CheckBox()
        Me.Chk6069 = New System.Windows.Forms.CheckBox()
        Me.Chk6068 = New System.Windows.Forms.CheckBox()
        Me.Chk6067 = New System.Windows.Forms.CheckBox()
        Me.Chk6066 = New System.Windows.Forms.CheckBox()
        Me.Chk6065 = New System.Windows.Forms.CheckBox()
        Me.Chk6064 = New System.Windows.Forms.CheckBox()
        Me.Chk6063 = New System.Windows.Forms.CheckBox()
        Me.Chk6062 = New System.Windows.Forms.CheckBox()
        Me.Chk6061 = New System.Windows.Forms.CheckBox()
        Me.Chk6060 = New System.Windows.Forms.CheckBox()
        Me.Chk6059 = New System.Windows.Forms.CheckBox()
        Me.Chk6058 = New System.Windows.Forms.CheckBox()
        Me.Chk6057 = New System.Windows.Forms.CheckBox()
        Me.Chk6056 = New System.Windows.Forms.CheckBox()
        Me.Chk6055 = New System.Windows.Forms.CheckBox()
        Me.Chk6054 = New System.Windows.Forms.CheckBox()
        Me.Chk6053 = New System.Windows.Forms.CheckBox()
        Me.Chk6052 = New System.Windows.Forms.CheckBox()
        Me.Chk6051 = New System.Windows.Forms.CheckBox()
        Me.Chk6050 = New System.Windows.Forms.CheckBox()
        Me.Chk6049 = New System.Windows.Forms.CheckBox()
        Me.Chk6048 = New System.Windows.Forms.CheckBox()
        Me.Chk6047 = New System.Windows.Forms.CheckBox()
        Me.Chk6046 = New System.Windows.Forms.CheckBox()
        Me.Chk6045 = New System.Windows.Forms.CheckBox()
        Me.Chk6044 = New System.Windows.Forms.CheckBox()
        Me.Chk6043 = New System.Windows.Forms.CheckBox()
        Me.Chk6042 = New System.Windows.Forms.CheckBox()
        Me.Chk6041 = New System.Windows.Forms.CheckBox()
        Me.Chk6040 = New System.Windows.Forms.CheckBox()
        Me.Chk6039 = New System.Windows.Forms.CheckBox()
        Me.Chk6038 = New System.Windows.Forms.CheckBox()
        Me.Chk6037 = New System.Windows.Forms.CheckBox()
        Me.Chk6036 = New System.Windows.Forms.CheckBox()
        Me.Chk6035 = New System.Windows.Forms.CheckBox()
        Me.Chk6034 = New System.Windows.Forms.CheckBox()
        Me.Chk6033 = New System.Windows.Forms.CheckBox()
        Me.Chk6032 = New System.Windows.Forms.CheckBox()
        Me.Chk6031 = New System.Windows.Forms.CheckBox()
        Me.Chk6030 = New System.Windows.Forms.CheckBox()
        Me.Chk6029 = New System.Windows.Forms.CheckBox()
        Me.Chk6028 = New System.Windows.Forms.CheckBox()
        Me.Chk6027 = New System.Windows.Forms.CheckBox()
        Me.Chk6026 = New System.Windows.Forms.CheckBox()
        Me.Chk6025 = New System.Windows.Forms.CheckBox()
        Me.Chk6024 = New System.Windows.Forms.CheckBox()
        Me.Chk6023 = New System.Windows.Forms.CheckBox()
        Me.Chk6022 = New System.Windows.Forms.CheckBox()
        Me.Chk6021 = New System.Windows.Forms.CheckBox()
        Me.Chk6020 = New System.Windows.Forms.CheckBox()
        Me.Chk6019 = New System.Windows.Forms.CheckBox()
        Me.Chk6018 = New System.Windows.Forms.CheckBox()
        Me.Chk6017 = New System.Windows.Forms.CheckBox()
        Me.Chk6016 = New System.Windows.Forms.CheckBox()
        Me.Chk6015 = New System.Windows.Forms.CheckBox()
        Me.Chk6014 = New System.Windows.Forms.CheckBox()
        Me.Chk6013 = New System.Windows.Forms.CheckBox()
        Me.Chk6012 = New System.Windows.Forms.CheckBox()
        Me.Chk6011 = New System.Windows.Forms.CheckBox()
        Me.Chk6010 = New System.Windows.Forms.CheckBox()
        Me.Chk6009 = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Chk6117 = New System.Windows.Forms.CheckBox()
        Me.Chk6113 = New System.Windows.Forms.CheckBox()
        Me.Chk6112 = New System.Windows.Forms.CheckBox()
        Me.Chk6111 = New System.Windows.Forms.CheckBox()
        Me.Chk6110 = New System.Windows.Forms.CheckBox()
        Me.Chk6109 = New System.Windows.Forms.CheckBox()
        Me.Chk6108 = New System.Windows.Forms.CheckBox()
        Me.Chk6107 = New System.Windows.Forms.CheckBox()
        Me.Chk6106 = New System.Windows.Forms.CheckBox()
        Me.Chk6105 = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LblAccnfo = New System.Windows.Forms.Label()
        Me.ChkAcc02 = New System.Windows.Forms.CheckBox()
        Me.TxtAcc02No = New System.Windows.Forms.TextBox()
        Me.CmbAcc02Name = New System.Windows.Forms.ComboBox()
        Me.ChkAcc01 = New System.Windows.Forms.CheckBox()
        Me.LblWhsName = New System.Windows.Forms.Label()
        Me.CmbDocsName = New System.Windows.Forms.ComboBox()
        Me.TxtAcc01No = New System.Windows.Forms.TextBox()
        Me.CmbAcc01Name = New System.Windows.Forms.ComboBox()
        Me.BtnAccSave = New System.Windows.Forms.Button()
        Me.BtnAcc02Search = New System.Windows.Forms.Button()
        Me.BtnAcc01Search = New System.Windows.Forms.Button()
        Me.Chk6128 = New System.Windows.Forms.CheckBox()
        Me.Chk6127 = New System.Windows.Forms.CheckBox()
        Me.Chk6118 = New System.Windows.Forms.CheckBox()
        Me.Chk6116 = New System.Windows.Forms.CheckBox()
        Me.Chk6115 = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel9 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Chk6114 = New System.Windows.Forms.CheckBox()
        Me.Chk6129 = New System.Windows.Forms.CheckBox()
        Me.GRB5 = New System.Windows.Forms.GroupBox()
        Me.ChkAll5 = New System.Windows.Forms.CheckBox()
        Me.BtnSave01 = New System.Windows.Forms.Button()
        Me.BtnExit01 = New System.Windows.Forms.Button()
        Me.BrnSelAll05 = New System.Windows.Forms.Button()
        Me.BrnResSel05 = New System.Windows.Forms.Button()
        Me.TabCtr05 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Chk4133 = New System.Windows.Forms.CheckBox()
        Me.Chk4132 = New System.Windows.Forms.CheckBox()
        Me.Chk4131 = New System.Windows.Forms.CheckBox()
        Me.Chk4123 = New System.Windows.Forms.CheckBox()
        Me.Chk4085 = New System.Windows.Forms.CheckBox()
        Me.Chk4084 = New System.Windows.Forms.CheckBox()
        Me.Chk4083 = New System.Windows.Forms.CheckBox()
        Me.Chk4024 = New System.Windows.Forms.CheckBox()
        Me.Chk4023 = New System.Windows.Forms.CheckBox()
        Me.Chk4022 = New System.Windows.Forms.CheckBox()
        Me.Chk4021 = New System.Windows.Forms.CheckBox()
        Me.Chk4020 = New System.Windows.Forms.CheckBox()
        Me.Chk4019 = New System.Windows.Forms.CheckBox()
        Me.Chk4018 = New System.Windows.Forms.CheckBox()
        Me.Chk4017 = New System.Windows.Forms.CheckBox()
        Me.Chk4016 = New System.Windows.Forms.CheckBox()
        Me.Chk4015 = New System.Windows.Forms.CheckBox()
        Me.Chk4014 = New System.Windows.Forms.CheckBox()
        Me.Chk4013 = New System.Windows.Forms.CheckBox()
        Me.Chk4012 = New System.Windows.Forms.CheckBox()
        Me.Chk4011 = New System.Windows.Forms.CheckBox()
        Me.Chk4010 = New System.Windows.Forms.CheckBox()
        Me.Chk4009 = New System.Windows.Forms.CheckBox()
        Me.Chk4008 = New System.Windows.Forms.CheckBox()
        Me.Chk4007 = New System.Windows.Forms.CheckBox()
        Me.Chk4006 = New System.Windows.Forms.CheckBox()
        Me.Chk4005 = New System.Windows.Forms.CheckBox()
        Me.Chk4004 = New System.Windows.Forms.CheckBox()
        Me.Chk4003 = New System.Windows.Forms.CheckBox()
        Me.Chk4002 = New System.Windows.Forms.CheckBox()
        Me.Chk4001 = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Chk4119 = New System.Windows.Forms.CheckBox()
        Me.Chk4118 = New System.Windows.Forms.CheckBox()
        Me.Chk4117 = New System.Windows.Forms.CheckBox()
        Me.Chk4116 = New System.Windows.Forms.CheckBox()
        Me.Chk4115 = New System.Windows.Forms.CheckBox()
        Me.Chk4114 = New System.Windows.Forms.CheckBox()
        Me.Chk4113 = New System.Windows.Forms.CheckBox()
        Me.Chk4112 = New System.Windows.Forms.CheckBox()
        Me.Chk4111 = New System.Windows.Forms.CheckBox()
        Me.Chk4110 = New System.Windows.Forms.CheckBox()
        Me.Chk4109 = New System.Windows.Forms.CheckBox()
        Me.Chk4108 = New System.Windows.Forms.CheckBox()
        Me.Chk4107 = New System.Windows.Forms.CheckBox()
        Me.Chk4106 = New System.Windows.Forms.CheckBox()
        Me.Chk4105 = New System.Windows.Forms.CheckBox()
        Me.Chk4104 = New System.Windows.Forms.CheckBox()
        Me.Chk4103 = New System.Windows.Forms.CheckBox()
        Me.Chk4102 = New System.Windows.Forms.CheckBox()
        Me.Chk4101 = New System.Windows.Forms.CheckBox()
        Me.Chk4100 = New System.Windows.Forms.CheckBox()
        Me.Chk4099 = New System.Windows.Forms.CheckBox()
        Me.Chk4098 = New System.Windows.Forms.CheckBox()
        Me.Chk4097 = New System.Windows.Forms.CheckBox()
        Me.Chk4096 = New System.Windows.Forms.CheckBox()
        Me.Chk4095 = New System.Windows.Forms.CheckBox()
        Me.Chk4094 = New System.Windows.Forms.CheckBox()
        Me.Chk4093 = New System.Windows.Forms.CheckBox()
        Me.Chk4092 = New System.Windows.Forms.CheckBox()
        Me.Chk4091 = New System.Windows.Forms.CheckBox()
        Me.Chk4090 = New System.Windows.Forms.CheckBox()
        Me.Chk4089 = New System.Windows.Forms.CheckBox()
        Me.Chk4088 = New System.Windows.Forms.CheckBox()
        Me.Chk4087 = New System.Windows.Forms.CheckBox()
        Me.Chk4086 = New System.Windows.Forms.CheckBox()
        Me.Chk4066 = New System.Windows.Forms.CheckBox()
        Me.Chk4065 = New System.Windows.Forms.CheckBox()
        Me.Chk4064 = New System.Windows.Forms.CheckBox()
        Me.Chk4063 = New System.Windows.Forms.CheckBox()
        Me.Chk4062 = New System.Windows.Forms.CheckBox()
        Me.Chk4061 = New System.Windows.Forms.CheckBox()
        Me.Chk4060 = New System.Windows.Forms.CheckBox()
        Me.Chk4059 = New System.Windows.Forms.CheckBox()
        Me.Chk4058 = New System.Windows.Forms.CheckBox()
        Me.Chk4057 = New System.Windows.Forms.CheckBox()
        Me.Chk4056 = New System.Windows.Forms.CheckBox()
        Me.Chk4055 = New System.Windows.Forms.CheckBox()
        Me.Chk4054 = New System.Windows.Forms.CheckBox()
        Me.Chk4053 = New System.Windows.Forms.CheckBox()
        Me.Chk4052 = New System.Windows.Forms.CheckBox()
        Me.Chk4051 = New System.Windows.Forms.CheckBox()
        Me.Chk4050 = New System.Windows.Forms.CheckBox()
        Me.Chk4049 = New System.Windows.Forms.CheckBox()
        Me.Chk4048 = New System.Windows.Forms.CheckBox()
        Me.Chk4047 = New System.Windows.Forms.CheckBox()
        Me.Chk4046 = New System.Windows.Forms.CheckBox()
        Me.Chk4045 = New System.Windows.Forms.CheckBox()
        Me.Chk4044 = New System.Windows.Forms.CheckBox()
        Me.Chk4043 = New System.Windows.Forms.CheckBox()
        Me.Chk4042 = New System.Windows.Forms.CheckBox()
        Me.Chk4041 = New System.Windows.Forms.CheckBox()
        Me.Chk4040 = New System.Windows.Forms.CheckBox()
        Me.Chk4039 = New System.Windows.Forms.CheckBox()
        Me.Chk4038 = New System.Windows.Forms.CheckBox()
        Me.Chk4037 = New System.Windows.Forms.CheckBox()
        Me.Chk4036 = New System.Windows.Forms.CheckBox()
        Me.Chk4035 = New System.Windows.Forms.CheckBox()
        Me.Chk4034 = New System.Windows.Forms.CheckBox()
        Me.Chk4033 = New System.Windows.Forms.CheckBox()
        Me.Chk4032 = New System.Windows.Forms.CheckBox()
        Me.Chk4031 = New System.Windows.Forms.CheckBox()
        Me.Chk4030 = New System.Windows.Forms.CheckBox()
        Me.Chk4029 = New System.Windows.Forms.CheckBox()
        Me.Chk4028 = New System.Windows.Forms.CheckBox()
        Me.Chk4027 = New System.Windows.Forms.CheckBox()
        Me.Chk4026 = New System.Windows.Forms.CheckBox()
        Me.Chk4025 = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Chk4129 = New System.Windows.Forms.CheckBox()
        Me.Chk4124 = New System.Windows.Forms.CheckBox()
        Me.Chk4122 = New System.Windows.Forms.CheckBox()
        Me.Chk4121 = New System.Windows.Forms.CheckBox()
        Me.Chk4120 = New System.Windows.Forms.CheckBox()
        Me.Chk4082 = New System.Windows.Forms.CheckBox()
        Me.Chk4081 = New System.Windows.Forms.CheckBox()
        Me.Chk4080 = New System.Windows.Forms.CheckBox()
        Me.Chk4079 = New System.Windows.Forms.CheckBox()
        Me.Chk4078 = New System.Windows.Forms.CheckBox()
        Me.Chk4077 = New System.Windows.Forms.CheckBox()
        Me.Chk4076 = New System.Windows.Forms.CheckBox()
        Me.Chk4075 = New System.Windows.Forms.CheckBox()
        Me.Chk4074 = New System.Windows.Forms.CheckBox()
        Me.Chk4073 = New System.Windows.Forms.CheckBox()
        Me.Chk4072 = New System.Windows.Forms.CheckBox()
        Me.Chk4071 = New System.Windows.Forms.CheckBox()
        Me.Chk4070 = New System.Windows.Forms.CheckBox()
        Me.Chk4069 = New System.Windows.Forms.CheckBox()
        Me.Chk4068 = New System.Windows.Forms.CheckBox()
        Me.Chk4067 = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Chk4130 = New System.Windows.Forms.CheckBox()
        Me.Chk4128 = New System.Windows.Forms.CheckBox()
        Me.Chk4127 = New System.Windows.Forms.CheckBox()
        Me.Chk4126 = New System.Windows.Forms.CheckBox()
        Me.Chk4125 = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel8 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Lnkexit = New System.Windows.Forms.LinkLabel()
        Me.GRB7 = New System.Windows.Forms.GroupBox()
        Me.TabCtrl07 = New System.Windows.Forms.TabControl()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Chk5169 = New System.Windows.Forms.CheckBox()
        Me.Chk5168 = New System.Windows.Forms.CheckBox()
        Me.Chk5167 = New System.Windows.Forms.CheckBox()
        Me.Chk5166 = New System.Windows.Forms.CheckBox()
        Me.Chk5165 = New System.Windows.Forms.CheckBox()
        Me.Chk5164 = New System.Windows.Forms.CheckBox()
        Me.Chk5163 = New System.Windows.Forms.CheckBox()
        Me.Chk5162 = New System.Windows.Forms.CheckBox()
        Me.Chk5161 = New System.Windows.Forms.CheckBox()
        Me.Chk5160 = New System.Windows.Forms.CheckBox()
        Me.Chk5159 = New System.Windows.Forms.CheckBox()
        Me.Chk5158 = New System.Windows.Forms.CheckBox()
        Me.Chk5157 = New System.Windows.Forms.CheckBox()
        Me.Chk5156 = New System.Windows.Forms.CheckBox()
        Me.Chk5155 = New System.Windows.Forms.CheckBox()
        Me.Chk5154 = New System.Windows.Forms.CheckBox()
        Me.Chk5153 = New System.Windows.Forms.CheckBox()
        Me.Chk5152 = New System.Windows.Forms.CheckBox()
        Me.Chk5151 = New System.Windows.Forms.CheckBox()
        Me.Chk5150 = New System.Windows.Forms.CheckBox()
        Me.Chk5149 = New System.Windows.Forms.CheckBox()
        Me.Chk5148 = New System.Windows.Forms.CheckBox()
        Me.Chk5147 = New System.Windows.Forms.CheckBox()
        Me.Chk5146 = New System.Windows.Forms.CheckBox()
        Me.Chk5145 = New System.Windows.Forms.CheckBox()
        Me.Chk5144 = New System.Windows.Forms.CheckBox()
        Me.Chk5143 = New System.Windows.Forms.CheckBox()
        Me.Chk5142 = New System.Windows.Forms.CheckBox()
        Me.Chk5141 = New System.Windows.Forms.CheckBox()
        Me.Chk5140 = New System.Windows.Forms.CheckBox()
        Me.Chk5139 = New System.Windows.Forms.CheckBox()
        Me.Chk5138 = New System.Windows.Forms.CheckBox()
        Me.Chk5137 = New System.Windows.Forms.CheckBox()
        Me.Chk5136 = New System.Windows.Forms.CheckBox()
        Me.Chk5135 = New System.Windows.Forms.CheckBox()
        Me.Chk5134 = New System.Windows.Forms.CheckBox()
        Me.Chk5133 = New System.Windows.Forms.CheckBox()
        Me.Chk5132 = New System.Windows.Forms.CheckBox()
        Me.Chk5131 = New System.Windows.Forms.CheckBox()
        Me.Chk5130 = New System.Windows.Forms.CheckBox()
        Me.Chk5129 = New System.Windows.Forms.CheckBox()
        Me.Chk5128 = New System.Windows.Forms.CheckBox()
        Me.Chk5127 = New System.Windows.Forms.CheckBox()
        Me.Chk5126 = New System.Windows.Forms.CheckBox()
        Me.Chk5125 = New System.Windows.Forms.CheckBox()
        Me.Chk5124 = New System.Windows.Forms.CheckBox()
        Me.Chk5123 = New System.Windows.Forms.CheckBox()
        Me.Chk5122 = New System.Windows.Forms.CheckBox()
        Me.Chk5121 = New System.Windows.Forms.CheckBox()
        Me.Chk5120 = New System.Windows.Forms.CheckBox()
        Me.Chk5119 = New System.Windows.Forms.CheckBox()
        Me.Chk5118 = New System.Windows.Forms.CheckBox()
        Me.Chk5117 = New System.Windows.Forms.CheckBox()
        Me.Chk5116 = New System.Windows.Forms.CheckBox()
        Me.Chk5115 = New System.Windows.Forms.CheckBox()
        Me.Chk5114 = New System.Windows.Forms.CheckBox()
        Me.Chk5113 = New System.Windows.Forms.CheckBox()
        Me.Chk5112 = New System.Windows.Forms.CheckBox()
        Me.Chk5111 = New System.Windows.Forms.CheckBox()
        Me.Chk5110 = New System.Windows.Forms.CheckBox()
        Me.Chk5109 = New System.Windows.Forms.CheckBox()
        Me.Chk5108 = New System.Windows.Forms.CheckBox()
        Me.Chk5107 = New System.Windows.Forms.CheckBox()
        Me.Chk5106 = New System.Windows.Forms.CheckBox()
        Me.Chk5105 = New System.Windows.Forms.CheckBox()
        Me.Chk5104 = New System.Windows.Forms.CheckBox()
        Me.Chk5103 = New System.Windows.Forms.CheckBox()
        Me.Chk5102 = New System.Windows.Forms.CheckBox()
        Me.Chk5101 = New System.Windows.Forms.CheckBox()
        Me.Chk5100 = New System.Windows.Forms.CheckBox()
        Me.Chk5099 = New System.Windows.Forms.CheckBox()
        Me.Chk5098 = New System.Windows.Forms.CheckBox()
        Me.Chk5097 = New System.Windows.Forms.CheckBox()
        Me.Chk5096 = New System.Windows.Forms.CheckBox()
        Me.Chk5095 = New System.Windows.Forms.CheckBox()
        Me.Chk5094 = New System.Windows.Forms.CheckBox()
        Me.Chk5093 = New System.Windows.Forms.CheckBox()
        Me.Chk5092 = New System.Windows.Forms.CheckBox()
        Me.Chk5091 = New System.Windows.Forms.CheckBox()
        Me.Chk5090 = New System.Windows.Forms.CheckBox()
        Me.Chk5089 = New System.Windows.Forms.CheckBox()
        Me.Chk5088 = New System.Windows.Forms.CheckBox()
        Me.Chk5087 = New System.Windows.Forms.CheckBox()
        Me.Chk5086 = New System.Windows.Forms.CheckBox()
        Me.Chk5085 = New System.Windows.Forms.CheckBox()
        Me.Chk5084 = New System.Windows.Forms.CheckBox()
        Me.Chk5083 = New System.Windows.Forms.CheckBox()
        Me.Chk5082 = New System.Windows.Forms.CheckBox()
        Me.Chk5081 = New System.Windows.Forms.CheckBox()
        Me.Chk5080 = New System.Windows.Forms.CheckBox()
        Me.Chk5079 = New System.Windows.Forms.CheckBox()
        Me.Chk5078 = New System.Windows.Forms.CheckBox()
        Me.Chk5077 = New System.Windows.Forms.CheckBox()
        Me.Chk5076 = New System.Windows.Forms.CheckBox()
        Me.Chk5075 = New System.Windows.Forms.CheckBox()
        Me.Chk5074 = New System.Windows.Forms.CheckBox()
        Me.Chk5073 = New System.Windows.Forms.CheckBox()
        Me.Chk5072 = New System.Windows.Forms.CheckBox()
        Me.Chk5071 = New System.Windows.Forms.CheckBox()
        Me.Chk5070 = New System.Windows.Forms.CheckBox()
        Me.Chk5069 = New System.Windows.Forms.CheckBox()
        Me.Chk5068 = New System.Windows.Forms.CheckBox()
        Me.Chk5067 = New System.Windows.Forms.CheckBox()
        Me.Chk5066 = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel11 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Chk5180 = New System.Windows.Forms.CheckBox()
        Me.Chk5181 = New System.Windows.Forms.CheckBox()
        Me.Chk5179 = New System.Windows.Forms.CheckBox()
        Me.Chk5178 = New System.Windows.Forms.CheckBox()
        Me.Chk5177 = New System.Windows.Forms.CheckBox()
        Me.Chk5176 = New System.Windows.Forms.CheckBox()
        Me.Chk5175 = New System.Windows.Forms.CheckBox()
        Me.Chk5174 = New System.Windows.Forms.CheckBox()
        Me.Chk5173 = New System.Windows.Forms.CheckBox()
        Me.Chk5172 = New System.Windows.Forms.CheckBox()
        Me.Chk5171 = New System.Windows.Forms.CheckBox()
        Me.Chk5170 = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel12 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel13 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Chk5065 = New System.Windows.Forms.CheckBox()
        Me.Chk5064 = New System.Windows.Forms.CheckBox()
        Me.Chk5063 = New System.Windows.Forms.CheckBox()
        Me.Chk5062 = New System.Windows.Forms.CheckBox()
        Me.Chk5061 = New System.Windows.Forms.CheckBox()
        Me.Chk5060 = New System.Windows.Forms.CheckBox()
        Me.Chk5059 = New System.Windows.Forms.CheckBox()
        Me.Chk5058 = New System.Windows.Forms.CheckBox()
        Me.Chk5057 = New System.Windows.Forms.CheckBox()
        Me.Chk5056 = New System.Windows.Forms.CheckBox()
        Me.Chk5055 = New System.Windows.Forms.CheckBox()
        Me.Chk5054 = New System.Windows.Forms.CheckBox()
        Me.Chk5053 = New System.Windows.Forms.CheckBox()
        Me.Chk5052 = New System.Windows.Forms.CheckBox()
        Me.Chk5051 = New System.Windows.Forms.CheckBox()
        Me.Chk5050 = New System.Windows.Forms.CheckBox()
        Me.Chk5049 = New System.Windows.Forms.CheckBox()
        Me.Chk5048 = New System.Windows.Forms.CheckBox()
        Me.Chk5047 = New System.Windows.Forms.CheckBox()
        Me.Chk5046 = New System.Windows.Forms.CheckBox()
        Me.Chk5045 = New System.Windows.Forms.CheckBox()
        Me.Chk5044 = New System.Windows.Forms.CheckBox()
        Me.Chk5043 = New System.Windows.Forms.CheckBox()
        Me.Chk5042 = New System.Windows.Forms.CheckBox()
        Me.Chk5041 = New System.Windows.Forms.CheckBox()
        Me.Chk5040 = New System.Windows.Forms.CheckBox()
        Me.Chk5039 = New System.Windows.Forms.CheckBox()
        Me.Chk5038 = New System.Windows.Forms.CheckBox()
        Me.Chk5037 = New System.Windows.Forms.CheckBox()
        Me.Chk5036 = New System.Windows.Forms.CheckBox()
        Me.Chk5035 = New System.Windows.Forms.CheckBox()
        Me.Chk5034 = New System.Windows.Forms.CheckBox()
        Me.Chk5033 = New System.Windows.Forms.CheckBox()
        Me.Chk5032 = New System.Windows.Forms.CheckBox()
        Me.Chk5031 = New System.Windows.Forms.CheckBox()
        Me.Chk5030 = New System.Windows.Forms.CheckBox()
        Me.Chk5029 = New System.Windows.Forms.CheckBox()
        Me.Chk5028 = New System.Windows.Forms.CheckBox()
        Me.Chk5027 = New System.Windows.Forms.CheckBox()
        Me.Chk5026 = New System.Windows.Forms.CheckBox()
        Me.Chk5025 = New System.Windows.Forms.CheckBox()
        Me.Chk5024 = New System.Windows.Forms.CheckBox()
        Me.Chk5023 = New System.Windows.Forms.CheckBox()
        Me.Chk5022 = New System.Windows.Forms.CheckBox()
        Me.Chk5021 = New System.Windows.Forms.CheckBox()
        Me.Chk5020 = New System.Windows.Forms.CheckBox()
        Me.Chk5019 = New System.Windows.Forms.CheckBox()
        Me.Chk5018 = New System.Windows.Forms.CheckBox()
        Me.Chk5017 = New System.Windows.Forms.CheckBox()
        Me.Chk5016 = New System.Windows.Forms.CheckBox()
        Me.Chk5015 = New System.Windows.Forms.CheckBox()
        Me.Chk5014 = New System.Windows.Forms.CheckBox()
        Me.Chk5013 = New System.Windows.Forms.CheckBox()
        Me.Chk5012 = New System.Windows.Forms.CheckBox()
        Me.Chk5011 = New System.Windows.Forms.CheckBox()
        Me.Chk5010 = New System.Windows.Forms.CheckBox()
        Me.Chk5009 = New System.Windows.Forms.CheckBox()
        Me.Chk5008 = New System.Windows.Forms.CheckBox()
        Me.Chk5007 = New System.Windows.Forms.CheckBox()
        Me.Chk5006 = New System.Windows.Forms.CheckBox()
        Me.Chk5005 = New System.Windows.Forms.CheckBox()
        Me.Chk5004 = New System.Windows.Forms.CheckBox()
        Me.Chk5003 = New System.Windows.Forms.CheckBox()
        Me.Chk5002 = New System.Windows.Forms.CheckBox()
        Me.Chk5001 = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel10 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ChkAll7 = New System.Windows.Forms.CheckBox()
        Me.BtnSave05 = New System.Windows.Forms.Button()
        Me.BtnExit05 = New System.Windows.Forms.Button()
        Me.BrnCarAll07 = New System.Windows.Forms.Button()
        Me.BrnResCar07 = New System.Windows.Forms.Button()
        Me.GRB1.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.GRB3.SuspendLayout()
        Me.GRB4.SuspendLayout()
        Me.TabCtrl00.SuspendLayout()
        Me.TPg2.SuspendLayout()
        Me.FlowLayoutPanel7.SuspendLayout()
        Me.TPg1.SuspendLayout()
        Me.FLP1.SuspendLayout()
        Me.GRB6.SuspendLayout()
        Me.TabCtrl06.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.FlowLayoutPanel9.SuspendLayout()
        Me.GRB5.SuspendLayout()
        Me.TabCtr05.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.FlowLayoutPanel5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.FlowLayoutPanel8.SuspendLayout()
        Me.GRB7.SuspendLayout()
        Me.TabCtrl07.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.FlowLayoutPanel11.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.FlowLayoutPanel12.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.FlowLayoutPanel13.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.FlowLayoutPanel10.SuspendLayout()
        Me.SuspendLayout()
        '
        'GRB1
        '
        Me.GRB1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GRB1.Controls.Add(Me.LblInfo06)
        Me.GRB1.Controls.Add(Me.LblInfo05)
        Me.GRB1.Controls.Add(Me.LblInfo04)
        Me.GRB1.Controls.Add(Me.LblBrnNo)
        Me.GRB1.Controls.Add(Me.LblInfo02)
        Me.GRB1.Controls.Add(Me.LblInfo01)
        Me.GRB1.Controls.Add(Me.Button1)
        Me.GRB1.Controls.Add(Me.TrV1)
        Me.GRB1.Controls.Add(Me.P1)
        Me.GRB1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GRB1.Location = New System.Drawing.Point(610, 100)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB1.Size = New System.Drawing.Size(345, 507)
        Me.GRB1.TabIndex = 4
        Me.GRB1.TabStop = False
        '
        'LblInfo06
        '
        Me.LblInfo06.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblInfo06.Location = New System.Drawing.Point(109, 479)
        Me.LblInfo06.Name = "LblInfo06"
        Me.LblInfo06.Size = New System.Drawing.Size(173, 20)
        Me.LblInfo06.TabIndex = 110
        Me.LblInfo06.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblInfo06.Visible = False
        '
        'LblInfo05
        '
        Me.LblInfo05.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblInfo05.Location = New System.Drawing.Point(109, 457)
        Me.LblInfo05.Name = "LblInfo05"
        Me.LblInfo05.Size = New System.Drawing.Size(173, 20)
        Me.LblInfo05.TabIndex = 109
        Me.LblInfo05.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblInfo05.Visible = False
        '
        'LblInfo04
        '
        Me.LblInfo04.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblInfo04.Location = New System.Drawing.Point(109, 435)
        Me.LblInfo04.Name = "LblInfo04"
        Me.LblInfo04.Size = New System.Drawing.Size(173, 20)
        Me.LblInfo04.TabIndex = 108
        Me.LblInfo04.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblInfo04.Visible = False
        '
        'LblBrnNo
        '
        Me.LblBrnNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblBrnNo.Location = New System.Drawing.Point(8, 479)
        Me.LblBrnNo.Name = "LblBrnNo"
        Me.LblBrnNo.Size = New System.Drawing.Size(100, 20)
        Me.LblBrnNo.TabIndex = 107
        Me.LblBrnNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblBrnNo.Visible = False
        '
        'LblInfo02
        '
        Me.LblInfo02.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblInfo02.Location = New System.Drawing.Point(8, 457)
        Me.LblInfo02.Name = "LblInfo02"
        Me.LblInfo02.Size = New System.Drawing.Size(100, 20)
        Me.LblInfo02.TabIndex = 106
        Me.LblInfo02.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblInfo02.Visible = False
        '
        'LblInfo01
        '
        Me.LblInfo01.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblInfo01.Location = New System.Drawing.Point(8, 435)
        Me.LblInfo01.Name = "LblInfo01"
        Me.LblInfo01.Size = New System.Drawing.Size(100, 20)
        Me.LblInfo01.TabIndex = 105
        Me.LblInfo01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblInfo01.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.ImageIndex = 0
        Me.Button1.ImageList = Me.ImageList1
        Me.Button1.Location = New System.Drawing.Point(3, 20)
        Me.Button1.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button1.Size = New System.Drawing.Size(339, 43)
        Me.Button1.TabIndex = 104
        Me.Button1.Text = "التحكــــــم                    "
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Apps-system-software-update-icon.png")
        Me.ImageList1.Images.SetKeyName(1, "Apps-konqueror-icon.png")
        '
        'TrV1
        '
        Me.TrV1.BackColor = System.Drawing.Color.White
        Me.TrV1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TrV1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TrV1.HideSelection = False
        Me.TrV1.ImageIndex = 0
        Me.TrV1.ImageList = Me.ImageList2
        Me.TrV1.Location = New System.Drawing.Point(3, 66)
        Me.TrV1.Name = "TrV1"
        Me.TrV1.SelectedImageIndex = 0
        Me.TrV1.Size = New System.Drawing.Size(339, 438)
        Me.TrV1.TabIndex = 103
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Icojoy-Enjoyment-Money.ico")
        Me.ImageList2.Images.SetKeyName(1, "WareHouse.ico")
        Me.ImageList2.Images.SetKeyName(2, "Showoom.ico")
        Me.ImageList2.Images.SetKeyName(3, "Est.ico")
        Me.ImageList2.Images.SetKeyName(4, "sub02.ico")
        Me.ImageList2.Images.SetKeyName(5, "Sub01.ico")
        '
        'P1
        '
        Me.P1.Location = New System.Drawing.Point(4, 464)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(338, 12)
        Me.P1.TabIndex = 84
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.LblGetUserNo)
        Me.GRB2.Controls.Add(Me.CmbName)
        Me.GRB2.Controls.Add(Me.LblUserNo)
        Me.GRB2.Controls.Add(Me.ProgressBar1)
        Me.GRB2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GRB2.Location = New System.Drawing.Point(609, 7)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB2.Size = New System.Drawing.Size(345, 87)
        Me.GRB2.TabIndex = 87
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "بيانات المستخدم"
        '
        'LblGetUserNo
        '
        Me.LblGetUserNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblGetUserNo.Location = New System.Drawing.Point(22, 58)
        Me.LblGetUserNo.Name = "LblGetUserNo"
        Me.LblGetUserNo.Size = New System.Drawing.Size(100, 20)
        Me.LblGetUserNo.TabIndex = 92
        Me.LblGetUserNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmbName
        '
        Me.CmbName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbName.BackColor = System.Drawing.Color.LightBlue
        Me.CmbName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbName.FormattingEnabled = True
        Me.CmbName.Location = New System.Drawing.Point(22, 31)
        Me.CmbName.Name = "CmbName"
        Me.CmbName.Size = New System.Drawing.Size(203, 24)
        Me.CmbName.TabIndex = 91
        '
        'LblUserNo
        '
        Me.LblUserNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblUserNo.Location = New System.Drawing.Point(231, 31)
        Me.LblUserNo.Name = "LblUserNo"
        Me.LblUserNo.Size = New System.Drawing.Size(100, 24)
        Me.LblUserNo.TabIndex = 87
        Me.LblUserNo.Text = "اختر المستخدم"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 458)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(338, 12)
        Me.ProgressBar1.TabIndex = 84
        '
        'GRB3
        '
        Me.GRB3.Controls.Add(Me.LblGetImpUserNo)
        Me.GRB3.Controls.Add(Me.Button4)
        Me.GRB3.Controls.Add(Me.CmbImpUser)
        Me.GRB3.Controls.Add(Me.Label1)
        Me.GRB3.Location = New System.Drawing.Point(2, 7)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.Size = New System.Drawing.Size(603, 40)
        Me.GRB3.TabIndex = 117
        Me.GRB3.TabStop = False
        '
        'LblGetImpUserNo
        '
        Me.LblGetImpUserNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblGetImpUserNo.Location = New System.Drawing.Point(2, 14)
        Me.LblGetImpUserNo.Name = "LblGetImpUserNo"
        Me.LblGetImpUserNo.Size = New System.Drawing.Size(70, 20)
        Me.LblGetImpUserNo.TabIndex = 120
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.ImageIndex = 0
        Me.Button4.Location = New System.Drawing.Point(78, 10)
        Me.Button4.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button4.Size = New System.Drawing.Size(67, 26)
        Me.Button4.TabIndex = 119
        Me.Button4.Text = "تنفيذ"
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button4.UseVisualStyleBackColor = False
        '
        'CmbImpUser
        '
        Me.CmbImpUser.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.CmbImpUser.FormattingEnabled = True
        Me.CmbImpUser.Location = New System.Drawing.Point(148, 11)
        Me.CmbImpUser.Name = "CmbImpUser"
        Me.CmbImpUser.Size = New System.Drawing.Size(267, 24)
        Me.CmbImpUser.TabIndex = 118
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(419, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(177, 22)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "استيراد  كافة صلاحيات المستخدم"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Chk10106
        '
        Me.Chk10106.BackColor = System.Drawing.Color.LightBlue
        Me.Chk10106.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk10106.Location = New System.Drawing.Point(491, 50)
        Me.Chk10106.Name = "Chk10106"
        Me.Chk10106.Size = New System.Drawing.Size(112, 22)
        Me.Chk10106.TabIndex = 118
        Me.Chk10106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GRB4
        '
        Me.GRB4.Controls.Add(Me.TabCtrl00)
        Me.GRB4.Controls.Add(Me.ChkAll4)
        Me.GRB4.Controls.Add(Me.BtnSave00)
        Me.GRB4.Controls.Add(Me.BtnExit00)
        Me.GRB4.Controls.Add(Me.BrnSelAll00)
        Me.GRB4.Controls.Add(Me.BrnResSel00)
        Me.GRB4.Location = New System.Drawing.Point(2, 72)
        Me.GRB4.Name = "GRB4"
        Me.GRB4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB4.Size = New System.Drawing.Size(601, 535)
        Me.GRB4.TabIndex = 119
        Me.GRB4.TabStop = False
        '
        'TabCtrl00
        '
        Me.TabCtrl00.Controls.Add(Me.TPg2)
        Me.TabCtrl00.Controls.Add(Me.TPg1)
        Me.TabCtrl00.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TabCtrl00.Location = New System.Drawing.Point(4, 13)
        Me.TabCtrl00.Name = "TabCtrl00"
        Me.TabCtrl00.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TabCtrl00.RightToLeftLayout = True
        Me.TabCtrl00.SelectedIndex = 0
        Me.TabCtrl00.Size = New System.Drawing.Size(593, 485)
        Me.TabCtrl00.TabIndex = 85
        '
        'TPg2
        '
        Me.TPg2.Controls.Add(Me.Chk0060)
        Me.TPg2.Controls.Add(Me.FlowLayoutPanel7)
        Me.TPg2.Controls.Add(Me.Chk0059)
        Me.TPg2.Location = New System.Drawing.Point(4, 25)
        Me.TPg2.Name = "TPg2"
        Me.TPg2.Padding = New System.Windows.Forms.Padding(3)
        Me.TPg2.Size = New System.Drawing.Size(585, 456)
        Me.TPg2.TabIndex = 5
        Me.TPg2.Text = "صفحة # 2"
        Me.TPg2.UseVisualStyleBackColor = True
        '
        'Chk0060
        '
        Me.Chk0060.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0060.Location = New System.Drawing.Point(379, 65)
        Me.Chk0060.Name = "Chk0060"
        Me.Chk0060.Size = New System.Drawing.Size(200, 22)
        Me.Chk0060.TabIndex = 193
        Me.Chk0060.Text = "التبديل بين فترات مفصولة"
        Me.Chk0060.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.BackColor = System.Drawing.Color.SkyBlue
        Me.FlowLayoutPanel7.Controls.Add(Me.Label16)
        Me.FlowLayoutPanel7.Controls.Add(Me.Label17)
        Me.FlowLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Padding = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.FlowLayoutPanel7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(579, 26)
        Me.FlowLayoutPanel7.TabIndex = 192
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label16.Location = New System.Drawing.Point(376, 3)
        Me.Label16.Margin = New System.Windows.Forms.Padding(0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(200, 20)
        Me.Label16.TabIndex = 126
        Me.Label16.Text = "     البيـــــــــــــان     "
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label17.Location = New System.Drawing.Point(6, 3)
        Me.Label17.Margin = New System.Windows.Forms.Padding(0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(370, 20)
        Me.Label17.TabIndex = 127
        Me.Label17.Text = "عـام  |  اضافة  |  تعديل  |  حذف  |  عرض  |  حفظ  |  طباعة "
        '
        'Chk0059
        '
        Me.Chk0059.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0059.Location = New System.Drawing.Point(379, 37)
        Me.Chk0059.Name = "Chk0059"
        Me.Chk0059.Size = New System.Drawing.Size(200, 22)
        Me.Chk0059.TabIndex = 191
        Me.Chk0059.Text = "التبديل بين الفروع"
        Me.Chk0059.UseVisualStyleBackColor = True
        '
        'TPg1
        '
        Me.TPg1.Controls.Add(Me.Chk0058)
        Me.TPg1.Controls.Add(Me.Chk0057)
        Me.TPg1.Controls.Add(Me.Chk0056)
        Me.TPg1.Controls.Add(Me.Chk0055)
        Me.TPg1.Controls.Add(Me.Chk0054)
        Me.TPg1.Controls.Add(Me.Chk0053)
        Me.TPg1.Controls.Add(Me.Chk0052)
        Me.TPg1.Controls.Add(Me.Chk0050)
        Me.TPg1.Controls.Add(Me.Chk0049)
        Me.TPg1.Controls.Add(Me.Chk0006)
        Me.TPg1.Controls.Add(Me.Chk0005)
        Me.TPg1.Controls.Add(Me.Chk0034)
        Me.TPg1.Controls.Add(Me.Chk0033)
        Me.TPg1.Controls.Add(Me.Chk0032)
        Me.TPg1.Controls.Add(Me.Chk0031)
        Me.TPg1.Controls.Add(Me.Chk0030)
        Me.TPg1.Controls.Add(Me.Chk0029)
        Me.TPg1.Controls.Add(Me.Chk0028)
        Me.TPg1.Controls.Add(Me.Chk0004)
        Me.TPg1.Controls.Add(Me.Chk0027)
        Me.TPg1.Controls.Add(Me.Chk0026)
        Me.TPg1.Controls.Add(Me.Chk0025)
        Me.TPg1.Controls.Add(Me.Chk0024)
        Me.TPg1.Controls.Add(Me.Chk0023)
        Me.TPg1.Controls.Add(Me.Chk0022)
        Me.TPg1.Controls.Add(Me.Chk0021)
        Me.TPg1.Controls.Add(Me.Chk0003)
        Me.TPg1.Controls.Add(Me.Chk0020)
        Me.TPg1.Controls.Add(Me.Chk0019)
        Me.TPg1.Controls.Add(Me.Chk0018)
        Me.TPg1.Controls.Add(Me.Chk0017)
        Me.TPg1.Controls.Add(Me.Chk0016)
        Me.TPg1.Controls.Add(Me.Chk0015)
        Me.TPg1.Controls.Add(Me.Chk0014)
        Me.TPg1.Controls.Add(Me.Chk0002)
        Me.TPg1.Controls.Add(Me.Chk0013)
        Me.TPg1.Controls.Add(Me.Chk0012)
        Me.TPg1.Controls.Add(Me.Chk0011)
        Me.TPg1.Controls.Add(Me.Chk0010)
        Me.TPg1.Controls.Add(Me.Chk0009)
        Me.TPg1.Controls.Add(Me.Chk0008)
        Me.TPg1.Controls.Add(Me.Chk0007)
        Me.TPg1.Controls.Add(Me.Chk0001)
        Me.TPg1.Controls.Add(Me.FLP1)
        Me.TPg1.ImageIndex = 0
        Me.TPg1.Location = New System.Drawing.Point(4, 25)
        Me.TPg1.Name = "TPg1"
        Me.TPg1.Padding = New System.Windows.Forms.Padding(3)
        Me.TPg1.Size = New System.Drawing.Size(585, 456)
        Me.TPg1.TabIndex = 4
        Me.TPg1.Text = "التاسيس"
        Me.TPg1.UseVisualStyleBackColor = True
        '
        'Chk0058
        '
        Me.Chk0058.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0058.Location = New System.Drawing.Point(379, 424)
        Me.Chk0058.Name = "Chk0058"
        Me.Chk0058.Size = New System.Drawing.Size(200, 22)
        Me.Chk0058.TabIndex = 190
        Me.Chk0058.Text = "المستخدمين"
        Me.Chk0058.UseVisualStyleBackColor = True
        '
        'Chk0057
        '
        Me.Chk0057.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0057.Location = New System.Drawing.Point(379, 399)
        Me.Chk0057.Name = "Chk0057"
        Me.Chk0057.Size = New System.Drawing.Size(200, 22)
        Me.Chk0057.TabIndex = 189
        Me.Chk0057.Text = "مسارات البرنامج "
        Me.Chk0057.UseVisualStyleBackColor = True
        '
        'Chk0056
        '
        Me.Chk0056.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0056.Location = New System.Drawing.Point(379, 371)
        Me.Chk0056.Name = "Chk0056"
        Me.Chk0056.Size = New System.Drawing.Size(200, 22)
        Me.Chk0056.TabIndex = 188
        Me.Chk0056.Text = "اعدادات"
        Me.Chk0056.UseVisualStyleBackColor = True
        '
        'Chk0055
        '
        Me.Chk0055.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0055.Location = New System.Drawing.Point(379, 343)
        Me.Chk0055.Name = "Chk0055"
        Me.Chk0055.Size = New System.Drawing.Size(200, 22)
        Me.Chk0055.TabIndex = 187
        Me.Chk0055.Text = "حول البرنامج"
        Me.Chk0055.UseVisualStyleBackColor = True
        '
        'Chk0054
        '
        Me.Chk0054.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0054.Location = New System.Drawing.Point(379, 315)
        Me.Chk0054.Name = "Chk0054"
        Me.Chk0054.Size = New System.Drawing.Size(200, 22)
        Me.Chk0054.TabIndex = 186
        Me.Chk0054.Text = "ارسال الرساله"
        Me.Chk0054.UseVisualStyleBackColor = True
        '
        'Chk0053
        '
        Me.Chk0053.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0053.Location = New System.Drawing.Point(379, 287)
        Me.Chk0053.Name = "Chk0053"
        Me.Chk0053.Size = New System.Drawing.Size(200, 22)
        Me.Chk0053.TabIndex = 185
        Me.Chk0053.Text = "الترصيد السنوي"
        Me.Chk0053.UseVisualStyleBackColor = True
        '
        'Chk0052
        '
        Me.Chk0052.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0052.Location = New System.Drawing.Point(379, 259)
        Me.Chk0052.Name = "Chk0052"
        Me.Chk0052.Size = New System.Drawing.Size(200, 22)
        Me.Chk0052.TabIndex = 184
        Me.Chk0052.Text = "صيانة البيانات"
        Me.Chk0052.UseVisualStyleBackColor = True
        '
        'Chk0050
        '
        Me.Chk0050.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0050.Location = New System.Drawing.Point(379, 233)
        Me.Chk0050.Name = "Chk0050"
        Me.Chk0050.Size = New System.Drawing.Size(200, 22)
        Me.Chk0050.TabIndex = 175
        Me.Chk0050.Text = "النسخ الاحتياطي "
        Me.Chk0050.UseVisualStyleBackColor = True
        '
        'Chk0049
        '
        Me.Chk0049.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0049.Location = New System.Drawing.Point(379, 205)
        Me.Chk0049.Name = "Chk0049"
        Me.Chk0049.Size = New System.Drawing.Size(200, 22)
        Me.Chk0049.TabIndex = 174
        Me.Chk0049.Text = "صلاحيات المستخدمين "
        Me.Chk0049.UseVisualStyleBackColor = True
        '
        'Chk0006
        '
        Me.Chk0006.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0006.Location = New System.Drawing.Point(379, 177)
        Me.Chk0006.Name = "Chk0006"
        Me.Chk0006.Size = New System.Drawing.Size(200, 22)
        Me.Chk0006.TabIndex = 166
        Me.Chk0006.Text = "ترحيل الارصدة"
        Me.Chk0006.UseVisualStyleBackColor = True
        '
        'Chk0005
        '
        Me.Chk0005.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0005.Location = New System.Drawing.Point(379, 149)
        Me.Chk0005.Name = "Chk0005"
        Me.Chk0005.Size = New System.Drawing.Size(200, 22)
        Me.Chk0005.TabIndex = 158
        Me.Chk0005.Text = "النسخ الاحتياطي "
        Me.Chk0005.UseVisualStyleBackColor = True
        '
        'Chk0034
        '
        Me.Chk0034.AutoSize = True
        Me.Chk0034.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Chk0034.Location = New System.Drawing.Point(49, 126)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
