<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form55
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form55))
        Me.FlpUp = New System.Windows.Forms.FlowLayoutPanel()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FlpDn = New System.Windows.Forms.FlowLayoutPanel()
        Me.GRB1 = New System.Windows.Forms.GroupBox()
        Me.Prg1 = New System.Windows.Forms.ProgressBar()
        Me.FLPBak = New System.Windows.Forms.FlowLayoutPanel()
        Me.FLPEnd = New System.Windows.Forms.FlowLayoutPanel()
        Me.FLPWrk = New System.Windows.Forms.FlowLayoutPanel()
        Me.FLPREc = New System.Windows.Forms.FlowLayoutPanel()
        Me.FLPNew = New System.Windows.Forms.FlowLayoutPanel()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.popUpMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PopNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopRec = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopWrk = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopBak = New System.Windows.Forms.ToolStripMenuItem()
        Me.LblNew = New System.Windows.Forms.LinkLabel()
        Me.LblRec = New System.Windows.Forms.LinkLabel()
        Me.LblBak = New System.Windows.Forms.LinkLabel()
        Me.LblEnd = New System.Windows.Forms.LinkLabel()
        Me.LblWrk = New System.Windows.Forms.LinkLabel()
        Me.FlpUp.SuspendLayout()
        Me.GRB1.SuspendLayout()
        Me.popUpMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlpUp
        '
        Me.FlpUp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FlpUp.Controls.Add(Me.BtnRefresh)
        Me.FlpUp.Location = New System.Drawing.Point(2, 1)
        Me.FlpUp.Name = "FlpUp"
        Me.FlpUp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlpUp.Size = New System.Drawing.Size(980, 35)
        Me.FlpUp.TabIndex = 237
        '
        'BtnRefresh
        '
        Me.BtnRefresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BtnRefresh.ImageKey = "Perios03.ico"
        Me.BtnRefresh.ImageList = Me.ImageList1
        Me.BtnRefresh.Location = New System.Drawing.Point(937, 3)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(40, 30)
        Me.BtnRefresh.TabIndex = 0
        Me.BtnRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnRefresh.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "refresh.ico")
        Me.ImageList1.Images.SetKeyName(1, "ReviewData.ico")
        Me.ImageList1.Images.SetKeyName(2, "Perios03.ico")
        '
        'FlpDn
        '
        Me.FlpDn.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FlpDn.Location = New System.Drawing.Point(2, 575)
        Me.FlpDn.Name = "FlpDn"
        Me.FlpDn.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FlpDn.Size = New System.Drawing.Size(980, 37)
        Me.FlpDn.TabIndex = 238
        '
        'GRB1
        '
        Me.GRB1.Controls.Add(Me.LblWrk)
        Me.GRB1.Controls.Add(Me.LblEnd)
        Me.GRB1.Controls.Add(Me.LblBak)
        Me.GRB1.Controls.Add(Me.LblRec)
        Me.GRB1.Controls.Add(Me.LblNew)
        Me.GRB1.Controls.Add(Me.Prg1)
        Me.GRB1.Controls.Add(Me.FLPBak)
        Me.GRB1.Controls.Add(Me.FLPEnd)
        Me.GRB1.Controls.Add(Me.FLPWrk)
        Me.GRB1.Controls.Add(Me.FLPREc)
        Me.GRB1.Controls.Add(Me.FLPNew)
        Me.GRB1.Location = New System.Drawing.Point(2, 37)
        Me.GRB1.Name = "GRB1"
        Me.GRB1.Size = New System.Drawing.Size(980, 533)
        Me.GRB1.TabIndex = 239
        Me.GRB1.TabStop = False
        '
        'Prg1
        '
        Me.Prg1.Location = New System.Drawing.Point(0, 519)
        Me.Prg1.Name = "Prg1"
        Me.Prg1.Size = New System.Drawing.Size(980, 12)
        Me.Prg1.TabIndex = 244
        '
        'FLPBak
        '
        Me.FLPBak.AutoScroll = True
        Me.FLPBak.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FLPBak.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FLPBak.Location = New System.Drawing.Point(18, 28)
        Me.FLPBak.Name = "FLPBak"
        Me.FLPBak.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLPBak.Size = New System.Drawing.Size(160, 502)
        Me.FLPBak.TabIndex = 243
        '
        'FLPEnd
        '
        Me.FLPEnd.AutoScroll = True
        Me.FLPEnd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FLPEnd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FLPEnd.Location = New System.Drawing.Point(215, 28)
        Me.FLPEnd.Name = "FLPEnd"
        Me.FLPEnd.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLPEnd.Size = New System.Drawing.Size(160, 502)
        Me.FLPEnd.TabIndex = 242
        '
        'FLPWrk
        '
        Me.FLPWrk.AutoScroll = True
        Me.FLPWrk.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FLPWrk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FLPWrk.Location = New System.Drawing.Point(412, 28)
        Me.FLPWrk.Name = "FLPWrk"
        Me.FLPWrk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLPWrk.Size = New System.Drawing.Size(160, 502)
        Me.FLPWrk.TabIndex = 241
        '
        'FLPREc
        '
        Me.FLPREc.AutoScroll = True
        Me.FLPREc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FLPREc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FLPREc.Location = New System.Drawing.Point(609, 28)
        Me.FLPREc.Name = "FLPREc"
        Me.FLPREc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLPREc.Size = New System.Drawing.Size(160, 502)
        Me.FLPREc.TabIndex = 240
        '
        'FLPNew
        '
        Me.FLPNew.AutoScroll = True
        Me.FLPNew.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FLPNew.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FLPNew.Location = New System.Drawing.Point(806, 28)
        Me.FLPNew.Name = "FLPNew"
        Me.FLPNew.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FLPNew.Size = New System.Drawing.Size(160, 502)
        Me.FLPNew.TabIndex = 239
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Person01.ico")
        Me.ImageList2.Images.SetKeyName(1, "Car01.ico")
        Me.ImageList2.Images.SetKeyName(2, "Date05.ico")
        Me.ImageList2.Images.SetKeyName(3, "Procedure01.ico")
        Me.ImageList2.Images.SetKeyName(4, "Execute.ico")
        Me.ImageList2.Images.SetKeyName(5, "1498963804_BT_sort_az.ico")
        '
        'popUpMenu
        '
        Me.popUpMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PopNew, Me.PopRec, Me.PopWrk, Me.PopEnd, Me.PopBak})
        Me.popUpMenu.Name = "ContextMenuStrip1"
        Me.popUpMenu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.popUpMenu.Size = New System.Drawing.Size(113, 114)
        '
        'PopNew
        '
        Me.PopNew.Name = "PopNew"
        Me.PopNew.Size = New System.Drawing.Size(112, 22)
        Me.PopNew.Tag = "0"
        Me.PopNew.Text = "جديد"
        '
        'PopRec
        '
        Me.PopRec.Name = "PopRec"
        Me.PopRec.Size = New System.Drawing.Size(112, 22)
        Me.PopRec.Tag = "1"
        Me.PopRec.Text = "استقبال"
        '
        'PopWrk
        '
        Me.PopWrk.Name = "PopWrk"
        Me.PopWrk.Size = New System.Drawing.Size(112, 22)
        Me.PopWrk.Tag = "2"
        Me.PopWrk.Text = "تنفيذ"
        '
        'PopEnd
        '
        Me.PopEnd.Name = "PopEnd"
        Me.PopEnd.Size = New System.Drawing.Size(112, 22)
        Me.PopEnd.Tag = "3"
        Me.PopEnd.Text = "انهاء"
        '
        'PopBak
        '
        Me.PopBak.Name = "PopBak"
        Me.PopBak.Size = New System.Drawing.Size(112, 22)
        Me.PopBak.Tag = "4"
        Me.PopBak.Text = "عوده"
        '
        'LblNew
        '
        Me.LblNew.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LblNew.Location = New System.Drawing.Point(806, 7)
        Me.LblNew.Name = "LblNew"
        Me.LblNew.Size = New System.Drawing.Size(160, 20)
        Me.LblNew.TabIndex = 245
        Me.LblNew.TabStop = True
        Me.LblNew.Text = "LinkLabel1"
        Me.LblNew.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblRec
        '
        Me.LblRec.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LblRec.Location = New System.Drawing.Point(612, 7)
        Me.LblRec.Name = "LblRec"
        Me.LblRec.Size = New System.Drawing.Size(160, 20)
        Me.LblRec.TabIndex = 246
        Me.LblRec.TabStop = True
        Me.LblRec.Text = "LinkLabel1"
        Me.LblRec.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblBak
        '
        Me.LblBak.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LblBak.Location = New System.Drawing.Point(21, 7)
        Me.LblBak.Name = "LblBak"
        Me.LblBak.Size = New System.Drawing.Size(160, 20)
        Me.LblBak.TabIndex = 247
        Me.LblBak.TabStop = True
        Me.LblBak.Text = "LinkLabel1"
        Me.LblBak.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblEnd
        '
        Me.LblEnd.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LblEnd.Location = New System.Drawing.Point(218, 7)
        Me.LblEnd.Name = "LblEnd"
        Me.LblEnd.Size = New System.Drawing.Size(160, 20)
        Me.LblEnd.TabIndex = 248
        Me.LblEnd.TabStop = True
        Me.LblEnd.Text = "LinkLabel1"
        Me.LblEnd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblWrk
        '
        Me.LblWrk.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LblWrk.Location = New System.Drawing.Point(415, 7)
        Me.LblWrk.Name = "LblWrk"
        Me.LblWrk.Size = New System.Drawing.Size(160, 20)
        Me.LblWrk.TabIndex = 249
        Me.LblWrk.TabStop = True
        Me.LblWrk.Text = "LinkLabel1"
        Me.LblWrk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Form55
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 612)
        Me.Controls.Add(Me.GRB1)
        Me.Controls.Add(Me.FlpDn)
        Me.Controls.Add(Me.FlpUp)
        Me.Name = "Form55"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form55"
        Me.FlpUp.ResumeLayout(False)
        Me.GRB1.ResumeLayout(False)
        Me.popUpMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlpUp As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlpDn As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents FLPBak As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FLPEnd As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FLPWrk As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FLPREc As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FLPNew As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents popUpMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PopNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopRec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopWrk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopBak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblWrk As System.Windows.Forms.LinkLabel
    Friend WithEvents LblEnd As System.Windows.Forms.LinkLabel
    Friend WithEvents LblBak As System.Windows.Forms.LinkLabel
    Friend WithEvents LblRec As System.Windows.Forms.LinkLabel
    Friend WithEvents LblNew As System.Windows.Forms.LinkLabel
End Class
