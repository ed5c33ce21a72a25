<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form37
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
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TxtNewNo = New System.Windows.Forms.TextBox()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.BtnExe = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(360, 18)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(100, 20)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.Text = "الحساب"
        '
        'Txtaccno
        '
        Me.Txtaccno.Location = New System.Drawing.Point(270, 15)
        Me.Txtaccno.Name = "Txtaccno"
        Me.Txtaccno.Size = New System.Drawing.Size(80, 22)
        Me.Txtaccno.TabIndex = 1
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
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(360, 55)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(100, 20)
        Me.Lbl2.TabIndex = 4
        Me.Lbl2.Text = "الرقم الجديد"
        '
        'TxtNewNo
        '
        Me.TxtNewNo.Location = New System.Drawing.Point(270, 52)
        Me.TxtNewNo.Name = "TxtNewNo"
        Me.TxtNewNo.Size = New System.Drawing.Size(80, 22)
        Me.TxtNewNo.TabIndex = 5
        '
        'LblInfo
        '
        Me.LblInfo.Location = New System.Drawing.Point(15, 90)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(440, 40)
        Me.LblInfo.TabIndex = 6
        '
        'BtnExe
        '
        Me.BtnExe.Location = New System.Drawing.Point(250, 140)
        Me.BtnExe.Name = "BtnExe"
        Me.BtnExe.Size = New System.Drawing.Size(100, 34)
        Me.BtnExe.TabIndex = 7
        Me.BtnExe.UseVisualStyleBackColor = True
        Me.BtnExe.Text = "تنفيذ"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(130, 140)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 34)
        Me.BtnExit.TabIndex = 8
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Text = "خروج"
        '
        'Form37
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 200)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Txtaccno)
        Me.Controls.Add(Me.Combaccname)
        Me.Controls.Add(Me.BtnSearch)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.TxtNewNo)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.BtnExe)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "Form37"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تبديل ارقام الحسابات"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Txtaccno As System.Windows.Forms.TextBox
    Friend WithEvents Combaccname As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents TxtNewNo As System.Windows.Forms.TextBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents BtnExe As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
