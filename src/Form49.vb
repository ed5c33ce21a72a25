' Partial form class that declares the form's controls and a few private fields. Every control
' field is `Friend WithEvents`, so handlers elsewhere in the class can attach with `Handles`
' clauses, and other code in the assembly can reach them. The controls are group boxes, labels,
' text boxes, masked text boxes, combo boxes, check boxes, buttons, a date-time picker and a data
' grid. The trailing fields hold a string list, two helper objects, a flag and a control list.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form49
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GRB33 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl03LastEventIndex As System.Windows.Forms.Label
    Friend WithEvents Btn03Exit As System.Windows.Forms.Button
    Friend WithEvents Txt03Currkm As System.Windows.Forms.TextBox
    Friend WithEvents Lbl03EventInfo As System.Windows.Forms.Label
    Friend WithEvents Btn03SaveEvent As System.Windows.Forms.Button
    Friend WithEvents Cmb03EngName As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb03TechName As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl302 As System.Windows.Forms.Label
    Friend WithEvents Lbl304 As System.Windows.Forms.Label
    Friend WithEvents DTP03EventTime As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' This is a `MaskedTextBox`, so the date arrives as masked text to be parsed, unlike
    ''' `DTP03EventTime`, which yields a `DateTime`.
    ''' </summary>
    Friend WithEvents Msk03EventDATE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Lbl303 As System.Windows.Forms.Label
    Friend WithEvents Cmb03Event As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl301 As System.Windows.Forms.Label
    Friend WithEvents GRB43 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl04Info32 As System.Windows.Forms.Label
    Friend WithEvents Btn04EvDel As System.Windows.Forms.Button
    Friend WithEvents Lbl04Info31 As System.Windows.Forms.Label
    Friend WithEvents GRB42 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV4 As System.Windows.Forms.DataGridView
    Friend WithEvents GRB41 As System.Windows.Forms.GroupBox
    Friend WithEvents Msk04EvToDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Btn04EvHstry As System.Windows.Forms.Button
    ''' <summary>
    ''' The name has a `Txt` prefix, but the declared type is `Button`, so only button members
    ''' apply.
    ''' </summary>
    Friend WithEvents Txt04SearchCard As System.Windows.Forms.Button
    Friend WithEvents Txt04CustName As System.Windows.Forms.TextBox
    Friend WithEvents Txt04CardNo As System.Windows.Forms.TextBox
    Friend WithEvents Chk04CardEv As System.Windows.Forms.CheckBox
    Friend WithEvents Msk04EvFromDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Chk04EvToDate As System.Windows.Forms.CheckBox
    Friend WithEvents Btn03EventExec As System.Windows.Forms.Button

    ''' <summary>
    ''' It is declared without `New`, so it stays `Nothing` until assigned.
    ''' </summary>
    Private MSGS49 As List(Of String)
    ''' <summary>
    ''' `Dim` at class level makes these fields `Private`, like `MSGS49`.
    ''' </summary>
    Dim worker As MoveResizeControl.controlHandler
    Dim rc49 As ResizeableControl
    ''' <summary>
    ''' A `Boolean` field starts `False` until code sets it.
    ''' </summary>
    Dim Frm49DesStat As Boolean
    ''' <summary>
    ''' Like `MSGS49`, the list is `Nothing` until assigned.
    ''' </summary>
    Private oList49 As List(Of Control)
End Class
