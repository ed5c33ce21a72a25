' Declares the controls of a Windows Forms window as WithEvents fields, so that event handlers can
' be attached to them with Handles clauses, and adds private fields for state kept across the
' form's lifetime. The state covers a pair of integer positions, a list of integers, two strings
' and objects from the MoveResizeControl library. The imports bring OleDb and ADODB data access,
' printing and that library's types into scope for the rest of the partial class.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports ADODB
Imports MoveResizeControl.controlHandler

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new instance to any WithEvents field detaches Handles-bound handlers from the
    ''' old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents AmtAfVat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAccno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAccName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatClassNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatClassName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveDsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TGV As System.Windows.Forms.TextBox
    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnImpData As System.Windows.Forms.Button
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents CombNoCopy01 As System.Windows.Forms.ComboBox
    Friend WithEvents TXT2 As System.Windows.Forms.TextBox
    Friend WithEvents C1 As System.Windows.Forms.TextBox
    Friend WithEvents BUP As System.Windows.Forms.Button
    Friend WithEvents GRB5 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbSalesMan As System.Windows.Forms.ComboBox
    Friend WithEvents LblSalesManNo As System.Windows.Forms.Label
    Friend WithEvents LblSalesMan As System.Windows.Forms.Label
    Friend WithEvents DTPFTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents CombNo As System.Windows.Forms.ComboBox
    Friend WithEvents MskFDATE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents TXTNO As System.Windows.Forms.TextBox
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents GRB6 As System.Windows.Forms.GroupBox
    Friend WithEvents RdDlvryNo As System.Windows.Forms.RadioButton
    Friend WithEvents RdDlvryOk As System.Windows.Forms.RadioButton
    Friend WithEvents CmbCostCenter As System.Windows.Forms.ComboBox
    Friend WithEvents LblDlvry As System.Windows.Forms.Label
    Friend WithEvents LblCostCenter As System.Windows.Forms.Label
    Friend WithEvents LblCostCenterNo As System.Windows.Forms.Label
    Friend WithEvents CmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents TxtGregNo As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GRB8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The preview dialog shows something only once its Document property refers to a PrintDocument
    ''' such as pdocCoreSample.
    ''' </summary>
    Friend WithEvents ppdCoreSample As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents pdocCoreSample As System.Drawing.Printing.PrintDocument
    Friend WithEvents MskUDateA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtEstUserName As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstUserNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbStorName As System.Windows.Forms.ComboBox
    Friend WithEvents LblStorName As System.Windows.Forms.Label

    ''' <summary>
    ''' iCol and iRow start at zero and, being fields, keep their values between method calls.
    ''' </summary>
    Private iCol As Integer
    Private iRow As Integer
    ''' <summary>
    ''' The list is Nothing until it is created with New, so calling Add or indexing it before then
    ''' raises NullReferenceException.
    ''' </summary>
    Private c1_29_MaxLen As List(Of Integer)

    ''' <summary>
    ''' Both strings are Nothing until assigned.
    ''' </summary>
    Private datafrom As String
    Private dataInto As String
    ''' <summary>
    ''' Dim at class level declares private fields, and both stay Nothing until an instance is
    ''' assigned.
    ''' </summary>
    Dim worker As MoveResizeControl.controlHandler
    Dim rc73 As ResizeableControl

End Class
