Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form45
    Inherits System.Windows.Forms.Form

    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    ''' <summary>
    ''' With SWP_NOMOVE and SWP_NOSIZE in wFlags, SetWindowPos ignores x, Y, cx and cy, so only the
    ''' Z-order changes.
    ''' </summary>
    Private Const SWP_NOMOVE As Short = 2
    ''' <summary>
    ''' Being separate bits, the two flags combine with Or: SWP_NOMOVE Or SWP_NOSIZE is 2 Or 1,
    ''' which gives a wFlags value of 3.
    ''' </summary>
    Private Const SWP_NOSIZE As Short = 1
    ''' <summary>
    ''' -1 places the window above all non-topmost windows and keeps it there; -2 moves it back
    ''' behind them.
    ''' </summary>
    Private Const HWND_TOPMOST As Short = -1
    ''' <summary>
    ''' These Short constants widen to Integer when passed as hWndInsertAfter, so the sign is kept
    ''' and -2 arrives as -2.
    ''' </summary>
    Private Const HWND_NOTOPMOST As Short = -2

    Dim selectForFirstTime As Boolean = True
    ' To disabled Close X
    <DllImport("user32.dll", EntryPoint:="GetSystemMenu", CallingConvention:=CallingConvention.StdCall)> _
    Private Shared Function GetSystemMenu(ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    End Function
    ''' <summary>
    ''' With this flag RemoveMenu reads nPosition as a zero-based item index, not a command ID; in a
    ''' menu of 7 items the last is index 6.
    ''' </summary>
    Private Const MF_BYPOSITION As Integer = &H400
    ''' <summary>
    ''' Used with RemoveMenu, the count minus one is the index of the last item. A call on an
    ''' invalid menu handle returns -1.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetMenuItemCount")> _
    Public Shared Function GetMenuItemCount(ByVal hMenu As IntPtr) As Integer
    End Function
    ''' <summary>
    ''' Returns zero on failure and nonzero on success.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="RemoveMenu")> _
    Public Shared Function RemoveMenu(ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As Integer
    End Function
    ''' <summary>
    ''' Subtracting one DateTime from another gives a TimeSpan. For example, 10:00:01.5 minus
    ''' 10:00:00 gives a TotalSeconds of 1.5.
    ''' </summary>
    Dim start_time As DateTime
    Dim stop_time As DateTime
    Dim elapsed_time As TimeSpan
    Dim GSelectStatment As String = ""  ' Global Select Statment
    ''' <summary>
    ''' Created once for each form instance, so every method of that instance works with the same
    ''' tables.
    ''' </summary>
    Dim accessDataSet As DataSet = New DataSet()
    ''' <summary>
    ''' Created without a connection string, so ConnectionString must be set before Open, which
    ''' otherwise throws.
    ''' </summary>
    Dim accessConnection As OleDb.OleDbConnection = New OleDb.OleDbConnection()

    ''' <summary>
    ''' InitializeComponent must run first, because no control exists until it has created them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if a component's Dispose throws.
        Try
            ' When disposing is False the call comes from the finalizer, where managed components
            ' must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                ' ImageList1 and NotifyIcon1 were constructed with Me.components, so disposing the
                ' container also releases them and removes the tray icon.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form45))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.RdPartOfWord = New System.Windows.Forms.RadioButton()
        Me.RdFromFirst = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cBoxParamets = New System.Windows.Forms.ComboBox()
        Me.searchTxt = New System.Windows.Forms.TextBox()
        Me.RdWholWord = New System.Windows.Forms.RadioButton()
        Me.btnNavPrev = New System.Windows.Forms.Button()
        Me.TxtTime = New System.Windows.Forms.TextBox()
        Me.lblSelectString = New System.Windows.Forms.TextBox()
        Me.TxtRowNo = New System.Windows.Forms.TextBox()
        Me.btnNavNext = New System.Windows.Forms.Button()
        Me.FLP2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.CmbFields = New System.Windows.Forms.ComboBox()
        Me.FLP1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.B3 = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.B4 = New System.Windows.Forms.Button()
        Me.BtnTreeSearch = New System.Windows.Forms.Button()
        Me.DGrid01 = New System.Windows.Forms.DataGridView()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.FLP2.SuspendLayout()
        Me.FLP1.SuspendLayout()
        CType(Me.DGrid01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'RdPartOfWord
        '
        Me.RdPartOfWord.AutoSize = True
        Me.RdPartOfWord.Location = New System.Drawing.Point(544, 3)
        Me.RdPartOfWord.Name = "RdPartOfWord"
        Me.RdPartOfWord.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.RdPartOfWord.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdPartOfWord.Size = New System.Drawing.Size(51, 20)
        Me.RdPartOfWord.TabIndex = 5
        Me.RdPartOfWord.TabStop = True
        Me.RdPartOfWord.Text = "جزئي"
        Me.RdPartOfWord.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RdPartOfWord.UseVisualStyleBackColor = True
        '
        'RdFromFirst
        '
        Me.RdFromFirst.AutoSize = True
        Me.RdFromFirst.Location = New System.Drawing.Point(459, 3)
        Me.RdFromFirst.Name = "RdFromFirst"
        Me.RdFromFirst.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.RdFromFirst.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdFromFirst.Size = New System.Drawing.Size(79, 20)
        Me.RdFromFirst.TabIndex = 4
        Me.RdFromFirst.TabStop = True
        Me.RdFromFirst.Text = "بداية الكـلام"
        Me.RdFromFirst.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cBoxParamets)
        Me.GroupBox1.Controls.Add(Me.searchTxt)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(602, 40)
        Me.GroupBox1.TabIndex = 57
        Me.GroupBox1.TabStop = False
        '
        'cBoxParamets
        '
        Me.cBoxParamets.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cBoxParamets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cBoxParamets.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cBoxParamets.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.cBoxParamets.FormattingEnabled = True
        Me.cBoxParamets.Location = New System.Drawing.Point(496, 12)
        Me.cBoxParamets.Name = "cBoxParamets"
        Me.cBoxParamets.Size = New System.Drawing.Size(100, 22)
        Me.cBoxParamets.TabIndex = 46
        '
        'searchTxt
        '
        Me.searchTxt.BackColor = System.Drawing.Color.White
        Me.searchTxt.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.searchTxt.Location = New System.Drawing.Point(91, 11)
        Me.searchTxt.Name = "searchTxt"
        Me.searchTxt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.searchTxt.Size = New System.Drawing.Size(401, 25)
        Me.searchTxt.TabIndex = 50
        '
        'RdWholWord
        '
        Me.RdWholWord.AutoSize = True
        Me.RdWholWord.Location = New System.Drawing.Point(408, 3)
        Me.RdWholWord.Name = "RdWholWord"
        Me.RdWholWord.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.RdWholWord.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RdWholWord.Size = New System.Drawing.Size(45, 20)
        Me.RdWholWord.TabIndex = 3
        Me.RdWholWord.TabStop = True
        Me.RdWholWord.Text = "كلي"
        Me.RdWholWord.UseVisualStyleBackColor = True
        '
        'btnNavPrev
        '
        Me.btnNavPrev.Location = New System.Drawing.Point(367, 5)
        Me.btnNavPrev.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.btnNavPrev.Name = "btnNavPrev"
        Me.btnNavPrev.Size = New System.Drawing.Size(35, 23)
        Me.btnNavPrev.TabIndex = 60
        Me.btnNavPrev.Text = "<"
        '
        'TxtTime
        '
        Me.TxtTime.BackColor = System.Drawing.Color.Black
        Me.TxtTime.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TxtTime.ForeColor = System.Drawing.Color.LimeGreen
        Me.TxtTime.Location = New System.Drawing.Point(87, 4)
        Me.TxtTime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.TxtTime.Name = "TxtTime"
        Me.TxtTime.ReadOnly = True
        Me.TxtTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTime.Size = New System.Drawing.Size(106, 27)
        Me.TxtTime.TabIndex = 63
        '
        'lblSelectString
        '
        Me.lblSelectString.BackColor = System.Drawing.Color.Black
        Me.lblSelectString.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblSelectString.Location = New System.Drawing.Point(4, 338)
        Me.lblSelectString.Name = "lblSelectString"
        Me.lblSelectString.ReadOnly = True
        Me.lblSelectString.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelectString.Size = New System.Drawing.Size(599, 20)
        Me.lblSelectString.TabIndex = 62
        Me.lblSelectString.Text = "Select Command"
        '
        'TxtRowNo
        '
        Me.TxtRowNo.BackColor = System.Drawing.Color.Black
        Me.TxtRowNo.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TxtRowNo.ForeColor = System.Drawing.Color.LimeGreen
        Me.TxtRowNo.Location = New System.Drawing.Point(240, 3)
        Me.TxtRowNo.Name = "TxtRowNo"
        Me.TxtRowNo.ReadOnly = True
        Me.TxtRowNo.Size = New System.Drawing.Size(121, 27)
        Me.TxtRowNo.TabIndex = 59
        '
        'btnNavNext
        '
        Me.btnNavNext.Location = New System.Drawing.Point(199, 5)
        Me.btnNavNext.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.btnNavNext.Name = "btnNavNext"
        Me.btnNavNext.Size = New System.Drawing.Size(35, 23)
        Me.btnNavNext.TabIndex = 61
        Me.btnNavNext.Text = ">"
        '
        'FLP2
        '
        Me.FLP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FLP2.Controls.Add(Me.RdPartOfWord)
        Me.FLP2.Controls.Add(Me.RdFromFirst)
        Me.FLP2.Controls.Add(Me.RdWholWord)
        Me.FLP2.Controls.Add(Me.btnNavPrev)
        Me.FLP2.Controls.Add(Me.TxtRowNo)
        Me.FLP2.Controls.Add(Me.btnNavNext)
        Me.FLP2.Controls.Add(Me.TxtTime)
        Me.FLP2.Controls.Add(Me.CmbFields)
        Me.FLP2.Location = New System.Drawing.Point(7, 359)
        Me.FLP2.Name = "FLP2"
        Me.FLP2.Size = New System.Drawing.Size(600, 35)
        Me.FLP2.TabIndex = 61
        '
        'CmbFields
        '
        Me.CmbFields.BackColor = System.Drawing.Color.LightBlue
        Me.CmbFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFields.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmbFields.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.CmbFields.FormattingEnabled = True
        Me.CmbFields.Location = New System.Drawing.Point(23, 3)
        Me.CmbFields.Name = "CmbFields"
        Me.CmbFields.Size = New System.Drawing.Size(58, 22)
        Me.CmbFields.TabIndex = 65
        '
        'FLP1
        '
        Me.FLP1.BackColor = System.Drawing.Color.SteelBlue
        Me.FLP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FLP1.Controls.Add(Me.B3)
        Me.FLP1.Controls.Add(Me.B4)
        Me.FLP1.Controls.Add(Me.BtnTreeSearch)
        Me.FLP1.Location = New System.Drawing.Point(4, 4)
        Me.FLP1.Name = "FLP1"
        Me.FLP1.Size = New System.Drawing.Size(602, 44)
        Me.FLP1.TabIndex = 60
        '
        'B3
        '
        Me.B3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.B3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.B3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.B3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B3.ImageKey = "Iconsmind-Outline-Cursor-Click-2.ico"
        Me.B3.ImageList = Me.ImageList1
        Me.B3.Location = New System.Drawing.Point(499, 1)
        Me.B3.Margin = New System.Windows.Forms.Padding(6, 1, 0, 3)
        Me.B3.Name = "B3"
        Me.B3.Size = New System.Drawing.Size(95, 38)
        Me.B3.TabIndex = 9
        Me.B3.Text = "اختيار"
        Me.B3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.B3.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "download (4).jpg")
        Me.ImageList1.Images.SetKeyName(1, "Hopstarter-Sleek-Xp-Basic-Close-2.ico")
        Me.ImageList1.Images.SetKeyName(2, "Iconsmind-Outline-Cursor-Click-2.ico")
        Me.ImageList1.Images.SetKeyName(3, "Kyo-Tux-Phuzion-Sign-Select.ico")
        '
        'B4
        '
        Me.B4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.B4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B4.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.B4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B4.ImageKey = "Hopstarter-Sleek-Xp-Basic-Close-2.ico"
        Me.B4.ImageList = Me.ImageList1
        Me.B4.Location = New System.Drawing.Point(404, 1)
        Me.B4.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(95, 38)
        Me.B4.TabIndex = 10
        Me.B4.Text = "تجاهل"
        Me.B4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.B4.UseVisualStyleBackColor = False
        '
        'BtnTreeSearch
        '
        Me.BtnTreeSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnTreeSearch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnTreeSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnTreeSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnTreeSearch.ImageIndex = 0
        Me.BtnTreeSearch.ImageList = Me.ImageList1
        Me.BtnTreeSearch.Location = New System.Drawing.Point(309, 1)
        Me.BtnTreeSearch.Margin = New System.Windows.Forms.Padding(0, 1, 0, 3)
        Me.BtnTreeSearch.Name = "BtnTreeSearch"
        Me.BtnTreeSearch.Size = New System.Drawing.Size(95, 38)
        Me.BtnTreeSearch.TabIndex = 11
        Me.BtnTreeSearch.Text = "بحث شجري"
        Me.BtnTreeSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTreeSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnTreeSearch.UseVisualStyleBackColor = False
        Me.BtnTreeSearch.Visible = False
        '
        'DGrid01
        '
        Me.DGrid01.AllowUserToOrderColumns = True
        Me.DGrid01.AllowUserToResizeRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DGrid01.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGrid01.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGrid01.DefaultCellStyle = DataGridViewCellStyle5
        Me.DGrid01.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGrid01.EnableHeadersVisualStyles = False
        Me.DGrid01.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.DGrid01.Location = New System.Drawing.Point(4, 9)
        Me.DGrid01.MultiSelect = False
        Me.DGrid01.Name = "DGrid01"
        Me.DGrid01.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGrid01.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGrid01.RowHeadersVisible = False
        Me.DGrid01.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGrid01.Size = New System.Drawing.Size(595, 234)
        Me.DGrid01.TabIndex = 61
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGrid01)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 92)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(603, 247)
        Me.GroupBox2.TabIndex = 58
        Me.GroupBox2.TabStop = False
        '
        'Form45
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(611, 400)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblSelectString)
        Me.Controls.Add(Me.FLP2)
        Me.Controls.Add(Me.FLP1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form45"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FLP2.ResumeLayout(False)
        Me.FLP2.PerformLayout()
        Me.FLP1.ResumeLayout(False)
        CType(Me.DGrid01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events with Handles clauses.
    ''' </summary>
    Friend WithEvents RdPartOfWord As System.Windows.Forms.RadioButton
    Friend WithEvents RdFromFirst As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cBoxParamets As System.Windows.Forms.ComboBox
    Friend WithEvents searchTxt As System.Windows.Forms.TextBox
    Friend WithEvents RdWholWord As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' These five controls are Private, while the others are Friend and can be reached from
    ''' elsewhere in the assembly.
    ''' </summary>
    Private WithEvents btnNavPrev As System.Windows.Forms.Button
    Private WithEvents TxtTime As System.Windows.Forms.TextBox
    Private WithEvents lblSelectString As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TxtTime, TxtRowNo and lblSelectString are ReadOnly, so only code can change their text.
    ''' </summary>
    Private WithEvents TxtRowNo As System.Windows.Forms.TextBox
    Private WithEvents btnNavNext As System.Windows.Forms.Button
    Friend WithEvents FLP2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel
    ''' <summary>
    ''' B3, B4 and BtnTreeSearch all have a DialogResult of Cancel, so a click closes a form shown
    ''' with ShowDialog and returns Cancel unless a handler sets another result.
    ''' </summary>
    Friend WithEvents B3 As System.Windows.Forms.Button
    Friend WithEvents B4 As System.Windows.Forms.Button
    ''' <summary>
    ''' The button starts hidden because Visible is False.
    ''' </summary>
    Friend WithEvents BtnTreeSearch As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Cells change only through code, since EditMode is EditProgrammatically, and at most one full
    ''' row can be selected.
    ''' </summary>
    Friend WithEvents DGrid01 As System.Windows.Forms.DataGridView
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' DropDownList style means only items already in the list can be chosen.
    ''' </summary>
    Friend WithEvents CmbFields As System.Windows.Forms.ComboBox
End Class
