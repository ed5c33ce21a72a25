<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form87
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form87))
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.BtnCond = New System.Windows.Forms.Button()
        Me.ChkCond = New System.Windows.Forms.CheckBox()
        Me.ChkRcptCplx = New System.Windows.Forms.CheckBox()
        Me.ChkRcptNrml = New System.Windows.Forms.CheckBox()
        Me.ChkCreditSale = New System.Windows.Forms.CheckBox()
        Me.ChkCashSale = New System.Windows.Forms.CheckBox()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.CmbSmanName2 = New System.Windows.Forms.ComboBox()
        Me.TxtSmanNo2 = New System.Windows.Forms.TextBox()
        Me.RdSelect2 = New System.Windows.Forms.RadioButton()
        Me.CmbSmanName = New System.Windows.Forms.ComboBox()
        Me.TxtSmanNo = New System.Windows.Forms.TextBox()
        Me.RdSelect = New System.Windows.Forms.RadioButton()
        Me.RdAll = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MskTO = New System.Windows.Forms.MaskedTextBox()
        Me.MskFROM = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RdSelectTime = New System.Windows.Forms.RadioButton()
        Me.RdAllTime = New System.Windows.Forms.RadioButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnExe = New System.Windows.Forms.Button()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.TxtSqlCond = New System.Windows.Forms.TextBox()
        Me.GRB1.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.TxtSqlCond)
        Me.GRB1.Controls.Add(Me.BtnCond)
        Me.GRB1.Controls.Add(Me.ChkCond)
        Me.GRB1.Controls.Add(Me.ChkRcptCplx)
        Me.GRB1.Controls.Add(Me.ChkRcptNrml)
        Me.GRB1.Controls.Add(Me.ChkCreditSale)
        Me.GRB1.Controls.Add(Me.ChkCashSale)
        Me.GRB1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRB1.Location = New System.Drawing.Point(3, 10)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(599, 87)
        Me.GRB1.TabIndex = 0
        Me.GRB1.TabStop = False
        Me.GRB1.Text = "اختر السندات"
        '
        'BtnCond
        '
        Me.BtnCond.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnCond.BackgroundImage = CType(resources.GetObject("BtnCond.BackgroundImage"), System.Drawing.Image)
        Me.BtnCond.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCond.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnCond.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnCond.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCond.ImageKey = "Iconshock-Real-Vista-Text-Search-b.ico"
        Me.BtnCond.Location = New System.Drawing.Point(3, 48)
        Me.BtnCond.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnCond.Name = "BtnCond"
        Me.BtnCond.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnCond.Size = New System.Drawing.Size(32, 33)
        Me.BtnCond.TabIndex = 293
        Me.BtnCond.Tag = ""
        Me.BtnCond.UseVisualStyleBackColor = False
        '
        'ChkCond
        '
        Me.ChkCond.AutoSize = True
        Me.ChkCond.Location = New System.Drawing.Point(37, 56)
        Me.ChkCond.Name = "ChkCond"
        Me.ChkCond.Size = New System.Drawing.Size(109, 18)
        Me.ChkCond.TabIndex = 4
        Me.ChkCond.Text = "شروط اضافية "
        Me.ChkCond.UseVisualStyleBackColor = True
        '
        'ChkRcptCplx
        '
        Me.ChkRcptCplx.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkRcptCplx.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.ChkRcptCplx.Location = New System.Drawing.Point(233, 58)
        Me.ChkRcptCplx.Name = "ChkRcptCplx"
        Me.ChkRcptCplx.Size = New System.Drawing.Size(132, 22)
        Me.ChkRcptCplx.TabIndex = 3
        Me.ChkRcptCplx.Text = "قبض متعدد"
        Me.ChkRcptCplx.UseVisualStyleBackColor = False
        '
        'ChkRcptNrml
        '
        Me.ChkRcptNrml.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkRcptNrml.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.ChkRcptNrml.Location = New System.Drawing.Point(233, 30)
        Me.ChkRcptNrml.Name = "ChkRcptNrml"
        Me.ChkRcptNrml.Size = New System.Drawing.Size(132, 22)
        Me.ChkRcptNrml.TabIndex = 2
        Me.ChkRcptNrml.Text = "سند قبض"
        Me.ChkRcptNrml.UseVisualStyleBackColor = False
        '
        'ChkCreditSale
        '
        Me.ChkCreditSale.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkCreditSale.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.ChkCreditSale.Location = New System.Drawing.Point(443, 58)
        Me.ChkCreditSale.Name = "ChkCreditSale"
        Me.ChkCreditSale.Size = New System.Drawing.Size(132, 22)
        Me.ChkCreditSale.TabIndex = 1
        Me.ChkCreditSale.Text = "مبيعات اجله"
        Me.ChkCreditSale.UseVisualStyleBackColor = False
        '
        'ChkCashSale
        '
        Me.ChkCashSale.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkCashSale.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.ChkCashSale.Location = New System.Drawing.Point(443, 30)
        Me.ChkCashSale.Name = "ChkCashSale"
        Me.ChkCashSale.Size = New System.Drawing.Size(132, 22)
        Me.ChkCashSale.TabIndex = 0
        Me.ChkCashSale.Text = "مبيعات نقدية"
        Me.ChkCashSale.UseVisualStyleBackColor = False
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.CmbSmanName2)
        Me.GRB2.Controls.Add(Me.TxtSmanNo2)
        Me.GRB2.Controls.Add(Me.RdSelect2)
        Me.GRB2.Controls.Add(Me.CmbSmanName)
        Me.GRB2.Controls.Add(Me.TxtSmanNo)
        Me.GRB2.Controls.Add(Me.RdSelect)
        Me.GRB2.Controls.Add(Me.RdAll)
        Me.GRB2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRB2.Location = New System.Drawing.Point(3, 103)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(599, 120)
        Me.GRB2.TabIndex = 2
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "اختـر المنــدوب"
        '
        'CmbSmanName2
        '
        Me.CmbSmanName2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbSmanName2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSmanName2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.CmbSmanName2.FormattingEnabled = True
        Me.CmbSmanName2.Location = New System.Drawing.Point(70, 90)
        Me.CmbSmanName2.Name = "CmbSmanName2"
        Me.CmbSmanName2.Size = New System.Drawing.Size(245, 24)
        Me.CmbSmanName2.TabIndex = 69
        '
        'TxtSmanNo2
        '
        Me.TxtSmanNo2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtSmanNo2.Location = New System.Drawing.Point(318, 90)
        Me.TxtSmanNo2.Name = "TxtSmanNo2"
        Me.TxtSmanNo2.Size = New System.Drawing.Size(86, 24)
        Me.TxtSmanNo2.TabIndex = 70
        '
        'RdSelect2
        '
        Me.RdSelect2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RdSelect2.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.RdSelect2.Location = New System.Drawing.Point(410, 90)
        Me.RdSelect2.Name = "RdSelect2"
        Me.RdSelect2.Size = New System.Drawing.Size(164, 22)
        Me.RdSelect2.TabIndex = 68
        Me.RdSelect2.TabStop = True
        Me.RdSelect2.Text = "اختر مندوب / 2"
        Me.RdSelect2.UseVisualStyleBackColor = False
        '
        'CmbSmanName
        '
        Me.CmbSmanName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbSmanName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSmanName.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.CmbSmanName.FormattingEnabled = True
        Me.CmbSmanName.Location = New System.Drawing.Point(70, 62)
        Me.CmbSmanName.Name = "CmbSmanName"
        Me.CmbSmanName.Size = New System.Drawing.Size(245, 24)
        Me.CmbSmanName.TabIndex = 66
        '
        'TxtSmanNo
        '
        Me.TxtSmanNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtSmanNo.Location = New System.Drawing.Point(318, 62)
        Me.TxtSmanNo.Name = "TxtSmanNo"
        Me.TxtSmanNo.Size = New System.Drawing.Size(86, 24)
        Me.TxtSmanNo.TabIndex = 67
        '
        'RdSelect
        '
        Me.RdSelect.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RdSelect.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.RdSelect.Location = New System.Drawing.Point(410, 62)
        Me.RdSelect.Name = "RdSelect"
        Me.RdSelect.Size = New System.Drawing.Size(164, 22)
        Me.RdSelect.TabIndex = 1
        Me.RdSelect.TabStop = True
        Me.RdSelect.Text = "اختر مندوب"
        Me.RdSelect.UseVisualStyleBackColor = False
        '
        'RdAll
        '
        Me.RdAll.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RdAll.Font = New System.Drawing.Font("Tahoma", 9.5!)
        Me.RdAll.Location = New System.Drawing.Point(410, 35)
        Me.RdAll.Name = "RdAll"
        Me.RdAll.Size = New System.Drawing.Size(164, 22)
        Me.RdAll.TabIndex = 0
        Me.RdAll.TabStop = True
        Me.RdAll.Text = "جميع المناديب"
        Me.RdAll.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.MskTO)
        Me.GroupBox1.Controls.Add(Me.MskFROM)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.RdSelectTime)
        Me.GroupBox1.Controls.Add(Me.RdAllTime)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 230)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(599, 98)
        Me.GroupBox1.TabIndex = 69
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "اختـــر الفتـــرة"
        '
        'MskTO
        '
        Me.MskTO.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MskTO.Location = New System.Drawing.Point(71, 63)
        Me.MskTO.Mask = "00 /00 /0000"
        Me.MskTO.Name = "MskTO"
        Me.MskTO.Size = New System.Drawing.Size(123, 24)
        Me.MskTO.TabIndex = 7
        Me.MskTO.ValidatingType = GetType(Date)
        '
        'MskFROM
        '
        Me.MskFROM.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MskFROM.Location = New System.Drawing.Point(282, 62)
        Me.MskFROM.Mask = "00 /00 /0000"
        Me.MskFROM.Name = "MskFROM"
        Me.MskFROM.Size = New System.Drawing.Size(123, 24)
        Me.MskFROM.TabIndex = 6
        Me.MskFROM.ValidatingType = GetType(Date)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(218, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 14)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "الـــي"
        '
        'RdSelectTime
        '
        Me.RdSelectTime.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RdSelectTime.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.RdSelectTime.Location = New System.Drawing.Point(411, 62)
        Me.RdSelectTime.Name = "RdSelectTime"
        Me.RdSelectTime.Size = New System.Drawing.Size(164, 22)
        Me.RdSelectTime.TabIndex = 1
        Me.RdSelectTime.TabStop = True
        Me.RdSelectTime.Text = "اختر الفترة من"
        Me.RdSelectTime.UseVisualStyleBackColor = False
        '
        'RdAllTime
        '
        Me.RdAllTime.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RdAllTime.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.RdAllTime.Location = New System.Drawing.Point(411, 35)
        Me.RdAllTime.Name = "RdAllTime"
        Me.RdAllTime.Size = New System.Drawing.Size(164, 22)
        Me.RdAllTime.TabIndex = 0
        Me.RdAllTime.TabStop = True
        Me.RdAllTime.Text = "كامل الفترة"
        Me.RdAllTime.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "1482544701_Log Out.ico")
        Me.ImageList1.Images.SetKeyName(1, "Gakuseisean-Ivista-2-Misc-Database-3.ico")
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.ImageIndex = 0
        Me.BtnExit.ImageList = Me.ImageList1
        Me.BtnExit.Location = New System.Drawing.Point(3, 334)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(108, 33)
        Me.BtnExit.TabIndex = 206
        Me.BtnExit.TabStop = False
        Me.BtnExit.Text = "خــروج"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnExe
        '
        Me.BtnExe.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnExe.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExe.ImageIndex = 1
        Me.BtnExe.ImageList = Me.ImageList1
        Me.BtnExe.Location = New System.Drawing.Point(131, 334)
        Me.BtnExe.Name = "BtnExe"
        Me.BtnExe.Size = New System.Drawing.Size(165, 33)
        Me.BtnExe.TabIndex = 205
        Me.BtnExe.TabStop = False
        Me.BtnExe.Text = "تنفيذ"
        Me.BtnExe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExe.UseVisualStyleBackColor = False
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(302, 339)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(300, 24)
        Me.Prg1.TabIndex = 207
        '
        'TxtSqlCond
        '
        Me.TxtSqlCond.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtSqlCond.Location = New System.Drawing.Point(3, 21)
        Me.TxtSqlCond.Name = "TxtSqlCond"
        Me.TxtSqlCond.Size = New System.Drawing.Size(32, 24)
        Me.TxtSqlCond.TabIndex = 294
        Me.TxtSqlCond.Visible = False
        '
        'Form87
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 372)
        Me.Controls.Add(Me.Prg1)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnExe)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GRB1)
        Me.Name = "Form87"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form87"
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkCreditSale As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCashSale As System.Windows.Forms.CheckBox
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents RdAll As System.Windows.Forms.RadioButton
    Friend WithEvents RdSelect As System.Windows.Forms.RadioButton
    Friend WithEvents CmbSmanName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtSmanNo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RdSelectTime As System.Windows.Forms.RadioButton
    Friend WithEvents RdAllTime As System.Windows.Forms.RadioButton
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnExe As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents MskTO As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MskFROM As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbSmanName2 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtSmanNo2 As System.Windows.Forms.TextBox
    Friend WithEvents RdSelect2 As System.Windows.Forms.RadioButton
    Friend WithEvents ChkRcptCplx As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRcptNrml As System.Windows.Forms.CheckBox
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ChkCond As System.Windows.Forms.CheckBox
    Friend WithEvents BtnCond As System.Windows.Forms.Button
    Friend WithEvents TxtSqlCond As System.Windows.Forms.TextBox
End Class
