' Declares one partial part of a Windows Forms form that holds its controls and its working state.
' The controls include radio buttons named as actions (edit, delete, review, save, print, exit),
' text boxes, combo boxes, masked date and time boxes and a context menu. State fields track rows,
' search status, button state, page numbering and per-action permission flags. The constructor
' runs InitializeComponent, and Dispose releases the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form13
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each action control is declared as a RadioButton rather than a Button.
    ''' </summary>
    Friend WithEvents BtnEdit As System.Windows.Forms.RadioButton
    Friend WithEvents BtnDelete As System.Windows.Forms.RadioButton
    Friend WithEvents BtnReview As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSave As System.Windows.Forms.RadioButton
    Friend WithEvents Btnprint As System.Windows.Forms.RadioButton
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
    Friend WithEvents MskUDateA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtEstUserName As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstUserNo As System.Windows.Forms.TextBox
    Friend WithEvents MskUTimeA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents PopUpMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ReDesWindow13TSM As System.Windows.Forms.ToolStripMenuItem

#Region "Decleration"


    Private LASTROW As Integer
    Private PREVIEWROW As Integer
    ''' <summary>
    ''' A new Form10 is built when this form's field initializers run, so each Form13 instance owns
    ''' its own Form10.
    ''' </summary>
    Dim FORM As New Form10
    Private searchopenstat As Boolean
    ''' <summary>
    ''' Starts True, while searchopenstat starts False.
    ''' </summary>
    Private STOPSEARCH As Boolean = True
    Dim MSGS13 As New List(Of String)


    '''''''''''''''''''  BUTTONS  ''''''''''''''''''''
    Dim BTN_STAT As Integer = 0

    ''' <summary>
    ''' page_no starts at 1, not 0.
    ''' </summary>
    Dim mn As Integer = 0, page_no As Integer = 1
    Dim F4CloseAfterSave As Integer = 0

    Dim Prnt13DocNo As Integer = 0

#Region "User Permissions"
    ''' <summary>
    ''' Every permission flag defaults to True, so each action is allowed unless other code clears
    ''' the flag.
    ''' </summary>
    Dim V13New As Boolean = True
    Dim V13Edit As Boolean = True
    Dim V13Del As Boolean = True
    Dim V13Rev As Boolean = True
    Dim V13Sav As Boolean = True
    Dim V13Prt As Boolean = True
#End Region

#Region "Resize-Move"
    Dim worker As MoveResizeControl.controlHandler

    Dim rc As ResizeableControl

    Dim Frm13DesStat As Boolean = False

#End Region

#End Region

    Dim oList13 As New List(Of Windows.Forms.Control)

    ''' <summary>
    ''' In VB, field initializers such as FORM, MSGS13 and oList13 run before this body, so they
    ''' exist before InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing, and the check skips it in that case; MyBase.Dispose runs
        ' either way.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
