' Declares the designer-managed parts of Form71: labels and text boxes for amounts before and
' after discount, VAT amounts, invoice cost, totals and a VAT number, a group box, a time picker,
' a set of search text boxes, and tool strip menu items for expiry date, amounts, VAT fields and
' item cost. Alongside the controls it holds integer column and row positions, two strings, and
' fields for a MoveResizeControl handler and resizeable control. Because the class is partial,
' these fields are shared with the rest of Form71's code.
Imports System.Data.OleDb
Imports ADODB
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports Zen.Barcode
Imports MoveResizeControl
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form71
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so methods elsewhere in Form71 can bind to its events
    ''' with Handles clauses, and reassigning a field moves those bindings to the new instance.
    ''' </summary>
    Friend WithEvents Label15 As System.Windows.Forms.Label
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
    Friend WithEvents ReDesWindow71TSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtSerchOriDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchVouTbl As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchTBLName As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchFileName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Dim at class level makes iCol and iRow private fields, and both start at 0 until assigned.
    ''' </summary>
    Dim iCol As Integer, iRow As Integer

    ''' <summary>
    ''' datafrom and dataInto start as Nothing, so code reading them must allow for that until they
    ''' are set.
    ''' </summary>
    Private datafrom As String
    Private dataInto As String

    ''' <summary>
    ''' worker and rc71 are plain fields rather than WithEvents, so no Handles clause can attach to
    ''' their events, and both stay Nothing until assigned.
    ''' </summary>
    Private worker As MoveResizeControl.controlHandler
    Private rc71 As ResizeableControl

End Class
