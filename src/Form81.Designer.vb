<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form81
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MskTo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblTo As System.Windows.Forms.Label
    Friend WithEvents MskFrom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ChkCashSales As System.Windows.Forms.CheckBox
    Friend WithEvents RdInd As System.Windows.Forms.RadioButton
    Friend WithEvents ChkCreditSales As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSAll As System.Windows.Forms.CheckBox
    Friend WithEvents GRB2 As System.Windows.Forms.Panel
    Friend WithEvents ChkReCreditSales As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReCashSales As System.Windows.Forms.CheckBox
    Friend WithEvents RdAll As System.Windows.Forms.RadioButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkDelvryDoc As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReceiptDoc As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReCreditPur As System.Windows.Forms.CheckBox
    Friend WithEvents ChkReCashPur As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCreditPur As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCashPur As System.Windows.Forms.CheckBox
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnAccSearch As System.Windows.Forms.Button
    Friend WithEvents CmbCustName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents Chk01 As System.Windows.Forms.CheckBox
    Friend WithEvents B4 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Chk02 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnItmSearch As System.Windows.Forms.Button
    Friend WithEvents CmbItmName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtItmNo As System.Windows.Forms.TextBox
    Friend WithEvents ChkAllLocs As System.Windows.Forms.CheckBox
    Friend WithEvents GRB3 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnIARep As System.Windows.Forms.Button
    Friend WithEvents TxtSqlCond As System.Windows.Forms.TextBox
    Friend WithEvents BtnCond As System.Windows.Forms.Button
    Friend WithEvents ChkCond As System.Windows.Forms.CheckBox
End Class
