<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form25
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
        Me.TxtDocNo = New System.Windows.Forms.TextBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.MskFDATE = New System.Windows.Forms.MaskedTextBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.TxtLwhano = New System.Windows.Forms.TextBox()
        Me.BtnCarSearch = New System.Windows.Forms.Button()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.CmbCarType = New System.Windows.Forms.ComboBox()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.TxtOwnerName = New System.Windows.Forms.TextBox()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.TxtCustNo = New System.Windows.Forms.TextBox()
        Me.TxtCustName = New System.Windows.Forms.TextBox()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.TxtTrafDesc = New System.Windows.Forms.TextBox()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.TxtAmount = New System.Windows.Forms.TextBox()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.TxtRemark = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(440, 15)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(105, 20)
        Me.Lbl1.TabIndex = 0
        Me.Lbl1.Text = "رقم المخالفة"
        '
        'TxtDocNo
        '
        Me.TxtDocNo.Location = New System.Drawing.Point(300, 12)
        Me.TxtDocNo.Name = "TxtDocNo"
        Me.TxtDocNo.Size = New System.Drawing.Size(130, 22)
        Me.TxtDocNo.TabIndex = 1
        Me.TxtDocNo.ReadOnly = True
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(440, 45)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(105, 20)
        Me.Lbl2.TabIndex = 2
        Me.Lbl2.Text = "التاريخ"
        '
        'MskFDATE
        '
        Me.MskFDATE.Location = New System.Drawing.Point(300, 42)
        Me.MskFDATE.Name = "MskFDATE"
        Me.MskFDATE.Size = New System.Drawing.Size(130, 22)
        Me.MskFDATE.TabIndex = 3
        Me.MskFDATE.Mask = "00/00/0000"
        '
        'Lbl3
        '
        Me.Lbl3.Location = New System.Drawing.Point(440, 75)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(105, 20)
        Me.Lbl3.TabIndex = 4
        Me.Lbl3.Text = "رقم اللوحة"
        '
        'TxtLwhano
        '
        Me.TxtLwhano.Location = New System.Drawing.Point(300, 72)
        Me.TxtLwhano.Name = "TxtLwhano"
        Me.TxtLwhano.Size = New System.Drawing.Size(130, 22)
        Me.TxtLwhano.TabIndex = 5
        '
        'BtnCarSearch
        '
        Me.BtnCarSearch.Location = New System.Drawing.Point(255, 71)
        Me.BtnCarSearch.Name = "BtnCarSearch"
        Me.BtnCarSearch.Size = New System.Drawing.Size(40, 24)
        Me.BtnCarSearch.TabIndex = 6
        Me.BtnCarSearch.UseVisualStyleBackColor = True
        Me.BtnCarSearch.Text = "..."
        '
        'Lbl4
        '
        Me.Lbl4.Location = New System.Drawing.Point(440, 105)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.Size = New System.Drawing.Size(105, 20)
        Me.Lbl4.TabIndex = 7
        Me.Lbl4.Text = "نوع السيارة"
        '
        'CmbCarType
        '
        Me.CmbCarType.Location = New System.Drawing.Point(300, 102)
        Me.CmbCarType.Name = "CmbCarType"
        Me.CmbCarType.Size = New System.Drawing.Size(130, 21)
        Me.CmbCarType.TabIndex = 8
        Me.CmbCarType.FormattingEnabled = True
        '
        'Lbl5
        '
        Me.Lbl5.Location = New System.Drawing.Point(440, 135)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(105, 20)
        Me.Lbl5.TabIndex = 9
        Me.Lbl5.Text = "المالك"
        '
        'TxtOwnerName
        '
        Me.TxtOwnerName.Location = New System.Drawing.Point(150, 132)
        Me.TxtOwnerName.Name = "TxtOwnerName"
        Me.TxtOwnerName.Size = New System.Drawing.Size(280, 22)
        Me.TxtOwnerName.TabIndex = 10
        '
        'Lbl6
        '
        Me.Lbl6.Location = New System.Drawing.Point(440, 165)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.Size = New System.Drawing.Size(105, 20)
        Me.Lbl6.TabIndex = 11
        Me.Lbl6.Text = "العميل"
        '
        'TxtCustNo
        '
        Me.TxtCustNo.Location = New System.Drawing.Point(340, 162)
        Me.TxtCustNo.Name = "TxtCustNo"
        Me.TxtCustNo.Size = New System.Drawing.Size(90, 22)
        Me.TxtCustNo.TabIndex = 12
        '
        'TxtCustName
        '
        Me.TxtCustName.Location = New System.Drawing.Point(150, 162)
        Me.TxtCustName.Name = "TxtCustName"
        Me.TxtCustName.Size = New System.Drawing.Size(185, 22)
        Me.TxtCustName.TabIndex = 13
        '
        'Lbl7
        '
        Me.Lbl7.Location = New System.Drawing.Point(440, 195)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.Size = New System.Drawing.Size(105, 20)
        Me.Lbl7.TabIndex = 14
        Me.Lbl7.Text = "المخالفة"
        '
        'TxtTrafDesc
        '
        Me.TxtTrafDesc.Location = New System.Drawing.Point(150, 192)
        Me.TxtTrafDesc.Name = "TxtTrafDesc"
        Me.TxtTrafDesc.Size = New System.Drawing.Size(280, 22)
        Me.TxtTrafDesc.TabIndex = 15
        '
        'Lbl8
        '
        Me.Lbl8.Location = New System.Drawing.Point(440, 225)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.Size = New System.Drawing.Size(105, 20)
        Me.Lbl8.TabIndex = 16
        Me.Lbl8.Text = "المبلغ"
        '
        'TxtAmount
        '
        Me.TxtAmount.Location = New System.Drawing.Point(300, 222)
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.Size = New System.Drawing.Size(130, 22)
        Me.TxtAmount.TabIndex = 17
        '
        'Lbl9
        '
        Me.Lbl9.Location = New System.Drawing.Point(440, 255)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.Size = New System.Drawing.Size(105, 20)
        Me.Lbl9.TabIndex = 18
        Me.Lbl9.Text = "ملاحظات"
        '
        'TxtRemark
        '
        Me.TxtRemark.Location = New System.Drawing.Point(150, 252)
        Me.TxtRemark.Name = "TxtRemark"
        Me.TxtRemark.Size = New System.Drawing.Size(280, 22)
        Me.TxtRemark.TabIndex = 19
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(12, 12)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(130, 330)
        Me.DGV1.TabIndex = 20
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        '
        'BtnNew
        '
        Me.BtnNew.Location = New System.Drawing.Point(430, 352)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(90, 34)
        Me.BtnNew.TabIndex = 21
        Me.BtnNew.UseVisualStyleBackColor = True
        Me.BtnNew.Text = "جديد"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(330, 352)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(90, 34)
        Me.BtnSave.TabIndex = 22
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.BtnSave.Text = "حفظ"
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(230, 352)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(90, 34)
        Me.BtnDelete.TabIndex = 23
        Me.BtnDelete.UseVisualStyleBackColor = True
        Me.BtnDelete.Text = "حذف"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(130, 352)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 34)
        Me.BtnExit.TabIndex = 24
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Text = "خروج"
        '
        'Form25
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 400)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.TxtDocNo)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.MskFDATE)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.TxtLwhano)
        Me.Controls.Add(Me.BtnCarSearch)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.CmbCarType)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.TxtOwnerName)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.TxtCustNo)
        Me.Controls.Add(Me.TxtCustName)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.TxtTrafDesc)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.TxtAmount)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.TxtRemark)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "Form25"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "المخالفات"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents TxtDocNo As System.Windows.Forms.TextBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents MskFDATE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents TxtLwhano As System.Windows.Forms.TextBox
    Friend WithEvents BtnCarSearch As System.Windows.Forms.Button
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents CmbCarType As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents TxtOwnerName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl6 As System.Windows.Forms.Label
    Friend WithEvents TxtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtCustName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl7 As System.Windows.Forms.Label
    Friend WithEvents TxtTrafDesc As System.Windows.Forms.TextBox
    Friend WithEvents Lbl8 As System.Windows.Forms.Label
    Friend WithEvents TxtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Lbl9 As System.Windows.Forms.Label
    Friend WithEvents TxtRemark As System.Windows.Forms.TextBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
