' Declares the designer half of a Windows Forms form: the child controls, a few private state
' fields, the constructor and the disposal override. Because the class is Partial, every other
' Partial Form20 declaration is merged with it into one class, so handlers declared elsewhere can
' bind to these controls. Control fields are declared WithEvents so that event handlers can attach
' to them through Handles clauses. The constructor runs InitializeComponent for each new instance,
' and Dispose releases the components container before the base form cleans up.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports MoveResizeControl
Imports Zen.Barcode 'required for barcode generateing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form20
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is WithEvents, so assigning a new control to one of these fields
    ''' detaches the Handles-bound handlers from the old control and attaches them to the new one.
    ''' Swapping a control at run time therefore keeps its event wiring.
    ''' </summary>
    Friend WithEvents Combinvno As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl52 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.RadioButton
    Friend WithEvents CombNoCopy01 As System.Windows.Forms.ComboBox
    Friend WithEvents GRB5 As System.Windows.Forms.GroupBox
    Friend WithEvents MskAuthDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtAuthRef As System.Windows.Forms.TextBox
    Friend WithEvents TxtAuthAmount As System.Windows.Forms.TextBox
    Friend WithEvents LblLand As System.Windows.Forms.Label
    Friend WithEvents Lbl53 As System.Windows.Forms.Label
    Friend WithEvents CmbAuthCity As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl51 As System.Windows.Forms.Label
    ''' <summary>
    ''' A PrintPreviewDialog renders whatever PrintDocument is set as its Document property, and the
    ''' pages it shows come from that document's PrintPage event.
    ''' </summary>
    Friend WithEvents pdocCoreSample As System.Drawing.Printing.PrintDocument
    Friend WithEvents ppdCoreSample As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents BtnDelete As System.Windows.Forms.RadioButton
    Friend WithEvents TxtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents Btnprint As System.Windows.Forms.RadioButton
    Friend WithEvents TxtGregNo As System.Windows.Forms.TextBox
    Friend WithEvents BtnNew As System.Windows.Forms.RadioButton
    Friend WithEvents BtnReview As System.Windows.Forms.RadioButton
    Friend WithEvents MskUDateA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtOwnerName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BtnCarSearch As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BtnExit As System.Windows.Forms.RadioButton
    Friend WithEvents MskDelegTo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnEdit As System.Windows.Forms.RadioButton
    Friend WithEvents CmbLicenseCity As System.Windows.Forms.ComboBox
    Friend WithEvents MskDelegFrom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtAuthDayes As System.Windows.Forms.TextBox
    Friend WithEvents Lbl41 As System.Windows.Forms.Label
    Friend WithEvents CmbInsufactory As System.Windows.Forms.ComboBox
    Friend WithEvents TxtOwnerNo As System.Windows.Forms.TextBox
    Friend WithEvents Lbl42 As System.Windows.Forms.Label
    Friend WithEvents Lbldb3 As System.Windows.Forms.Label
    Friend WithEvents TxtAuthNotes As System.Windows.Forms.TextBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Lbl43 As System.Windows.Forms.Label
    Friend WithEvents GRB4 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbEmp As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtEstUserName As System.Windows.Forms.TextBox
    Friend WithEvents BUP As System.Windows.Forms.Button
    Friend WithEvents CmbDocNo As System.Windows.Forms.ComboBox
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnImpData As System.Windows.Forms.Button
    Friend WithEvents BDN As System.Windows.Forms.Button
    Friend WithEvents MskFDATE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents TxtDocNo As System.Windows.Forms.TextBox
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents TxtCustName As System.Windows.Forms.ComboBox
    Friend WithEvents Lblcr1 As System.Windows.Forms.Label
    Friend WithEvents Lbldb1 As System.Windows.Forms.Label
    Friend WithEvents GRB3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtVou As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtNxtFinMat As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtComPrd As System.Windows.Forms.TextBox
    Friend WithEvents TxtComAmnt As System.Windows.Forms.TextBox
    Friend WithEvents BtnOwnerSearch As System.Windows.Forms.Button
    Friend WithEvents TxtLwhano As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstUserNo As System.Windows.Forms.TextBox
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkCancelDocEnd As System.Windows.Forms.CheckBox
    Friend WithEvents MskUTimeA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GRB6 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDocEnd As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MskDelegExt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnDelExt As System.Windows.Forms.Button
    Friend WithEvents BtnAddExt As System.Windows.Forms.Button
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents MskLastDelegExt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnCnclExt As System.Windows.Forms.Button
    Friend WithEvents LblDelegInfo As System.Windows.Forms.Label

    ''' <summary>
    ''' Fields without an initializer start at 0. STOPSEARCH starts True, page_no starts at 1, and
    ''' BTN_STAT, mn, F10CloseAfterSave and Prnt10DocNo start at 0 explicitly.
    ''' </summary>
    Private LASTROW As Integer
    Private PREVIEWROW As Integer
    Private STOPSEARCH As Boolean = True
    ''' <summary>
    ''' In Visual Basic, Dim at class level is Private. The 50 here is the upper bound, not the
    ''' length, so the array holds 51 strings at indexes 0 through 50.
    ''' </summary>
    Dim MSGS_RE(50) As String
    Private BTN_STAT As Integer = 0
    Private mn As Integer = 0
    Private page_no As Integer = 1
    Private F10CloseAfterSave As Integer = 0
    Private Prnt10DocNo As Integer = 0

    ''' <summary>
    ''' InitializeComponent runs here once per instance, before any other code in the constructor.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components container
        ' throws, so the form's own handle and resources are still released.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' are left alone. The Nothing check covers a form with no container-owned components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
