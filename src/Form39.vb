' Declares the designer-side state of Form39: its Windows Forms controls, working fields and the
' standard constructor and Dispose pair. The controls are declared WithEvents, so event handlers
' in the rest of the class can bind to them through Handles clauses. The plain fields hold
' editing, paging, privilege and layout state, and other members of the class read and change
' them. The constructor only builds the controls; Dispose releases the shared components container
' before the base form tears down.
Imports ADODB
Imports Zen.Barcode
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets other code in the same assembly reach these controls directly, not only
    ''' this form.
    ''' </summary>
    Friend WithEvents LblCostCenter As System.Windows.Forms.Label
    Friend WithEvents TxtGregNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtGRef As System.Windows.Forms.TextBox
    Friend WithEvents LblGRef As System.Windows.Forms.Label
    Friend WithEvents TxtGNotes As System.Windows.Forms.TextBox
    Friend WithEvents LblGNotes As System.Windows.Forms.Label
    Friend WithEvents ppdCoreSample As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents GRB4 As System.Windows.Forms.GroupBox
    Friend WithEvents TXTDFRNT As System.Windows.Forms.TextBox
    Friend WithEvents LblDFRNT As System.Windows.Forms.Label
    Friend WithEvents TXTTOTCR As System.Windows.Forms.TextBox
    Friend WithEvents LblTOTCR As System.Windows.Forms.Label
    Friend WithEvents TXTTOTDB As System.Windows.Forms.TextBox
    Friend WithEvents LblTOTDB As System.Windows.Forms.Label
    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel
    ''' <summary>
    ''' The delete, review, save, print and exit actions are declared as RadioButton rather than
    ''' Button.
    ''' </summary>
    Friend WithEvents BtnDelete As System.Windows.Forms.RadioButton
    Friend WithEvents BtnReview As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSave As System.Windows.Forms.RadioButton
    Friend WithEvents Btnprint As System.Windows.Forms.RadioButton
    Friend WithEvents BtnExit As System.Windows.Forms.RadioButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents DGVP As System.Windows.Forms.DataGridView
    Friend WithEvents MskUDateA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtEstUserName As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstUserNo As System.Windows.Forms.TextBox
    Friend WithEvents MskUTimeA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ReDesWindow39TSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ACCNameMenuEn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CombCrAccEn As System.Windows.Forms.ComboBox

    '# CONSTANTS 
    Private COLUMN_COUNT As Integer = 1
    Private MSGS39 As New List(Of String)

    '# VARIABLES
    Private m_EditingRow As Integer = -1

    ''' <summary>
    ''' These field initializers create one Form6, one Form15 and one Form27 for each Form39
    ''' instance, and they run before the constructor body.
    ''' </summary>
    Dim FORM As New Form6
    Dim FORMT As New Form15
    Dim FORMC As New Form27
    ''' <summary>
    ''' In VB, Nothing assigned to an Integer is 0, so BTN_STAT starts at 0.
    ''' </summary>
    Dim BTN_STAT As Integer = Nothing
    '----------------------------------------------
    Dim mn As Integer = 0
    Dim page_no As Integer = 1
    '----------------------------------------------
    Dim iCol As Integer 'column index
    Dim iRow As Integer 'row index
    '----------------------------------------------
    Dim ucase As Integer = 0
    '----------------------------------------------
    Dim c1_MaxLen(15) As Integer
    '-------------------------------------------------------------------------------
    Dim F4CloseAfterSave As Integer = 0
    '-------------------------------------------------------------------------------
    Dim Prnt39DocNo As Integer = 0
    '------------REPLACE PRIVS
    Dim V39New As Boolean = True
    ''' <summary>
    ''' Every permission flag starts True and keeps that value unless other code changes it.
    ''' </summary>
    Dim V39Edit As Boolean = True
    Dim V39Del As Boolean = True
    Dim V39Rev As Boolean = True
    Dim V39Sav As Boolean = True
    Dim V39Prt As Boolean = True
    ''' <summary>
    ''' Starts False for a new instance.
    ''' </summary>
    Dim SmethngChnged39 As Boolean = False
    '--------------------
    Private worker As MoveResizeControl.controlHandler
    Private rc As ResizeableControl
    Dim Frm39DesStat As Boolean = False
    Private oList39 As New List(Of Control)

    ''' <summary>
    ''' InitializeComponent has to run before any code touches the WithEvents controls declared
    ''' above, because they are Nothing until then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the components
        ' throws.
        Try
            ' The components are only released when Dispose was called explicitly, that is with
            ' disposing True, and only when the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
