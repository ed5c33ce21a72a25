<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form59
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form59))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GBR1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TrV1 = New System.Windows.Forms.TreeView()
        Me.P1 = New System.Windows.Forms.ProgressBar()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GBR1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Icojoy-Enjoyment-Money.ico")
        Me.ImageList1.Images.SetKeyName(1, "WareHouse.ico")
        Me.ImageList1.Images.SetKeyName(2, "Showoom.ico")
        Me.ImageList1.Images.SetKeyName(3, "Est.ico")
        Me.ImageList1.Images.SetKeyName(4, "sub02.ico")
        Me.ImageList1.Images.SetKeyName(5, "Sub01.ico")
        Me.ImageList1.Images.SetKeyName(6, "1482544701_Log Out.ico")
        Me.ImageList1.Images.SetKeyName(7, "MoveData.jpg")
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.ImageIndex = 0
        Me.Button2.Location = New System.Drawing.Point(96, 331)
        Me.Button2.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button2.Size = New System.Drawing.Size(99, 29)
        Me.Button2.TabIndex = 111
        Me.Button2.Text = "اختيــــار                 "
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button2.UseVisualStyleBackColor = False
        '
        'GBR1
        '
        Me.GBR1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GBR1.Controls.Add(Me.Button1)
        Me.GBR1.Controls.Add(Me.TrV1)
        Me.GBR1.Controls.Add(Me.P1)
        Me.GBR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GBR1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GBR1.Location = New System.Drawing.Point(0, 0)
        Me.GBR1.Name = "GBR1"
        Me.GBR1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GBR1.Size = New System.Drawing.Size(353, 327)
        Me.GBR1.TabIndex = 110
        Me.GBR1.TabStop = False
        Me.GBR1.Text = "اختر الموقع"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.ImageIndex = 0
        Me.Button1.Location = New System.Drawing.Point(10, 27)
        Me.Button1.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button1.Size = New System.Drawing.Size(323, 43)
        Me.Button1.TabIndex = 104
        Me.Button1.Text = "الفتـــــرات المفصــــولة"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TrV1
        '
        Me.TrV1.BackColor = System.Drawing.Color.White
        Me.TrV1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TrV1.HideSelection = False
        Me.TrV1.ImageIndex = 0
        Me.TrV1.ImageList = Me.ImageList1
        Me.TrV1.Location = New System.Drawing.Point(9, 75)
        Me.TrV1.Name = "TrV1"
        Me.TrV1.SelectedImageIndex = 0
        Me.TrV1.Size = New System.Drawing.Size(324, 237)
        Me.TrV1.TabIndex = 103
        '
        'P1
        '
        Me.P1.Location = New System.Drawing.Point(4, 458)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(338, 12)
        Me.P1.TabIndex = 84
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.ImageIndex = 0
        Me.Button3.Location = New System.Drawing.Point(4, 331)
        Me.Button3.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button3.Size = New System.Drawing.Size(93, 29)
        Me.Button3.TabIndex = 112
        Me.Button3.Text = "الغــــــاء"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Form59
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(353, 369)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GBR1)
        Me.Controls.Add(Me.Button3)
        Me.Name = "Form59"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form59"
        Me.GBR1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GBR1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TrV1 As System.Windows.Forms.TreeView
    Friend WithEvents P1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
