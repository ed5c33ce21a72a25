<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form50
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form50))
        Me.GRB2 = New System.Windows.Forms.GroupBox()
        Me.TxtlandInfo2 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.BtnDbSearch = New System.Windows.Forms.Button()
        Me.TxtLandNo = New System.Windows.Forms.TextBox()
        Me.Cmbland = New System.Windows.Forms.ComboBox()
        Me.Lblcr1 = New System.Windows.Forms.Label()
        Me.TxtPhoto = New System.Windows.Forms.TextBox()
        Me.TxtNotes = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Btnprint = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ppdCoreSample = New System.Windows.Forms.PrintPreviewDialog()
        Me.pdocCoreSample = New System.Drawing.Printing.PrintDocument()
        Me.GRB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GRB2
        '
        Me.GRB2.Controls.Add(Me.TxtlandInfo2)
        Me.GRB2.Controls.Add(Me.Button2)
        Me.GRB2.Controls.Add(Me.BtnDbSearch)
        Me.GRB2.Controls.Add(Me.TxtLandNo)
        Me.GRB2.Controls.Add(Me.Cmbland)
        Me.GRB2.Controls.Add(Me.Lblcr1)
        Me.GRB2.Controls.Add(Me.TxtPhoto)
        Me.GRB2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.GRB2.Location = New System.Drawing.Point(9, 5)
        Me.GRB2.Name = "GRB2"
        Me.GRB2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRB2.Size = New System.Drawing.Size(599, 129)
        Me.GRB2.TabIndex = 124
        Me.GRB2.TabStop = False
        Me.GRB2.Text = "تفاصيل القطعة "
        '
        'TxtlandInfo2
        '
        Me.TxtlandInfo2.BackColor = System.Drawing.Color.OldLace
        Me.TxtlandInfo2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtlandInfo2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtlandInfo2.Location = New System.Drawing.Point(1, 9)
        Me.TxtlandInfo2.Multiline = True
        Me.TxtlandInfo2.Name = "TxtlandInfo2"
        Me.TxtlandInfo2.Size = New System.Drawing.Size(172, 120)
        Me.TxtlandInfo2.TabIndex = 123
        Me.TxtlandInfo2.WordWrap = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(237, 89)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(347, 29)
        Me.Button2.TabIndex = 83
        Me.Button2.Text = "استعراض كروكي القطعة"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'BtnDbSearch
        '
        Me.BtnDbSearch.Image = CType(resources.GetObject("BtnDbSearch.Image"), System.Drawing.Image)
        Me.BtnDbSearch.Location = New System.Drawing.Point(237, 19)
        Me.BtnDbSearch.Name = "BtnDbSearch"
        Me.BtnDbSearch.Size = New System.Drawing.Size(29, 34)
        Me.BtnDbSearch.TabIndex = 65
        Me.BtnDbSearch.UseVisualStyleBackColor = True
        '
        'TxtLandNo
        '
        Me.TxtLandNo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtLandNo.Location = New System.Drawing.Point(339, 51)
        Me.TxtLandNo.Name = "TxtLandNo"
        Me.TxtLandNo.Size = New System.Drawing.Size(164, 24)
        Me.TxtLandNo.TabIndex = 64
        '
        'Cmbland
        '
        Me.Cmbland.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Cmbland.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Cmbland.FormattingEnabled = True
        Me.Cmbland.Location = New System.Drawing.Point(266, 24)
        Me.Cmbland.Name = "Cmbland"
        Me.Cmbland.Size = New System.Drawing.Size(237, 24)
        Me.Cmbland.Sorted = True
        Me.Cmbland.TabIndex = 60
        '
        'Lblcr1
        '
        Me.Lblcr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lblcr1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Lblcr1.Location = New System.Drawing.Point(510, 25)
        Me.Lblcr1.Name = "Lblcr1"
        Me.Lblcr1.Size = New System.Drawing.Size(74, 20)
        Me.Lblcr1.TabIndex = 0
        Me.Lblcr1.Text = "القطعة"
        '
        'TxtPhoto
        '
        Me.TxtPhoto.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.TxtPhoto.Location = New System.Drawing.Point(304, 93)
        Me.TxtPhoto.Name = "TxtPhoto"
        Me.TxtPhoto.Size = New System.Drawing.Size(105, 24)
        Me.TxtPhoto.TabIndex = 84
        Me.TxtPhoto.Visible = False
        '
        'TxtNotes
        '
        Me.TxtNotes.Location = New System.Drawing.Point(9, 140)
        Me.TxtNotes.Multiline = True
        Me.TxtNotes.Name = "TxtNotes"
        Me.TxtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtNotes.Size = New System.Drawing.Size(598, 271)
        Me.TxtNotes.TabIndex = 125
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(263, 415)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(184, 29)
        Me.Button1.TabIndex = 126
        Me.Button1.Text = "حفـــظ"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Btnprint
        '
        Me.Btnprint.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Btnprint.Location = New System.Drawing.Point(143, 415)
        Me.Btnprint.Name = "Btnprint"
        Me.Btnprint.Size = New System.Drawing.Size(120, 29)
        Me.Btnprint.TabIndex = 127
        Me.Btnprint.Text = "طبــاعة"
        Me.Btnprint.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button4.Location = New System.Drawing.Point(9, 415)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 29)
        Me.Button4.TabIndex = 128
        Me.Button4.Text = "خـــروج"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'ppdCoreSample
        '
        Me.ppdCoreSample.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ppdCoreSample.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ppdCoreSample.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppdCoreSample.Document = Me.pdocCoreSample
        Me.ppdCoreSample.Enabled = True
        Me.ppdCoreSample.Icon = CType(resources.GetObject("ppdCoreSample.Icon"), System.Drawing.Icon)
        Me.ppdCoreSample.Name = "ppdCoreSample"
        Me.ppdCoreSample.Visible = False
        '
        'pdocCoreSample
        '
        '
        'Form50
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(619, 447)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Btnprint)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TxtNotes)
        Me.Controls.Add(Me.GRB2)
        Me.Name = "Form50"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form50"
        Me.GRB2.ResumeLayout(False)
        Me.GRB2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtlandInfo2 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents BtnDbSearch As System.Windows.Forms.Button
    Friend WithEvents TxtLandNo As System.Windows.Forms.TextBox
    Friend WithEvents Cmbland As System.Windows.Forms.ComboBox
    Friend WithEvents Lblcr1 As System.Windows.Forms.Label
    Friend WithEvents TxtPhoto As System.Windows.Forms.TextBox
    Friend WithEvents TxtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Btnprint As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ppdCoreSample As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents pdocCoreSample As System.Drawing.Printing.PrintDocument
End Class
