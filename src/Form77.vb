' Declares the controls and private state for the Form77 Windows Forms partial class. The controls
' are a group box of labels for discount, VAT and total amounts, text boxes for invoice cost,
' total amount and VAT number, menu items named after amount, VAT and cost fields, a time picker,
' and a row of search text boxes. WithEvents lets Handles clauses in the class bind to these
' controls' events.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The value labels, named for VAT amount, total after VAT and amounts before and without
    ''' discount, sit among the numbered caption labels.
    ''' </summary>
    Friend WithEvents GRB11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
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
    ''' These ToolStripMenuItems are named after columns such as expiry date, discount, VAT account
    ''' and class, and item cost.
    ''' </summary>
    Friend WithEvents ExpDateMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtBfDiscMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtDiscMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatPerMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAmtMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtAfVat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAccno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAccName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatClassNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatClassName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblvatNo As System.Windows.Forms.Label
    Friend WithEvents TxtvatNo As System.Windows.Forms.TextBox
    Friend WithEvents ItmCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DTPFTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents ReDesWindow77TSM As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The search text boxes are named for the original document number, voucher table, document
    ''' number, table name and file name.
    ''' </summary>
    Friend WithEvents TxtSerchOriDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchVouTbl As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchTBLName As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchFileName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' iCol and iRow are plain Integer fields, so they start at 0 until assigned.
    ''' </summary>
    Private iCol As Integer
    Private iRow As Integer
    ''' <summary>
    ''' This list stays Nothing until a New List is assigned, so calling Add or indexing before that
    ''' throws a NullReferenceException.
    ''' </summary>
    Private c1_77_MaxLen As List(Of Integer)
    'User Permision List of Control

    Private datafrom As String
    ''' <summary>
    ''' datafrom and dataInto hold Nothing until the class assigns them.
    ''' </summary>
    Private dataInto As String
    ''' <summary>
    ''' worker and rc77 are not declared WithEvents, so any events they raise can only be handled
    ''' through AddHandler.
    ''' </summary>
    Private worker As MoveResizeControl.controlHandler
    Private rc77 As ResizeableControl

End Class
