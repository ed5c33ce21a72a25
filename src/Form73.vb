Imports MoveResizeControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared Friend WithEvents, so code anywhere in the assembly can reach this control and any
    ''' method of the class can bind its events with a Handles clause; assigning a new instance to
    ''' the field moves those bindings to it.
    ''' </summary>
    Friend WithEvents LblAmontBDisc As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox only holds text, so any amount kept here must be parsed before arithmetic and
    ''' formatted again when shown.
    ''' </summary>
    Friend WithEvents TxtAmntTot As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents BtnImpData As System.Windows.Forms.Button
    ''' <summary>
    ''' This is declared as a Label despite its prefix, so the user cannot type into it.
    ''' </summary>
    Friend WithEvents TxtGregNo As System.Windows.Forms.Label
    ''' <summary>
    ''' When a ComboBox's style lets the user type, its Text and SelectedItem can differ, so code
    ''' must pick which of the two it reads.
    ''' </summary>
    Friend WithEvents CmbCostCenter As System.Windows.Forms.ComboBox
    Friend WithEvents BUP As System.Windows.Forms.Button
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    ''' <summary>
    ''' RadioButtons that share one parent container exclude each other, so checking this or
    ''' RdDlvryNo clears the other only while both sit in the same container.
    ''' </summary>
    Friend WithEvents RdDlvryOk As System.Windows.Forms.RadioButton
    Friend WithEvents CmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents GRB6 As System.Windows.Forms.GroupBox
    Friend WithEvents RdDlvryNo As System.Windows.Forms.RadioButton
    Friend WithEvents CombNo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Its Text can be partly typed or not a real date; MaskCompleted tells whether every required
    ''' position of the mask is filled.
    ''' </summary>
    Friend WithEvents MskFDATE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents TXTNO As System.Windows.Forms.TextBox
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents GRB5 As System.Windows.Forms.GroupBox
    Friend WithEvents C1 As System.Windows.Forms.TextBox
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents TGV As System.Windows.Forms.TextBox
    Friend WithEvents GRB8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A FlowLayoutPanel places its children one after another in collection order and ignores
    ''' their Location, so moving a child means changing its index or margins.
    ''' </summary>
    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TxtItmQnt As System.Windows.Forms.TextBox
    Friend WithEvents LblTOTDB As System.Windows.Forms.Label
    Friend WithEvents TxtInvCost As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents AmtBfDiscMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtDiscMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatPerMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAmtMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtAfVat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAccno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAccName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatClassNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatClassName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmbCustName As System.Windows.Forms.ComboBox
    Friend WithEvents LblCustNo As System.Windows.Forms.Label
    Friend WithEvents TxtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents LblCashAco As System.Windows.Forms.Label
    Friend WithEvents ExpDateMenu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Unlike the masked date and time boxes, a DateTimePicker always holds a valid DateTime value.
    ''' </summary>
    Friend WithEvents DTPFTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents ReDesWindow73TSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtSerchOriDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchVouTbl As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchTBLName As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchFileName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Integer fields start at zero, which is also a valid first index, so zero alone cannot show
    ''' that no column or row has been recorded yet.
    ''' </summary>
    Private iCol As Integer
    Private iRow As Integer

    ''' <summary>
    ''' Nothing until assigned, like the other list fields.
    ''' </summary>
    Private c1_73_MaxLen As List(Of Integer)

    ''' <summary>
    ''' Starts as Nothing, so calling a String method on it before it is assigned throws a
    ''' NullReferenceException.
    ''' </summary>
    Private datafrom As String
    Private dataInto As String

    ''' <summary>
    ''' Both stay Nothing until assigned, so any layout rearranging code must create them first.
    ''' </summary>
    Private worker As controlHandler
    Private rc73 As ResizeableControl

End Class
