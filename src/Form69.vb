' Declares part of the Windows Forms class Form69: a set of labels, text boxes, combo boxes, check
' boxes, menu items, group boxes, a date-time picker and a button held as Friend WithEvents
' fields, plus several private working fields, with no methods of its own. Because the class is
' Partial, these fields belong to the single Form69 type formed from every Partial Form69
' declaration, so code in any of those declarations can read them and handle their events.
Imports ADODB
Imports System.Drawing.Printing
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form69
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any Form69 method handle this control's events through a Handles clause;
    ''' assigning a different control to the field moves those handlers to the new control.
    ''' </summary>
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
    Friend WithEvents CmbDsnerName As System.Windows.Forms.ComboBox
    Friend WithEvents LblDsnerNo As System.Windows.Forms.Label
    Friend WithEvents LblDesign As System.Windows.Forms.Label
    Friend WithEvents ChkRcptDoc As System.Windows.Forms.CheckBox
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
    Friend WithEvents ReDesWindowTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChkCustServ As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSerchOriDocNo As System.Windows.Forms.TextBox
    Friend WithEvents GRB12 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkImpWrkCar As System.Windows.Forms.CheckBox
    Friend WithEvents CmbWrkImp As System.Windows.Forms.ComboBox
    Friend WithEvents BtnWrkImp As System.Windows.Forms.Button

    ''' <summary>
    ''' Class-level Dim makes these fields Private to Form69; iCol and iRow start at 0 until set.
    ''' </summary>
    Dim iCol As Integer
    Dim iRow As Integer
    ''' <summary>
    ''' Starts as Nothing, so a New List(Of Integer) must be assigned before Add or indexing, or a
    ''' NullReferenceException follows.
    ''' </summary>
    Dim c1_69_MaxLen As List(Of Integer)
    ''' <summary>
    ''' Both strings start as Nothing until assigned, so calling a member such as Length on them
    ''' first throws.
    ''' </summary>
    Dim datafrom As String
    Dim dataInto As String
    ''' <summary>
    ''' Both fields start as Nothing and are not declared WithEvents, so any events they raise must
    ''' be wired with AddHandler rather than Handles.
    ''' </summary>
    Dim worker As MoveResizeControl.controlHandler
    Dim rc As ResizeableControl

End Class
