' Declares, in the designer-generated half of the Form70 partial class, the controls and
' form-level fields that the form's other partial code works with. Every control here is Friend
' WithEvents, so handlers in other parts of the class can attach to it through Handles clauses,
' and other code in the same assembly can reach it. The Variables region holds state that the
' form's methods share; nothing in this file sets or reads it.
Imports System.Data.OleDb
Imports ADODB
Imports System.Drawing.Printing
Imports MoveResizeControl
Imports System.Media
Imports WINAPP.[Global]
Imports WINAPP.PublicClass
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form70
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The labels and text boxes from here on are only declared; none gets a value, a position or
    ''' any text in this file.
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
    ''' Declaring these menu items WithEvents lets click handlers bind to them; their text and
    ''' checked state are not set here.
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
    Friend WithEvents BtnCust2Search As System.Windows.Forms.Button
    Friend WithEvents CmbCust2Name As System.Windows.Forms.ComboBox
    Friend WithEvents LblCust2No As System.Windows.Forms.Label
    Friend WithEvents TxtCust2Accno As System.Windows.Forms.TextBox
    Friend WithEvents DTPFTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents ReDesWindow70TSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtSerchOriDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchVouTbl As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchTBLName As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchFileName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

#Region "Variables"
    ''' <summary>
    ''' These are form-level fields, so their values carry over between method calls instead of
    ''' being reset on each call.
    ''' </summary>
    Dim iCol As Integer, iRow As Integer
    ''' <summary>
    ''' The list is declared but not created here, so it is Nothing until other code assigns it, and
    ''' calling a member on it before then throws a NullReferenceException.
    ''' </summary>
    Dim c1_70_MaxLen As List(Of Integer)

    Dim datafrom As String
    Dim dataInto As String
    ''' <summary>
    ''' Both fields come from the imported MoveResizeControl library and stay Nothing until other
    ''' code in the class assigns them.
    ''' </summary>
    Dim worker As MoveResizeControl.controlHandler
    Dim rc70 As MoveResizeControl.ResizeableControl

#End Region

End Class
