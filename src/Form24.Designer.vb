<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form24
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
        Me.ChkV = New System.Windows.Forms.CheckBox()
        Me.LstMobiles = New System.Windows.Forms.CheckedListBox()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.TxtMobiles = New System.Windows.Forms.TextBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TxtMsg = New System.Windows.Forms.TextBox()
        Me.LblResult = New System.Windows.Forms.Label()
        Me.BtnSend = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ChkV
        '
        Me.ChkV.Location = New System.Drawing.Point(330, 10)
        Me.ChkV.Name = "ChkV"
        Me.ChkV.Size = New System.Drawing.Size(180, 22)
        Me.ChkV.TabIndex = 0
        Me.ChkV.UseVisualStyleBackColor = True
        Me.ChkV.Text = "ارقام جوالات العملاء"
        '
        'LstMobiles
        '
        Me.LstMobiles.Location = New System.Drawing.Point(270, 38)
        Me.LstMobiles.Name = "LstMobiles"
        Me.LstMobiles.Size = New System.Drawing.Size(240, 280)
        Me.LstMobiles.TabIndex = 1
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(12, 10)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(240, 20)
        Me.Lbl1.TabIndex = 2
        Me.Lbl1.Text = "ارقام اخرى (مفصولة بفاصلة)"
        '
        'TxtMobiles
        '
        Me.TxtMobiles.Location = New System.Drawing.Point(12, 38)
        Me.TxtMobiles.Name = "TxtMobiles"
        Me.TxtMobiles.Size = New System.Drawing.Size(240, 22)
        Me.TxtMobiles.TabIndex = 3
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(12, 68)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(240, 20)
        Me.Lbl2.TabIndex = 4
        Me.Lbl2.Text = "نص الرساله"
        '
        'TxtMsg
        '
        Me.TxtMsg.Location = New System.Drawing.Point(12, 92)
        Me.TxtMsg.Name = "TxtMsg"
        Me.TxtMsg.Size = New System.Drawing.Size(240, 226)
        Me.TxtMsg.TabIndex = 5
        Me.TxtMsg.Multiline = True
        Me.TxtMsg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'LblResult
        '
        Me.LblResult.Location = New System.Drawing.Point(12, 326)
        Me.LblResult.Name = "LblResult"
        Me.LblResult.Size = New System.Drawing.Size(498, 40)
        Me.LblResult.TabIndex = 6
        '
        'BtnSend
        '
        Me.BtnSend.Location = New System.Drawing.Point(310, 375)
        Me.BtnSend.Name = "BtnSend"
        Me.BtnSend.Size = New System.Drawing.Size(95, 34)
        Me.BtnSend.TabIndex = 7
        Me.BtnSend.UseVisualStyleBackColor = True
        Me.BtnSend.Text = "ارسال"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(200, 375)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(95, 34)
        Me.BtnExit.TabIndex = 8
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Text = "خروج"
        '
        'Form24
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 430)
        Me.Controls.Add(Me.ChkV)
        Me.Controls.Add(Me.LstMobiles)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.TxtMobiles)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.TxtMsg)
        Me.Controls.Add(Me.LblResult)
        Me.Controls.Add(Me.BtnSend)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "Form24"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ارسال رساله"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ChkV As System.Windows.Forms.CheckBox
    Friend WithEvents LstMobiles As System.Windows.Forms.CheckedListBox
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents TxtMobiles As System.Windows.Forms.TextBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents TxtMsg As System.Windows.Forms.TextBox
    Friend WithEvents LblResult As System.Windows.Forms.Label
    Friend WithEvents BtnSend As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
