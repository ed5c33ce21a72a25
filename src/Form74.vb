Imports System.Drawing.Printing
Imports System.Drawing.Color
Imports ADODB
Imports System.Math
Imports System.Object
Imports System.IO.File
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the controls that make up one part of the partial Form74 class, along with a few
    ''' private fields for later use. Every control field is declared WithEvents, so event handlers
    ''' elsewhere in the class can bind to them through Handles clauses. Assigning a new control to
    ''' one of these fields moves those bindings to that control. The private fields at the end
    ''' start at zero or Nothing, so code that reads them must run after they are set.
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
    Friend WithEvents LblVndr2Address As System.Windows.Forms.Label
    Friend WithEvents TxtVndr2Address As System.Windows.Forms.TextBox
    Friend WithEvents LblVndr2Mobile As System.Windows.Forms.Label
    Friend WithEvents TxtVndr2Mobile As System.Windows.Forms.TextBox
    Friend WithEvents BtnVndr2Search As System.Windows.Forms.Button
    ''' <summary>
    ''' Because this ComboBox is declared WithEvents, its selection and text events reach any
    ''' Handles clause in the class, but the field stays Nothing until a control is assigned to it.
    ''' </summary>
    Friend WithEvents CmbVndr2Name As System.Windows.Forms.ComboBox
    Friend WithEvents LblVndr2Accno As System.Windows.Forms.Label
    Friend WithEvents TxtVndr2Accno As System.Windows.Forms.TextBox
    Friend WithEvents LblVndr2No As System.Windows.Forms.Label
    ''' <summary>
    ''' Each ToolStripMenuItem from here on is a separate item that can carry its own Click handler
    ''' through WithEvents.
    ''' </summary>
    Friend WithEvents AmtBfDiscMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtDiscMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatPerMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAmtMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtAfVat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpDateMenu As System.Windows.Forms.ToolStripMenuItem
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
    ''' <summary>
    ''' A DateTimePicker always holds a value, so unlike the masked date and time boxes this field
    ''' is never empty.
    ''' </summary>
    Friend WithEvents DTPFTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents ReDesWindow74TSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtSerchOriDocNo As System.Windows.Forms.TextBox

    '==========
    '========== Declare
    '==========
    Private iCol As Integer
    ''' <summary>
    ''' iRow and iCol start at zero, which is also a valid first row and column index, so a zero
    ''' here cannot be told apart from an unset position.
    ''' </summary>
    Private iRow As Integer
    ''' <summary>
    ''' The list is declared but not created here, so it stays Nothing until assigned, and calling
    ''' Add or reading Count before then throws a NullReferenceException.
    ''' </summary>
    Private c1_74_MaxLen As List(Of Integer)
    ''' <summary>
    ''' datafrom and dataInto start as Nothing, not an empty string. VB's = comparison with ""
    ''' treats Nothing as equal, but calling a String method on them before they are assigned
    ''' throws.
    ''' </summary>
    Private datafrom As String
    Private dataInto As String
    ''' <summary>
    ''' worker and rc74 are Nothing until created, so any move or resize work on the layout has to
    ''' come after they are assigned.
    ''' </summary>
    Private worker As MoveResizeControl.controlHandler
    Private rc74 As ResizeableControl
End Class
