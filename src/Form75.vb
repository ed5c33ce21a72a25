Option Explicit On
Option Strict On
Option Infer Off

Imports ADODB
Imports System.Drawing.Printing
Imports System.Math
Imports System
Imports Zen
Imports MoveResizeControl
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form75
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the controls and private state of a Windows Forms form whose labels and text boxes
    ''' are named for invoice amounts before and after discount and VAT, alongside menu items,
    ''' search text boxes, a combo box and a time picker. Because each control field is WithEvents,
    ''' methods with Handles clauses on it receive its events, and those handlers follow whatever
    ''' control is later assigned to the field.
    ''' </summary>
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
    ''' These menu items are WithEvents fields like the rest, so assigning Nothing or a different
    ''' item to one detaches its Handles-clause handlers from the old item and binds them to the new
    ''' one.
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
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtSerchVouTbl As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchTBLName As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchFileName As System.Windows.Forms.TextBox
    Friend WithEvents CombNoCopy01 As System.Windows.Forms.ComboBox
    Friend WithEvents TXT2 As System.Windows.Forms.TextBox
    Friend WithEvents DTPFTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents ReDesWindow75TSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtSerchOriDocNo As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Both start at 0, which is a valid cell position, before any cell has been recorded.
    ''' </summary>
    Private iCol As Integer
    Private iRow As Integer
    ''' <summary>
    ''' This list is Nothing until assigned, so calling Add or Count on it before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private c1_75_MaxLen As List(Of Integer)

    ''' <summary>
    ''' Both strings are Nothing until assigned, so calling their Length property before then
    ''' throws, while the Visual Basic Len function returns 0 for them.
    ''' </summary>
    Private datafrom As String
    Private dataInto As String


    ''' <summary>
    ''' This reference is Nothing until assigned, so none of its members can be used before then.
    ''' </summary>
    Private worker As MoveResizeControl.controlHandler              'made from move and resize control class
    ''' <summary>
    ''' This stays Nothing until it is assigned. Calling its members before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private rc75 As ResizeableControl
End Class
