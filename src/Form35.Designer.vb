<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form35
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
        Me.Txttpc = New System.Windows.Forms.TextBox()
        Me.Txtcpuis = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.JeweledButton1 = New System.Windows.Forms.Button()
        Me.j1 = New System.Windows.Forms.Button()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtCpu = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtErorNo = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Txttpc
        '
        Me.Txttpc.AcceptsReturn = True
        Me.Txttpc.BackColor = System.Drawing.Color.Blue
        Me.Txttpc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txttpc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txttpc.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Txttpc.ForeColor = System.Drawing.Color.White
        Me.Txttpc.Location = New System.Drawing.Point(10, 7)
        Me.Txttpc.MaxLength = 0
        Me.Txttpc.Name = "Txttpc"
        Me.Txttpc.ReadOnly = True
        Me.Txttpc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txttpc.Size = New System.Drawing.Size(136, 23)
        Me.Txttpc.TabIndex = 25
        Me.Txttpc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txtcpuis
        '
        Me.Txtcpuis.AcceptsReturn = True
        Me.Txtcpuis.BackColor = System.Drawing.Color.White
        Me.Txtcpuis.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtcpuis.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Txtcpuis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Txtcpuis.Location = New System.Drawing.Point(160, 3)
        Me.Txtcpuis.MaxLength = 0
        Me.Txtcpuis.Name = "Txtcpuis"
        Me.Txtcpuis.ReadOnly = True
        Me.Txtcpuis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtcpuis.Size = New System.Drawing.Size(351, 29)
        Me.Txtcpuis.TabIndex = 24
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(518, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(66, 16)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "رقم العميل"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GB1
        '
        Me.GB1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.GB1.Location = New System.Drawing.Point(-6, 100)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(612, 2)
        Me.GB1.TabIndex = 22
        Me.GB1.TabStop = False
        '
        'JeweledButton1
        '
        Me.JeweledButton1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.JeweledButton1.Location = New System.Drawing.Point(17, 105)
        Me.JeweledButton1.Name = "JeweledButton1"
        Me.JeweledButton1.Size = New System.Drawing.Size(137, 25)
        Me.JeweledButton1.TabIndex = 21
        Me.JeweledButton1.Text = "مــــــوافق"
        Me.JeweledButton1.UseVisualStyleBackColor = True
        '
        'j1
        '
        Me.j1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.j1.Location = New System.Drawing.Point(160, 105)
        Me.j1.Name = "j1"
        Me.j1.Size = New System.Drawing.Size(137, 25)
        Me.j1.TabIndex = 20
        Me.j1.Text = "الغـــــــــــاء"
        Me.j1.UseVisualStyleBackColor = True
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.Color.White
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Text2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text2.Location = New System.Drawing.Point(160, 67)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(351, 29)
        Me.Text2.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(517, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(69, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "كود التفعيل"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.Color.White
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Text1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text1.Location = New System.Drawing.Point(160, 35)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(351, 29)
        Me.Text1.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(514, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(73, 16)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "رقم النسخة"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(338, 114)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(15, 22)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(569, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 18)
        Me.Label4.TabIndex = 27
        '
        'TxtCpu
        '
        Me.TxtCpu.AcceptsReturn = True
        Me.TxtCpu.BackColor = System.Drawing.Color.Blue
        Me.TxtCpu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCpu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCpu.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCpu.ForeColor = System.Drawing.Color.White
        Me.TxtCpu.Location = New System.Drawing.Point(10, 35)
        Me.TxtCpu.MaxLength = 0
        Me.TxtCpu.Name = "TxtCpu"
        Me.TxtCpu.ReadOnly = True
        Me.TxtCpu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtCpu.Size = New System.Drawing.Size(136, 23)
        Me.TxtCpu.TabIndex = 28
        Me.TxtCpu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(532, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 18)
        Me.Label5.TabIndex = 29
        '
        'TxtErorNo
        '
        Me.TxtErorNo.AcceptsReturn = True
        Me.TxtErorNo.BackColor = System.Drawing.SystemColors.Control
        Me.TxtErorNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtErorNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtErorNo.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.TxtErorNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtErorNo.Location = New System.Drawing.Point(12, 69)
        Me.TxtErorNo.MaxLength = 0
        Me.TxtErorNo.Name = "TxtErorNo"
        Me.TxtErorNo.ReadOnly = True
        Me.TxtErorNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtErorNo.Size = New System.Drawing.Size(136, 22)
        Me.TxtErorNo.TabIndex = 30
        Me.TxtErorNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form35
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(598, 133)
        Me.Controls.Add(Me.TxtErorNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtCpu)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Txttpc)
        Me.Controls.Add(Me.Txtcpuis)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.JeweledButton1)
        Me.Controls.Add(Me.j1)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form35"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تفعيل البرنــامج"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Txttpc As TextBox
    Public WithEvents Txtcpuis As TextBox
    Public WithEvents Label3 As Label
    Friend WithEvents GB1 As GroupBox
    Friend WithEvents JeweledButton1 As Button
    Friend WithEvents j1 As Button
    Public WithEvents Text2 As TextBox
    Public WithEvents Label2 As Label
    Public WithEvents ToolTip1 As ToolTip
    Public WithEvents Text1 As TextBox
    Public WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label4 As Label
    Public WithEvents TxtCpu As TextBox
    Friend WithEvents Label5 As Label
    Public WithEvents TxtErorNo As TextBox
End Class
