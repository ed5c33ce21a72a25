<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form68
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
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.CmbFType = New System.Windows.Forms.ComboBox()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(12, 12)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(406, 300)
        Me.DGV1.TabIndex = 0
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(330, 322)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(85, 20)
        Me.Lbl1.TabIndex = 1
        Me.Lbl1.Text = "رقم المستودع"
        '
        'TxtCode
        '
        Me.TxtCode.Location = New System.Drawing.Point(230, 319)
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(90, 22)
        Me.TxtCode.TabIndex = 2
        '
        'Lbl2
        '
        Me.Lbl2.Location = New System.Drawing.Point(140, 322)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(85, 20)
        Me.Lbl2.TabIndex = 3
        Me.Lbl2.Text = "الاسم"
        '
        'TxtName
        '
        Me.TxtName.Location = New System.Drawing.Point(12, 319)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(125, 22)
        Me.TxtName.TabIndex = 4
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(310, 355)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(95, 34)
        Me.BtnSave.TabIndex = 5
        Me.BtnSave.UseVisualStyleBackColor = True
        Me.BtnSave.Text = "حفظ"
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(205, 355)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(95, 34)
        Me.BtnDelete.TabIndex = 6
        Me.BtnDelete.UseVisualStyleBackColor = True
        Me.BtnDelete.Text = "حذف"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(100, 355)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(95, 34)
        Me.BtnExit.TabIndex = 7
        Me.BtnExit.UseVisualStyleBackColor = True
        Me.BtnExit.Text = "خروج"
        '
        'CmbFType
        '
        Me.CmbFType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFType.Location = New System.Drawing.Point(12, 362)
        Me.CmbFType.Name = "CmbFType"
        Me.CmbFType.Size = New System.Drawing.Size(80, 21)
        Me.CmbFType.TabIndex = 8
        '
        'form68
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 400)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.TxtCode)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.TxtName)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.CmbFType)
        Me.Name = "form68"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تاسيس المستودعات"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents CmbFType As System.Windows.Forms.ComboBox
End Class
