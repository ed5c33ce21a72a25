' Declares the fields of a Windows Forms form: WithEvents controls for amount and VAT figures,
' menu items, check boxes, numbered note boxes, a time picker and search boxes, plus plain state
' fields. Because the class is Partial, these declarations join any other Partial Form72
' declarations into a single class. Each WithEvents field lets a method with a matching Handles
' clause receive that control's events, and assigning a new control to the field moves those
' handlers to it. The Imports let ADODB, Zen.Barcode, printing and MoveResizeControl types be
' written without their namespace.
Imports ADODB
Imports Zen.Barcode
Imports System.Drawing.Printing
Imports MoveResizeControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These labels and text boxes are grouped by their names around amounts before and after
    ''' discount and VAT.
    ''' </summary>
    Friend WithEvents LblVatAmnt As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblTotAmntAfVat As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblAmWithoutDisc As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblAmontBDisc As System.Windows.Forms.Label
    Friend WithEvents TxtInvCost As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtAmntTot As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' These menu items are declared WithEvents, so their Click events can be bound with Handles
    ''' clauses rather than AddHandler.
    ''' </summary>
    Friend WithEvents ExpDateMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtBfDiscMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtDiscMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatPerMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAmtMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtAfVat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAccno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAccName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatClassNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Both check boxes are separate fields, so code has to read each one's Checked value on its
    ''' own.
    ''' </summary>
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' GRB12 is typed as a GroupBox.
    ''' </summary>
    Friend WithEvents GRB12 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' There are fourteen TxtNot text boxes (01 to 14) and seven LblNot labels (01 to 07). They are
    ''' declared out of numeric order, which has no effect on behaviour.
    ''' </summary>
    Friend WithEvents TxtNot14 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNot13 As System.Windows.Forms.TextBox
    Friend WithEvents LblNot07 As System.Windows.Forms.Label
    Friend WithEvents TxtNot12 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNot10 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNot11 As System.Windows.Forms.TextBox
    Friend WithEvents LblNot06 As System.Windows.Forms.Label
    Friend WithEvents TxtNot09 As System.Windows.Forms.TextBox
    Friend WithEvents LblNot05 As System.Windows.Forms.Label
    Friend WithEvents TxtNot08 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNot06 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNot07 As System.Windows.Forms.TextBox
    Friend WithEvents LblNot04 As System.Windows.Forms.Label
    Friend WithEvents TxtNot05 As System.Windows.Forms.TextBox
    Friend WithEvents LblNot03 As System.Windows.Forms.Label
    Friend WithEvents TxtNot04 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNot02 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNot03 As System.Windows.Forms.TextBox
    Friend WithEvents LblNot02 As System.Windows.Forms.Label
    Friend WithEvents TxtNot01 As System.Windows.Forms.TextBox
    Friend WithEvents LblNot01 As System.Windows.Forms.Label
    ''' <summary>
    ''' DTPFTime is a DateTimePicker, so its Value is always a DateTime and never free text.
    ''' </summary>
    Friend WithEvents DTPFTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents ReDesWindow72TSM As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The five TxtSerch text boxes are declared like the other controls.
    ''' </summary>
    Friend WithEvents TxtSerchOriDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchVouTbl As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchTBLName As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchFileName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The % type character declares an Integer, so this field starts at 0.
    ''' </summary>
    ''' <summary>
    ''' The % suffix applies to each name, so all four fields are Integer and start at 0.
    ''' </summary>
    Private iCol%, iRow%

    ''' <summary>
    ''' Both strings start as Nothing until code assigns them.
    ''' </summary>
    Private datafrom As String
    Private dataInto As String

    ''' <summary>
    ''' This field is fully qualified, while the Imports of MoveResizeControl is what lets
    ''' ResizeableControl on the next line be written without its namespace.
    ''' </summary>
    Private worker As MoveResizeControl.controlHandler
    ''' <summary>
    ''' worker and rc72 are not WithEvents, so any events they raise can be handled only through
    ''' AddHandler. Each starts as Nothing until it is assigned.
    ''' </summary>
    Private rc72 As ResizeableControl

End Class
