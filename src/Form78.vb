' Declares, as one part of the Form78 partial class, the controls the form holds along with a few
' form-level fields; the DesignerGenerated attribute ties the class to the Windows Forms designer.
' Controls are Friend WithEvents, so handlers in this class can bind to them through Handles
' clauses, and other code in the same assembly can reach them. The fields below hold state shared
' across the class's methods.
Imports ADODB
Imports System.Collections.Generic
Imports System.Drawing.Drawing2D
Imports MoveResizeControl
Imports System.Data.SqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form78
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblTOTDB As System.Windows.Forms.Label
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
    ''' These are ToolStripMenuItem objects rather than controls on the form surface, so they only
    ''' appear once added to a menu or context menu strip.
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
    Friend WithEvents VatClassName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DTPFTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents ReDesWindow78TSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtSerchOriDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchVouTbl As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchTBLName As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchFileName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Dim at class level makes these fields Private, and both start at 0 until a method assigns
    ''' them.
    ''' </summary>
    Dim iCol As Integer  'Cells Index as Columns
    Dim iRow As Integer 'Cells Index as Rows
    ''' <summary>
    ''' Declared without New, so the list is Nothing until a method creates it; Add or indexing
    ''' before then throws NullReferenceException.
    ''' </summary>
    Dim c1_78_MaxLen As List(Of Integer)
    ''' <summary>
    ''' Both strings start as Nothing, not as empty strings.
    ''' </summary>
    Dim datafrom As String
    Dim dataInto As String
    ''' <summary>
    ''' Declared without WithEvents, so Handles clauses cannot bind to events on this object.
    ''' </summary>
    Private worker As controlHandler
    Dim rc78 As ResizeableControl

End Class
