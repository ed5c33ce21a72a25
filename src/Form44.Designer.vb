<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form44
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
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.RDALL = New System.Windows.Forms.RadioButton()
        Me.RdInd = New System.Windows.Forms.RadioButton()
        Me.TxtItmNo = New System.Windows.Forms.TextBox()
        Me.CombItmname = New System.Windows.Forms.ComboBox()
        Me.BtnItmSearch = New System.Windows.Forms.Button()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.BtnExe = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GRB1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.RDALL)
        Me.GRB1.Controls.Add(Me.RdInd)
        Me.GRB1.Controls.Add(Me.TxtItmNo)
        Me.GRB1.Controls.Add(Me.CombItmname)
        Me.GRB1.Controls.Add(Me.BtnItmSearch)
        Me.GRB1.Location = New System.Drawing.Point(15, 10)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(440, 100)
        Me.GRB1.TabIndex = 0
        Me.GRB1.Text = "الاصناف"
        '
        'RDALL
        '
        Me.RDALL.Location = New System.Drawing.Point(300, 20)
        Me.RDALL.Name = "RDALL"
        Me.RDALL.Size = New System.Drawing.Size(130, 22)
        Me.RDALL.TabIndex = 1
        Me.RDALL.UseVisualStyleBackColor = True
        Me.RDALL.Text = "كل الاصناف"
        '
        'RdInd
        '
        Me.RdInd.Location = New System.Drawing.Point(300, 55)
        Me.RdInd.Name = "RdInd"
        Me.RdInd.Size = New System.Drawing.Size(130, 22)
        Me.RdInd.TabIndex = 2
        Me.RdInd.UseVisualStyleBackColor = True
        Me.RdInd.Text = "صنف"
        '
        'TxtItmNo
        '
        Me.TxtItmNo.Location = New System.Drawing.Point(200, 55)
        Me.TxtItmNo.Name = "TxtItmNo"
        Me.TxtItmNo.Size = New System.Drawing.Size(90, 22)
        Me.TxtItmNo.TabIndex = 3
        '
        'CombItmname
        '
        Me.CombItmname.Location = New System.Drawing.Point(50, 55)
        Me.CombItmname.Name = "CombItmname"
        Me.CombItmname.Size = New System.Drawing.Size(145, 21)
        Me.CombItmname.TabIndex = 4
        Me.CombItmname.FormattingEnabled = True
        '
        'BtnItmSearch
        '
        Me.BtnItmSearch.Location = New System.Drawing.Point(8, 54)
        Me.BtnItmSearch.Name = "BtnItmSearch"
        Me.BtnItmSearch.Size = New System.Drawing.Size(38, 24)
        Me.BtnItmSearch.TabIndex = 5
        Me.BtnItmSearch.UseVisualStyleBackColor = True
        Me.BtnItmSearch.Text = "..."
        '
        'LblInfo
        '
        Me.LblInfo.Location = New System.Drawing.Point(15, 120)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(440, 40)
        Me.LblInfo.TabIndex = 6
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(15, 165)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(440, 18)
        Me.Prg1.TabIndex = 7
        '
        'BtnExe
        '
        Me.BtnExe.Location = New System.Drawing.Point(250, 195)
        Me.BtnExe.Name = "BtnExe"
        Me.BtnExe.Size = New System.Drawing.Size(100, 34)
        Me.BtnExe.TabIndex = 8
        Me.BtnExe.UseVisualStyleBackColor = True
        Me.BtnExe.Text = "تنفيذ"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(130, 195)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 34)
        Me.BtnExit.TabIndex = 9
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Text = "خروج"
        '
        'Form44
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 260)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.Prg1)
        Me.Controls.Add(Me.BtnExe)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "Form44"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "صيانة قواعد البيانات"
        Me.GRB1.ResumeLayout(False)
        Me.GRB1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents RDALL As System.Windows.Forms.RadioButton
    Friend WithEvents RdInd As System.Windows.Forms.RadioButton
    Friend WithEvents TxtItmNo As System.Windows.Forms.TextBox
    Friend WithEvents CombItmname As System.Windows.Forms.ComboBox
    Friend WithEvents BtnItmSearch As System.Windows.Forms.Button
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnExe As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
