<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form80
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form80))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkSAll = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GRB2 = New System.Windows.Forms.Panel()
        Me.ChkReCredit = New System.Windows.Forms.CheckBox()
        Me.ChkReCash = New System.Windows.Forms.CheckBox()
        Me.ChkCreditSales = New System.Windows.Forms.CheckBox()
        Me.ChkCashSales = New System.Windows.Forms.CheckBox()
        Me.MskTo = New System.Windows.Forms.MaskedTextBox()
        Me.LblTo = New System.Windows.Forms.Label()
        Me.MskFrom = New System.Windows.Forms.MaskedTextBox()
        Me.RdInd = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RdAll = New System.Windows.Forms.RadioButton()
        Me.GRB3 = New System.Windows.Forms.Panel()
        Me.ChkPurReCr = New System.Windows.Forms.CheckBox()
        Me.ChkPurReCa = New System.Windows.Forms.CheckBox()
        Me.ChkPurCr = New System.Windows.Forms.CheckBox()
        Me.ChkPurCa = New System.Windows.Forms.CheckBox()
        Me.BtnSaleExe = New System.Windows.Forms.Button()
        Me.BtnPurExe = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnAccSearch = New System.Windows.Forms.Button()
        Me.CmbCustName = New System.Windows.Forms.ComboBox()
        Me.TxtCustNo = New System.Windows.Forms.TextBox()
        Me.LblCashAco = New System.Windows.Forms.Label()
        Me.TxtSqlCond = New System.Windows.Forms.TextBox()
        Me.BtnCond = New System.Windows.Forms.Button()
        Me.ChkCond = New System.Windows.Forms.CheckBox()
        Me.GRB2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GRB3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(571, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(304, 22)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "اختــر السنــدات المطــلوبة"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ChkSAll
        '
        Me.ChkSAll.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.ChkSAll.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ChkSAll.Location = New System.Drawing.Point(578, 167)
        Me.ChkSAll.Name = "ChkSAll"
        Me.ChkSAll.Size = New System.Drawing.Size(304, 21)
        Me.ChkSAll.TabIndex = 23
        Me.ChkSAll.Text = "اختيــــار الجميـــع"
        Me.ChkSAll.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        '
        'GRB2
        '
        Me.GRB2.AutoScroll = True
        Me.GRB2.Controls.Add(Me.ChkReCredit)
        Me.GRB2.Controls.Add(Me.ChkReCash)
        Me.GRB2.Controls.Add(Me.ChkCreditSales)
        Me.GRB2.Controls.Add(Me.ChkCashSales)
        Me.GRB2.Location = New System.Drawing.Point(578, 29)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(304, 132)
        Me.GRB2.TabIndex = 22
        '
        'ChkReCredit
        '
        Me.ChkReCredit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ChkReCredit.Location = New System.Drawing.Point(90, 103)
        Me.ChkReCredit.Name = "ChkReCredit"
        Me.ChkReCredit.Size = New System.Drawing.Size(207, 22)
        Me.ChkReCredit.TabIndex = 28
        Me.ChkReCredit.Text = "مرتجع مبيعات اجل"
        Me.ChkReCredit.UseVisualStyleBackColor = True
        '
        'ChkReCash
        '
        Me.ChkReCash.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ChkReCash.Location = New System.Drawing.Point(90, 71)
        Me.ChkReCash.Name = "ChkReCash"
        Me.ChkReCash.Size = New System.Drawing.Size(207, 22)
        Me.ChkReCash.TabIndex = 27
        Me.ChkReCash.Text = "مرتجع مبعات نقدي"
        Me.ChkReCash.UseVisualStyleBackColor = True
        '
        'ChkCreditSales
        '
        Me.ChkCreditSales.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ChkCreditSales.Location = New System.Drawing.Point(90, 39)
        Me.ChkCreditSales.Name = "ChkCreditSales"
        Me.ChkCreditSales.Size = New System.Drawing.Size(207, 22)
        Me.ChkCreditSales.TabIndex = 26
        Me.ChkCreditSales.Text = "مبيعات اجله"
        Me.ChkCreditSales.UseVisualStyleBackColor = True
        '
        'ChkCashSales
        '
        Me.ChkCashSales.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ChkCashSales.Location = New System.Drawing.Point(90, 7)
        Me.ChkCashSales.Name = "ChkCashSales"
        Me.ChkCashSales.Size = New System.Drawing.Size(207, 22)
        Me.ChkCashSales.TabIndex = 25
        Me.ChkCashSales.Text = "مبيعات نقدية"
        Me.ChkCashSales.UseVisualStyleBackColor = True
        '
        'MskTo
        '
        Me.MskTo.Location = New System.Drawing.Point(80, 51)
        Me.MskTo.Mask = "00 /00 /0000"
        Me.MskTo.Name = "MskTo"
        Me.MskTo.Size = New System.Drawing.Size(135, 23)
        Me.MskTo.TabIndex = 4
        Me.MskTo.ValidatingType = GetType(Date)
        '
        'LblTo
        '
        Me.LblTo.AutoSize = True
        Me.LblTo.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.LblTo.Location = New System.Drawing.Point(221, 47)
        Me.LblTo.Name = "LblTo"
        Me.LblTo.Size = New System.Drawing.Size(31, 18)
        Me.LblTo.TabIndex = 3
        Me.LblTo.Text = "الي"
        '
        'MskFrom
        '
        Me.MskFrom.Location = New System.Drawing.Point(263, 51)
        Me.MskFrom.Mask = "00 /00 /0000"
        Me.MskFrom.Name = "MskFrom"
        Me.MskFrom.Size = New System.Drawing.Size(135, 23)
        Me.MskFrom.TabIndex = 2
        Me.MskFrom.ValidatingType = GetType(Date)
        '
        'RdInd
        '
        Me.RdInd.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdInd.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.RdInd.Location = New System.Drawing.Point(402, 52)
        Me.RdInd.Name = "RdInd"
        Me.RdInd.Size = New System.Drawing.Size(114, 22)
        Me.RdInd.TabIndex = 1
        Me.RdInd.TabStop = True
        Me.RdInd.Text = "فترة جزئية من "
        Me.RdInd.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtSqlCond)
        Me.GroupBox1.Controls.Add(Me.BtnCond)
        Me.GroupBox1.Controls.Add(Me.ChkCond)
        Me.GroupBox1.Controls.Add(Me.MskTo)
        Me.GroupBox1.Controls.Add(Me.LblTo)
        Me.GroupBox1.Controls.Add(Me.MskFrom)
        Me.GroupBox1.Controls.Add(Me.RdInd)
        Me.GroupBox1.Controls.Add(Me.RdAll)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 83)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(524, 80)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "اختر الفترة الزمنية "
        '
        'RdAll
        '
        Me.RdAll.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.RdAll.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.RdAll.Location = New System.Drawing.Point(310, 25)
        Me.RdAll.Name = "RdAll"
        Me.RdAll.Size = New System.Drawing.Size(206, 22)
        Me.RdAll.TabIndex = 0
        Me.RdAll.TabStop = True
        Me.RdAll.Text = "كامل الفترة "
        Me.RdAll.UseVisualStyleBackColor = False
        '
        'GRB3
        '
        Me.GRB3.AutoScroll = True
        Me.GRB3.Controls.Add(Me.ChkPurReCr)
        Me.GRB3.Controls.Add(Me.ChkPurReCa)
        Me.GRB3.Controls.Add(Me.ChkPurCr)
        Me.GRB3.Controls.Add(Me.ChkPurCa)
        Me.GRB3.Location = New System.Drawing.Point(571, 31)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.Size = New System.Drawing.Size(304, 132)
        Me.GRB3.TabIndex = 29
        '
        'ChkPurReCr
        '
        Me.ChkPurReCr.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ChkPurReCr.Location = New System.Drawing.Point(90, 103)
        Me.ChkPurReCr.Name = "ChkPurReCr"
        Me.ChkPurReCr.Size = New System.Drawing.Size(207, 22)
        Me.ChkPurReCr.TabIndex = 28
        Me.ChkPurReCr.Text = "مرتجع مشتريات اجل"
        Me.ChkPurReCr.UseVisualStyleBackColor = True
        '
        'ChkPurReCa
        '
        Me.ChkPurReCa.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ChkPurReCa.Location = New System.Drawing.Point(90, 71)
        Me.ChkPurReCa.Name = "ChkPurReCa"
        Me.ChkPurReCa.Size = New System.Drawing.Size(207, 22)
        Me.ChkPurReCa.TabIndex = 27
        Me.ChkPurReCa.Text = "مرتجع مشتريات نقدي"
        Me.ChkPurReCa.UseVisualStyleBackColor = True
        '
        'ChkPurCr
        '
        Me.ChkPurCr.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ChkPurCr.Location = New System.Drawing.Point(90, 39)
        Me.ChkPurCr.Name = "ChkPurCr"
        Me.ChkPurCr.Size = New System.Drawing.Size(207, 22)
        Me.ChkPurCr.TabIndex = 26
        Me.ChkPurCr.Text = "مشتريات اجله "
        Me.ChkPurCr.UseVisualStyleBackColor = True
        '
        'ChkPurCa
        '
        Me.ChkPurCa.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ChkPurCa.Location = New System.Drawing.Point(90, 7)
        Me.ChkPurCa.Name = "ChkPurCa"
        Me.ChkPurCa.Size = New System.Drawing.Size(207, 22)
        Me.ChkPurCa.TabIndex = 25
        Me.ChkPurCa.Text = "مشتريات نقدية "
        Me.ChkPurCa.UseVisualStyleBackColor = True
        '
        'BtnSaleExe
        '
        Me.BtnSaleExe.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnSaleExe.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnSaleExe.Image = CType(resources.GetObject("BtnSaleExe.Image"), System.Drawing.Image)
        Me.BtnSaleExe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSaleExe.Location = New System.Drawing.Point(127, 211)
        Me.BtnSaleExe.Name = "BtnSaleExe"
        Me.BtnSaleExe.Size = New System.Drawing.Size(124, 35)
        Me.BtnSaleExe.TabIndex = 30
        Me.BtnSaleExe.Text = "مـوافق"
        Me.BtnSaleExe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSaleExe.UseVisualStyleBackColor = False
        '
        'BtnPurExe
        '
        Me.BtnPurExe.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnPurExe.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BtnPurExe.Image = CType(resources.GetObject("BtnPurExe.Image"), System.Drawing.Image)
        Me.BtnPurExe.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPurExe.Location = New System.Drawing.Point(127, 175)
        Me.BtnPurExe.Name = "BtnPurExe"
        Me.BtnPurExe.Size = New System.Drawing.Size(124, 35)
        Me.BtnPurExe.TabIndex = 31
        Me.BtnPurExe.Text = "مـوافق"
        Me.BtnPurExe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPurExe.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExit.Location = New System.Drawing.Point(7, 211)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(109, 35)
        Me.BtnExit.TabIndex = 32
        Me.BtnExit.Text = "الغاء الامر"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(257, 222)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(528, 24)
        Me.Prg1.TabIndex = 33
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnAccSearch)
        Me.GroupBox2.Controls.Add(Me.CmbCustName)
        Me.GroupBox2.Controls.Add(Me.TxtCustNo)
        Me.GroupBox2.Controls.Add(Me.LblCashAco)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(524, 75)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        '
        'BtnAccSearch
        '
        Me.BtnAccSearch.BackgroundImage = CType(resources.GetObject("BtnAccSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnAccSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAccSearch.ImageIndex = 5
        Me.BtnAccSearch.Location = New System.Drawing.Point(2, 10)
        Me.BtnAccSearch.Name = "BtnAccSearch"
        Me.BtnAccSearch.Size = New System.Drawing.Size(48, 34)
        Me.BtnAccSearch.TabIndex = 116
        Me.BtnAccSearch.TabStop = False
        Me.BtnAccSearch.UseVisualStyleBackColor = True
        '
        'CmbCustName
        '
        Me.CmbCustName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CmbCustName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCustName.Enabled = False
        Me.CmbCustName.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.CmbCustName.FormattingEnabled = True
        Me.CmbCustName.Location = New System.Drawing.Point(177, 15)
        Me.CmbCustName.Name = "CmbCustName"
        Me.CmbCustName.Size = New System.Drawing.Size(240, 24)
        Me.CmbCustName.TabIndex = 113
        '
        'TxtCustNo
        '
        Me.TxtCustNo.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCustNo.Location = New System.Drawing.Point(53, 15)
        Me.TxtCustNo.Name = "TxtCustNo"
        Me.TxtCustNo.ReadOnly = True
        Me.TxtCustNo.Size = New System.Drawing.Size(121, 24)
        Me.TxtCustNo.TabIndex = 114
        '
        'LblCashAco
        '
        Me.LblCashAco.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblCashAco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCashAco.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LblCashAco.Location = New System.Drawing.Point(420, 15)
        Me.LblCashAco.Margin = New System.Windows.Forms.Padding(0, 0, 60, 0)
        Me.LblCashAco.Name = "LblCashAco"
        Me.LblCashAco.Size = New System.Drawing.Size(100, 25)
        Me.LblCashAco.TabIndex = 115
        Me.LblCashAco.Text = "اختر الحساب"
        Me.LblCashAco.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSqlCond
        '
        Me.TxtSqlCond.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtSqlCond.Location = New System.Drawing.Point(137, 17)
        Me.TxtSqlCond.Name = "TxtSqlCond"
        Me.TxtSqlCond.Size = New System.Drawing.Size(32, 24)
        Me.TxtSqlCond.TabIndex = 307
        Me.TxtSqlCond.Visible = False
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
        Me.BtnCond.Location = New System.Drawing.Point(2, 11)
        Me.BtnCond.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnCond.Name = "BtnCond"
        Me.BtnCond.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BtnCond.Size = New System.Drawing.Size(32, 33)
        Me.BtnCond.TabIndex = 306
        Me.BtnCond.Tag = ""
        Me.BtnCond.UseVisualStyleBackColor = False
        '
        'ChkCond
        '
        Me.ChkCond.AutoSize = True
        Me.ChkCond.Location = New System.Drawing.Point(33, 19)
        Me.ChkCond.Name = "ChkCond"
        Me.ChkCond.Size = New System.Drawing.Size(101, 20)
        Me.ChkCond.TabIndex = 305
        Me.ChkCond.Text = "شروط اضافية "
        Me.ChkCond.UseVisualStyleBackColor = True
        '
        'Form80
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(885, 256)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Prg1)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnPurExe)
        Me.Controls.Add(Me.BtnSaleExe)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChkSAll)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form80"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form80"
        Me.GRB2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GRB3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkSAll As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GRB2 As System.Windows.Forms.Panel
    Friend WithEvents MskTo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblTo As System.Windows.Forms.Label
    Friend WithEvents MskFrom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents RdInd As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RdAll As System.Windows.Forms.RadioButton
    Friend WithEvents ChkReCredit As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReCash As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCreditSales As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCashSales As System.Windows.Forms.CheckBox
    Friend WithEvents GRB3 As System.Windows.Forms.Panel
    Friend WithEvents ChkPurReCr As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPurReCa As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPurCr As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPurCa As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSaleExe As System.Windows.Forms.Button
    Friend WithEvents BtnPurExe As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnAccSearch As System.Windows.Forms.Button
    Friend WithEvents CmbCustName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents LblCashAco As System.Windows.Forms.Label
    Friend WithEvents TxtSqlCond As System.Windows.Forms.TextBox
    Friend WithEvents BtnCond As System.Windows.Forms.Button
    Friend WithEvents ChkCond As System.Windows.Forms.CheckBox
End Class
