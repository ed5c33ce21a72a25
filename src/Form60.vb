' Declares the fields of a Windows Forms form. Most are controls: labels, text boxes, masked
' boxes, combo boxes, check boxes, group boxes, a flow layout panel, a grid, radio buttons and
' tool strip menu items. The rest are a few private working fields. The control fields are
' declared WithEvents, so methods with Handles clauses can receive their events.
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form60
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different control to one detaches its
    ''' Handles-bound handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents LblCust2Address As System.Windows.Forms.Label
    Friend WithEvents TxtCust2Address As System.Windows.Forms.TextBox
    Friend WithEvents LblCust2Mobile As System.Windows.Forms.Label
    Friend WithEvents TxtCust2Mobile As System.Windows.Forms.TextBox
    Friend WithEvents BtnCust2Search As System.Windows.Forms.Button
    Friend WithEvents CmbCust2Name As System.Windows.Forms.ComboBox
    Friend WithEvents LblCust2Accno As System.Windows.Forms.Label
    Friend WithEvents TxtCust2Accno As System.Windows.Forms.TextBox
    Friend WithEvents LblCust2No As System.Windows.Forms.Label
    Friend WithEvents VatClassNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatClassName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetOriginalDesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblvatNo As System.Windows.Forms.Label
    Friend WithEvents TxtvatNo As System.Windows.Forms.TextBox
    Friend WithEvents ItmCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChkSendEmail As System.Windows.Forms.CheckBox
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtSerchDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchTBLName As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchFileName As System.Windows.Forms.TextBox
    Friend WithEvents CombNoCopy01 As System.Windows.Forms.ComboBox
    Friend WithEvents TXT2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchVouTbl As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents MskUDateA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtEstUserName As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstUserNo As System.Windows.Forms.TextBox
    Friend WithEvents MskUTimeA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel
    ''' <summary>
    ''' Radio buttons that share one parent container are mutually exclusive, so checking one clears
    ''' the others there. Both the newly checked and the cleared button raise CheckedChanged.
    ''' </summary>
    Friend WithEvents BtnNew As System.Windows.Forms.RadioButton
    Friend WithEvents BtnEdit As System.Windows.Forms.RadioButton
    Friend WithEvents BtnDelete As System.Windows.Forms.RadioButton
    Friend WithEvents BtnReview As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSave As System.Windows.Forms.RadioButton
    Friend WithEvents Btnprint As System.Windows.Forms.RadioButton
    Friend WithEvents BtnExit As System.Windows.Forms.RadioButton
    Friend WithEvents DTPFTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents TGV As System.Windows.Forms.TextBox
    Friend WithEvents ReDesWindowTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GRB12 As System.Windows.Forms.GroupBox
    Friend WithEvents LblBaki As System.Windows.Forms.Label
    Friend WithEvents DGV801 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtCashPay As System.Windows.Forms.TextBox
    Friend WithEvents LblCashPay As System.Windows.Forms.Label
    Friend WithEvents ChkCustServ As System.Windows.Forms.CheckBox
    Friend WithEvents TxtSerchOriDocNo As System.Windows.Forms.TextBox
    Friend WithEvents GRB9 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkImpWrkCar As System.Windows.Forms.CheckBox
    Friend WithEvents CmbWrkImp As System.Windows.Forms.ComboBox
    Friend WithEvents BtnWrkImp As System.Windows.Forms.Button

    ''' <summary>
    ''' Fields declared with Dim at class level are Private. They start as Nothing for objects and
    ''' strings, or 0 for integers, until something assigns them.
    ''' </summary>
    Dim worker As MoveResizeControl.controlHandler
    Private rc As ResizeableControl
    ''' <summary>
    ''' In VB.NET a comma list after Dim gives both names the Integer type, and both start at 0.
    ''' </summary>
    Dim iCol, iRow As Integer
    ''' <summary>
    ''' This stays Nothing until a List is assigned, so calling Add or indexing it before then
    ''' throws NullReferenceException.
    ''' </summary>
    Dim c1_60_MaxLen As List(Of Integer)
    ''' <summary>
    ''' Both strings start as Nothing, not an empty string. VB's = operator treats Nothing as equal
    ''' to "", but calling a method such as .Length on them throws.
    ''' </summary>
    Dim datafrom As String
    Dim dataInto As String
End Class
