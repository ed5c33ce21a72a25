<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form32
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
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Txtaccno = New System.Windows.Forms.TextBox()
        Me.Combaccname = New System.Windows.Forms.ComboBox()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RdAll = New System.Windows.Forms.RadioButton()
        Me.RdInd = New System.Windows.Forms.RadioButton()
        Me.MskFROM = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.MskTO = New System.Windows.Forms.MaskedTextBox()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.BtnExe = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(360, 18)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(100, 20)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.Text = "مركز التكلفة"
        '
        'Txtaccno
        '
        Me.Txtaccno.Location = New System.Drawing.Point(270, 15)
        Me.Txtaccno.Name = "Txtaccno"
        Me.Txtaccno.Size = New System.Drawing.Size(80, 22)
        Me.Txtaccno.TabIndex = 1
        Me.Txtaccno.ReadOnly = True
        '
        'Combaccname
        '
        Me.Combaccname.Location = New System.Drawing.Point(60, 15)
        Me.Combaccname.Name = "Combaccname"
        Me.Combaccname.Size = New System.Drawing.Size(205, 21)
        Me.Combaccname.TabIndex = 2
        Me.Combaccname.FormattingEnabled = True
        '
        'BtnSearch
        '
        Me.BtnSearch.Location = New System.Drawing.Point(15, 14)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(40, 24)
        Me.BtnSearch.TabIndex = 3
        Me.BtnSearch.UseVisualStyleBackColor = True
        Me.BtnSearch.Text = "..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RdAll)
        Me.GroupBox1.Controls.Add(Me.RdInd)
        Me.GroupBox1.Controls.Add(Me.MskFROM)
        Me.GroupBox1.Controls.Add(Me.Lbl2)
        Me.GroupBox1.Controls.Add(Me.MskTO)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(440, 90)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.Text = "الفترة"
        '
        'RdAll
        '
        Me.RdAll.Location = New System.Drawing.Point(300, 20)
        Me.RdAll.Name = "RdAll"
        Me.RdAll.Size = New System.Drawing.Size(130, 22)
        Me.RdAll.TabIndex = 5
        Me.RdAll.UseVisualStyleBackColor = True
        Me.RdAll.Text = "كامل الفترة"
        '
        'RdInd
        '
        Me.RdInd.Location = New System.Drawing.Point(300, 52)
        Me.RdInd.Name = "RdInd"
        Me.RdInd.Size = New System.Drawing.Size(130, 22)
        Me.RdInd.TabIndex = 6
        Me.RdInd.UseVisualStyleBackColor = True
        Me.RdInd.Text = "الفترة من"
        '
        'MskFROM
        '
        Me.MskFROM.Location = New System.Drawing.Point(190, 50)
        Me.MskFROM.Name = "MskFROM"
        Me.MskFROM.Size = New System.Drawing.Size(100, 22)
        Me.MskFROM.TabIndex = 7
        Me.MskFROM.Mask = "00/00/0000"
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(140, 53)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(40, 20)
        Me.Lbl2.TabIndex = 8
        Me.Lbl2.Text = "الي"
        '
        'MskTO
        '
        Me.MskTO.Location = New System.Drawing.Point(30, 50)
        Me.MskTO.Name = "MskTO"
        Me.MskTO.Size = New System.Drawing.Size(100, 22)
        Me.MskTO.TabIndex = 9
        Me.MskTO.Mask = "00/00/0000"
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(15, 150)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(440, 18)
        Me.Prg1.TabIndex = 10
        '
        'BtnExe
        '
        Me.BtnExe.Location = New System.Drawing.Point(250, 185)
        Me.BtnExe.Name = "BtnExe"
        Me.BtnExe.Size = New System.Drawing.Size(100, 34)
        Me.BtnExe.TabIndex = 11
        Me.BtnExe.UseVisualStyleBackColor = True
        Me.BtnExe.Text = "تنفيذ"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(130, 185)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 34)
        Me.BtnExit.TabIndex = 12
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Text = "خروج"
        '
        'Form32
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 260)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Txtaccno)
        Me.Controls.Add(Me.Combaccname)
        Me.Controls.Add(Me.BtnSearch)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Prg1)
        Me.Controls.Add(Me.BtnExe)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "Form32"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "كشف حساب  مركز تكلفة"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Txtaccno As System.Windows.Forms.TextBox
    Friend WithEvents Combaccname As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RdAll As System.Windows.Forms.RadioButton
    Friend WithEvents RdInd As System.Windows.Forms.RadioButton
    Friend WithEvents MskFROM As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents MskTO As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnExe As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
