' Declares the controls and private state of a Windows Forms form, plus its constructor and
' Dispose override. The controls are WithEvents fields, so handlers can bind to their events with
' Handles clauses. The MoveResizeControl import supplies the controlHandler and ResizeableControl
' types used by two fields.
Imports MoveResizeControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' BtnExit is typed as a RadioButton while the other buttons are Button controls.
    ''' </summary>
    Friend WithEvents BtnExit As System.Windows.Forms.RadioButton
    Friend WithEvents TxtGregNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbCurrencyDB As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCurrencyCR As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents BtnImpData As System.Windows.Forms.Button
    Friend WithEvents CombNoCopy01 As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BtnLandSearch As System.Windows.Forms.Button
    Friend WithEvents TxtLandNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtLandName As System.Windows.Forms.TextBox
    Friend WithEvents LblLand As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents MskUDateA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtEstUserName As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstUserNo As System.Windows.Forms.TextBox
    Friend WithEvents MskUTimeA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents BtnInvSrch As System.Windows.Forms.Button
    Friend WithEvents TxtInvLoc As System.Windows.Forms.TextBox
    Friend WithEvents PopUpMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ReDesWindow12TSM As System.Windows.Forms.ToolStripMenuItem

    Private LASTROW As Int32
    Private PREVIEWROW As Int32
    ''' <summary>
    ''' A new Form10 instance is created as a field initializer, so it exists before the constructor
    ''' body runs InitializeComponent.
    ''' </summary>
    Private FORM As New Form10

    Private searchopenstat As Boolean
    ''' <summary>
    ''' STOPSEARCH starts True, whereas searchopenstat defaults to False.
    ''' </summary>
    Private STOPSEARCH As Boolean = True

    Private MSGS_RE As New List(Of String)
    Private BTN_STAT As Int32 = 0
    Dim mn As Integer = 0
    Dim page_no As Integer = 1

    Dim F4CloseAfterSave As Int32 = 0
    Dim Prnt12DocNo As Int32 = 0

    ''' <summary>
    ''' The six V12 flags all start True.
    ''' </summary>
    Dim V12New As Boolean = True
    Dim V12Edit As Boolean = True
    Dim V12Del As Boolean = True
    Dim V12Rev As Boolean = True
    Dim V12Sav As Boolean = True
    Dim V12Prt As Boolean = True

    ''' <summary>
    ''' Both of these start as Nothing because nothing assigns them here.
    ''' </summary>
    Dim worker As MoveResizeControl.controlHandler
    Dim rc As ResizeableControl

    Dim Frm12DesStat As Boolean = False
    Dim oList12 As New List(Of Control)

    ''' <summary>
    ''' VB runs field initializers after the base constructor and before this body, so the preceding
    ''' fields are already set up when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is disposed only on an explicit Dispose call, not during
        ' finalization. The base Dispose call runs in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
