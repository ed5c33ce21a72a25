' Designer-declared form whose fields hold its controls: two masked text boxes, execute, delete,
' exit and other buttons, radio buttons and checkboxes in group boxes, a progress bar, and a text
' box for a SQL condition. Because the fields are declared WithEvents, event handlers elsewhere in
' the class can attach through Handles clauses. The form also keeps three string lists and six
' error strings for use by its other members. The constructor builds the controls, and Dispose
' releases the component container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, any handler that names one of these fields in a Handles clause is attached
    ''' when the field is assigned, and moves to the new instance if the field is reassigned.
    ''' </summary>
    Friend WithEvents MskTO As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MskFROM As System.Windows.Forms.MaskedTextBox
    Friend WithEvents BtnExe As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RdInd As System.Windows.Forms.RadioButton
    Friend WithEvents RdAll As System.Windows.Forms.RadioButton
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkCreditSale As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCashSale As System.Windows.Forms.CheckBox
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkCreditRePur As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCashRePur As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCreditPur As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCashPur As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCreditReSale As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCashReSale As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkPVat0204 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPVat0203 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPVat0202 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPVat0201 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRVat0104 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRVat0103 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRVat0102 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRVat0101 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPVat0205 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRVat0105 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkVou As System.Windows.Forms.CheckBox
    Friend WithEvents BtnVatTemp As System.Windows.Forms.Button
    Friend WithEvents ChkS01 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkS02 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkS04 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkS03 As System.Windows.Forms.CheckBox
    Friend WithEvents GRB5 As System.Windows.Forms.GroupBox
    Friend WithEvents RdDetails As System.Windows.Forms.RadioButton
    Friend WithEvents RdTotals As System.Windows.Forms.RadioButton
    Friend WithEvents TxtSqlCond As System.Windows.Forms.TextBox
    Friend WithEvents BtnCond As System.Windows.Forms.Button
    Friend WithEvents ChkCond As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' The lists are created with the form, so they are never Nothing, but they stay empty until
    ''' other code fills them.
    ''' </summary>
    Dim VatNo As New List(Of String)
    Dim VatAccNo As New List(Of String)
    Dim VatAccName As New List(Of String)
    ''' <summary>
    ''' The error strings start as empty strings rather than Nothing, so reading them, for example
    ''' their Length, works before anything is assigned.
    ''' </summary>
    Dim T88ErrStr01 As String = ""
    Dim T88ErrStr02 As String = ""
    Dim T88ErrStr03 As String = ""
    Dim T88ErrStr04 As String = ""
    Dim T88ErrStr05 As String = ""
    Dim T88ErrStr06 As String = ""

    ''' <summary>
    ''' InitializeComponent must run first, because each control field stays Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the managed container is left alone and only the base
            ' cleanup runs, and a container that was never created is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
