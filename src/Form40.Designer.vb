<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form40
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form40))
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnNew = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.RadioButton()
        Me.BtnDelete = New System.Windows.Forms.RadioButton()
        Me.BtnReview = New System.Windows.Forms.RadioButton()
        Me.BtnSave = New System.Windows.Forms.RadioButton()
        Me.BtnExit = New System.Windows.Forms.RadioButton()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.CombNo = New System.Windows.Forms.ComboBox()
        Me.Txtpwd = New System.Windows.Forms.TextBox()
        Me.TxtUsername = New System.Windows.Forms.TextBox()
        Me.Txtno = New System.Windows.Forms.TextBox()
        Me.Lblpwd = New System.Windows.Forms.Label()
        Me.LblUsername = New System.Windows.Forms.Label()
        Me.LblUserNo = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TxtMobile = New System.Windows.Forms.TextBox()
        Me.TxtEmail = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.FLP1.SuspendLayout()
        Me.GRB1.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'FLP1
        '
        Me.FLP1.BackColor = System.Drawing.Color.LightBlue
        Me.FLP1.Controls.Add(Me.BtnNew)
        Me.FLP1.Controls.Add(Me.BtnEdit)
        Me.FLP1.Controls.Add(Me.BtnDelete)
        Me.FLP1.Controls.Add(Me.BtnReview)
        Me.FLP1.Controls.Add(Me.BtnSave)
        Me.FLP1.Controls.Add(Me.BtnExit)
        Me.FLP1.Location = New System.Drawing.Point(3, 2)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLP1.Size = New System.Drawing.Size(700, 45)
        Me.FLP1.TabIndex = 92
        '
        'BtnNew
        '
        Me.BtnNew.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnNew.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNew.Location = New System.Drawing.Point(588, 3)
        Me.BtnNew.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(109, 40)
        Me.BtnNew.TabIndex = 90
        Me.BtnNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnEdit
        '
        Me.BtnEdit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnEdit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEdit.Location = New System.Drawing.Point(474, 3)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(114, 40)
        Me.BtnEdit.TabIndex = 84
        Me.BtnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnDelete.AutoCheck = False
        Me.BtnDelete.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.Image = CType(resources.GetObject("BtnDelete.Image"), System.Drawing.Image)
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDelete.Location = New System.Drawing.Point(360, 3)
        Me.BtnDelete.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(114, 40)
        Me.BtnDelete.TabIndex = 85
        Me.BtnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'BtnReview
        '
        Me.BtnReview.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnReview.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReview.Image = CType(resources.GetObject("BtnReview.Image"), System.Drawing.Image)
        Me.BtnReview.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnReview.Location = New System.Drawing.Point(246, 3)
        Me.BtnReview.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnReview.Name = "BtnReview"
        Me.BtnReview.Size = New System.Drawing.Size(114, 40)
        Me.BtnReview.TabIndex = 86
        Me.BtnReview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnReview.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(132, 3)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(114, 40)
        Me.BtnSave.TabIndex = 87
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnExit.AutoCheck = False
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExit.Location = New System.Drawing.Point(18, 3)
        Me.BtnExit.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(114, 40)
        Me.BtnExit.TabIndex = 91
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.CombNo)
        Me.GRB1.Controls.Add(Me.Txtpwd)
        Me.GRB1.Controls.Add(Me.TxtUsername)
        Me.GRB1.Controls.Add(Me.Txtno)
        Me.GRB1.Controls.Add(Me.Lblpwd)
        Me.GRB1.Controls.Add(Me.LblUsername)
        Me.GRB1.Controls.Add(Me.LblUserNo)
        Me.GRB1.Controls.Add(Me.ProgressBar1)
        Me.GRB1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GRB1.Location = New System.Drawing.Point(356, 52)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB1.Size = New System.Drawing.Size(345, 130)
        Me.GRB1.TabIndex = 93
        Me.GRB1.TabStop = False
        Me.GRB1.Text = "بيانات المستخدم"
        '
        'CombNo
        '
        Me.CombNo.FormattingEnabled = True
        Me.CombNo.Location = New System.Drawing.Point(25, 31)
        Me.CombNo.Name = "CombNo"
        Me.CombNo.Size = New System.Drawing.Size(203, 24)
        Me.CombNo.TabIndex = 91
        '
        'Txtpwd
        '
        Me.Txtpwd.BackColor = System.Drawing.Color.White
        Me.Txtpwd.Location = New System.Drawing.Point(11, 83)
        Me.Txtpwd.Name = "Txtpwd"
        Me.Txtpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Txtpwd.Size = New System.Drawing.Size(217, 24)
        Me.Txtpwd.TabIndex = 90
        '
        'TxtUsername
        '
        Me.TxtUsername.BackColor = System.Drawing.Color.White
        Me.TxtUsername.Location = New System.Drawing.Point(11, 57)
        Me.TxtUsername.Name = "TxtUsername"
        Me.TxtUsername.Size = New System.Drawing.Size(217, 24)
        Me.TxtUsername.TabIndex = 86
        '
        'Txtno
        '
        Me.Txtno.BackColor = System.Drawing.Color.White
        Me.Txtno.Location = New System.Drawing.Point(10, 31)
        Me.Txtno.Name = "Txtno"
        Me.Txtno.Size = New System.Drawing.Size(218, 24)
        Me.Txtno.TabIndex = 85
        '
        'Lblpwd
        '
        Me.Lblpwd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblpwd.Location = New System.Drawing.Point(231, 84)
        Me.Lblpwd.Name = "Lblpwd"
        Me.Lblpwd.Size = New System.Drawing.Size(100, 24)
        Me.Lblpwd.TabIndex = 89
        '
        'LblUsername
        '
        Me.LblUsername.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblUsername.Location = New System.Drawing.Point(231, 57)
        Me.LblUsername.Name = "LblUsername"
        Me.LblUsername.Size = New System.Drawing.Size(100, 24)
        Me.LblUsername.TabIndex = 88
        '
        'LblUserNo
        '
        Me.LblUserNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblUserNo.Location = New System.Drawing.Point(231, 31)
        Me.LblUserNo.Name = "LblUserNo"
        Me.LblUserNo.Size = New System.Drawing.Size(100, 24)
        Me.LblUserNo.TabIndex = 87
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 458)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(338, 12)
        Me.ProgressBar1.TabIndex = 84
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.TextBox1)
        Me.GRB2.Controls.Add(Me.TxtMobile)
        Me.GRB2.Controls.Add(Me.TxtEmail)
        Me.GRB2.Controls.Add(Me.Label1)
        Me.GRB2.Controls.Add(Me.Label2)
        Me.GRB2.Controls.Add(Me.Label3)
        Me.GRB2.Controls.Add(Me.ProgressBar2)
        Me.GRB2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GRB2.Location = New System.Drawing.Point(5, 53)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB2.Size = New System.Drawing.Size(345, 130)
        Me.GRB2.TabIndex = 94
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "بيانات التواصل"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(8, 83)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox1.Size = New System.Drawing.Size(217, 24)
        Me.TextBox1.TabIndex = 90
        '
        'TxtMobile
        '
        Me.TxtMobile.BackColor = System.Drawing.Color.White
        Me.TxtMobile.Location = New System.Drawing.Point(8, 57)
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Size = New System.Drawing.Size(217, 24)
        Me.TxtMobile.TabIndex = 86
        '
        'TxtEmail
        '
        Me.TxtEmail.BackColor = System.Drawing.Color.White
        Me.TxtEmail.Location = New System.Drawing.Point(8, 31)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(218, 24)
        Me.TxtEmail.TabIndex = 85
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(231, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 24)
        Me.Label1.TabIndex = 89
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(231, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 24)
        Me.Label2.TabIndex = 88
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(231, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 24)
        Me.Label3.TabIndex = 87
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(4, 458)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(338, 12)
        Me.ProgressBar2.TabIndex = 84
        '
        'Form40
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 190)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.FLP1)
        Me.Name = "Form40"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form40"
        Me.FLP1.ResumeLayout(False)
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnNew As System.Windows.Forms.RadioButton
    Friend WithEvents BtnEdit As System.Windows.Forms.RadioButton
    Friend WithEvents BtnDelete As System.Windows.Forms.RadioButton
    Friend WithEvents BtnReview As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSave As System.Windows.Forms.RadioButton
    Friend WithEvents BtnExit As System.Windows.Forms.RadioButton
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents CombNo As System.Windows.Forms.ComboBox
    Friend WithEvents Txtpwd As System.Windows.Forms.TextBox
    Friend WithEvents TxtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Txtno As System.Windows.Forms.TextBox
    Public WithEvents Lblpwd As System.Windows.Forms.Label
    Public WithEvents LblUsername As System.Windows.Forms.Label
    Public WithEvents LblUserNo As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtMobile As System.Windows.Forms.TextBox
    Friend WithEvents TxtEmail As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
End Class
