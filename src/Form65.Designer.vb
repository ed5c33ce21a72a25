<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form65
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
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.TxtItmNo = New System.Windows.Forms.TextBox()
        Me.CombItmname = New System.Windows.Forms.ComboBox()
        Me.BtnItmSearch = New System.Windows.Forms.Button()
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.RDALL = New System.Windows.Forms.RadioButton()
        Me.RdInd = New System.Windows.Forms.RadioButton()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.MskFrom = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.MskTo = New System.Windows.Forms.MaskedTextBox()
        Me.ChkAllLocs = New System.Windows.Forms.CheckBox()
        Me.GRB3 = New System.Windows.Forms.GroupBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GRB1.SuspendLayout()
        Me.GRB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.Lbl1)
        Me.GRB1.Controls.Add(Me.TxtItmNo)
        Me.GRB1.Controls.Add(Me.CombItmname)
        Me.GRB1.Controls.Add(Me.BtnItmSearch)
        Me.GRB1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB1.Location = New System.Drawing.Point(8, 4)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(520, 56)
        Me.GRB1.TabIndex = 0
        Me.GRB1.TabStop = False
        Me.GRB1.Text = "الصنف"
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(440, 24)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(72, 18)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.Text = "رقم الصنف"
        '
        'TxtItmNo
        '
        Me.TxtItmNo.Location = New System.Drawing.Point(340, 21)
        Me.TxtItmNo.Name = "TxtItmNo"
        Me.TxtItmNo.Size = New System.Drawing.Size(96, 22)
        Me.TxtItmNo.TabIndex = 1
        '
        'CombItmname
        '
        Me.CombItmname.FormattingEnabled = True
        Me.CombItmname.Location = New System.Drawing.Point(44, 21)
        Me.CombItmname.Name = "CombItmname"
        Me.CombItmname.Size = New System.Drawing.Size(290, 22)
        Me.CombItmname.TabIndex = 2
        '
        'BtnItmSearch
        '
        Me.BtnItmSearch.Location = New System.Drawing.Point(8, 20)
        Me.BtnItmSearch.Name = "BtnItmSearch"
        Me.BtnItmSearch.Size = New System.Drawing.Size(32, 24)
        Me.BtnItmSearch.TabIndex = 3
        Me.BtnItmSearch.TabStop = False
        Me.BtnItmSearch.Text = "..."
        Me.BtnItmSearch.UseVisualStyleBackColor = True
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.RDALL)
        Me.GRB2.Controls.Add(Me.RdInd)
        Me.GRB2.Controls.Add(Me.Lbl2)
        Me.GRB2.Controls.Add(Me.MskFrom)
        Me.GRB2.Controls.Add(Me.Lbl3)
        Me.GRB2.Controls.Add(Me.MskTo)
        Me.GRB2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB2.Location = New System.Drawing.Point(8, 64)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.Size = New System.Drawing.Size(520, 80)
        Me.GRB2.TabIndex = 1
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "الفترة"
        '
        'RDALL
        '
        Me.RDALL.Checked = True
        Me.RDALL.Location = New System.Drawing.Point(380, 20)
        Me.RDALL.Name = "RDALL"
        Me.RDALL.Size = New System.Drawing.Size(130, 20)
        Me.RDALL.TabIndex = 0
        Me.RDALL.TabStop = True
        Me.RDALL.Text = "كامل الفترة"
        '
        'RdInd
        '
        Me.RdInd.Location = New System.Drawing.Point(380, 48)
        Me.RdInd.Name = "RdInd"
        Me.RdInd.Size = New System.Drawing.Size(130, 20)
        Me.RdInd.TabIndex = 1
        Me.RdInd.Text = "فترة محددة"
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(322, 50)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(40, 18)
        Me.Lbl2.TabIndex = 2
        Me.Lbl2.Text = "من"
        '
        'MskFrom
        '
        Me.MskFrom.Enabled = False
        Me.MskFrom.Location = New System.Drawing.Point(226, 47)
        Me.MskFrom.Mask = "00/00/0000"
        Me.MskFrom.Name = "MskFrom"
        Me.MskFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskFrom.Size = New System.Drawing.Size(90, 22)
        Me.MskFrom.TabIndex = 3
        Me.MskFrom.ValidatingType = GetType(Date)
        '
        'Lbl3
        '
        Me.Lbl3.Location = New System.Drawing.Point(166, 50)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(40, 18)
        Me.Lbl3.TabIndex = 4
        Me.Lbl3.Text = "الي"
        '
        'MskTo
        '
        Me.MskTo.Enabled = False
        Me.MskTo.Location = New System.Drawing.Point(70, 47)
        Me.MskTo.Mask = "00/00/0000"
        Me.MskTo.Name = "MskTo"
        Me.MskTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MskTo.Size = New System.Drawing.Size(90, 22)
        Me.MskTo.TabIndex = 5
        Me.MskTo.ValidatingType = GetType(Date)
        '
        'ChkAllLocs
        '
        Me.ChkAllLocs.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ChkAllLocs.Location = New System.Drawing.Point(8, 150)
        Me.ChkAllLocs.Name = "ChkAllLocs"
        Me.ChkAllLocs.Size = New System.Drawing.Size(520, 20)
        Me.ChkAllLocs.TabIndex = 2
        Me.ChkAllLocs.Text = "كل المستودعات والمعارض"
        '
        'GRB3
        '
        Me.GRB3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.GRB3.Location = New System.Drawing.Point(8, 172)
        Me.GRB3.Name = "GRB3"
        Me.GRB3.Size = New System.Drawing.Size(520, 168)
        Me.GRB3.TabIndex = 3
        Me.GRB3.TabStop = False
        Me.GRB3.Text = "المستودعات والمعارض"
        '
        'BtnShow
        '
        Me.BtnShow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnShow.Location = New System.Drawing.Point(348, 348)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(180, 30)
        Me.BtnShow.TabIndex = 7
        Me.BtnShow.Text = "عرض الحركة"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit.Location = New System.Drawing.Point(8, 348)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(120, 30)
        Me.BtnExit.TabIndex = 8
        Me.BtnExit.Text = "خـــروج"
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'Form65
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 386)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.GRB2)
        Me.Controls.Add(Me.ChkAllLocs)
        Me.Controls.Add(Me.GRB3)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.BtnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form65"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "كشف الحركة لصنف"
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents TxtItmNo As System.Windows.Forms.TextBox
    Friend WithEvents CombItmname As System.Windows.Forms.ComboBox
    Friend WithEvents BtnItmSearch As System.Windows.Forms.Button
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents RDALL As System.Windows.Forms.RadioButton
    Friend WithEvents RdInd As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents MskFrom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents MskTo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ChkAllLocs As System.Windows.Forms.CheckBox
    Friend WithEvents GRB3 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
