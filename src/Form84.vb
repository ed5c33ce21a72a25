' Declares, as fields, the controls of a Windows Forms window: a tab control with four tab pages,
' a grid, buttons, check boxes, combo boxes, text boxes, labels and layout panels. The
' DesignerGenerated attribute marks the class for the Visual Studio forms designer, and Partial
' lets other declarations of Form84 share these fields. Every control field is declared Friend
' WithEvents, so any method in the class can handle its events through a Handles clause, and other
' code in the same assembly can read or set the control directly.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form84
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Private and not WithEvents, so no Handles clause can target it; it stays Nothing until some
    ''' code assigns a container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' An ImageList stores images that controls such as a TabControl or Button can show by index or
    ''' key.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The four TabPage fields TP1, TP2, TP3 and TP4 are the pages this TabControl can hold.
    ''' </summary>
    Friend WithEvents TabControl01 As System.Windows.Forms.TabControl
    Friend WithEvents TP1 As System.Windows.Forms.TabPage
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    ''' <summary>
    ''' A DataGridView shows rows in cells, and it raises events that Handles clauses on this field
    ''' can catch.
    ''' </summary>
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents Txtnotes As System.Windows.Forms.TextBox
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents TxtVatPer As System.Windows.Forms.TextBox
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents TxtVatEnName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents TxtVatArName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The number text box, search button and name combo box are declared together, and the account
    ''' fields below repeat the same three-field pattern for each pair.
    ''' </summary>
    Friend WithEvents TxtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents BtnCustSearch As System.Windows.Forms.Button
    Friend WithEvents CmbCustName As System.Windows.Forms.ComboBox
    Friend WithEvents LblCustNo As System.Windows.Forms.Label
    Friend WithEvents LblCashAco As System.Windows.Forms.Label
    Friend WithEvents TP2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each WithEvents field re-binds its handlers when it is assigned a new control, because
    ''' Visual Basic detaches the handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents TxtRadCrAccNo As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CmbRadCrAccName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtRadDbAccNo As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CmbRadDbAccName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDeselCrAccNO As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CmbDeselCrAccName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDeselDbAccNO As System.Windows.Forms.TextBox
    Friend WithEvents BtnOwnerSearch As System.Windows.Forms.Button
    Friend WithEvents CmbDeselDbAccName As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbVatClass As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl6 As System.Windows.Forms.Label
    Friend WithEvents CmbVatType As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents TP3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Each CheckBox exposes a Boolean Checked property, and it raises CheckedChanged when that
    ''' value flips.
    ''' </summary>
    Friend WithEvents Chk301 As System.Windows.Forms.CheckBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Chk302 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk303 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk304 As System.Windows.Forms.CheckBox
    Friend WithEvents Txt04 As System.Windows.Forms.TextBox
    Friend WithEvents Chk305 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk306 As System.Windows.Forms.CheckBox
    Friend WithEvents TxtUrl As System.Windows.Forms.TextBox
    Friend WithEvents TP4 As System.Windows.Forms.TabPage
    Friend WithEvents FLP4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmbBrcList As System.Windows.Forms.ComboBox
    Friend WithEvents GRB0401 As System.Windows.Forms.GroupBox
    Friend WithEvents FLP41 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown returns a Decimal Value that its Minimum and Maximum properties keep within
    ''' range.
    ''' </summary>
    Friend WithEvents N010104 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lbl11DesNo As System.Windows.Forms.Label
    Friend WithEvents Lbl03Info As System.Windows.Forms.Label
    ''' <summary>
    ''' These are plain text boxes, so any numeric use of height or width must parse their Text
    ''' strings first.
    ''' </summary>
    Friend WithEvents TxtNHeight As System.Windows.Forms.TextBox
    Friend WithEvents TxtNWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Chk311 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk310 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk309 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk308 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The eight text boxes differ only in their name parts: En or Ar, then OmlaPrt or OmlaOne,
    ''' then G or S.
    ''' </summary>
    Friend WithEvents TxtEnOmlaPrtG As System.Windows.Forms.TextBox
    Friend WithEvents TxtEnOmlaPrtS As System.Windows.Forms.TextBox
    Friend WithEvents TxtArOmlaPrtG As System.Windows.Forms.TextBox
    Friend WithEvents TxtArOmlaPrtS As System.Windows.Forms.TextBox
    Friend WithEvents TxtEnOmlaOneG As System.Windows.Forms.TextBox
    Friend WithEvents TxtEnOmlaOneS As System.Windows.Forms.TextBox
    Friend WithEvents TxtArOmlaOneG As System.Windows.Forms.TextBox
    Friend WithEvents TxtArOmlaOneS As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These three Integer fields are Private and not controls, so they start at zero and only this
    ''' class can change them.
    ''' </summary>
    Private PageNumber As Integer
    Private i As Integer
    Private lasti As Integer
End Class
