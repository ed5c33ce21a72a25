' Designer half of the Form38 partial class. It declares the form's controls as WithEvents fields
' so that handlers elsewhere in the class can bind to them, holds the form's state fields, and
' releases the designer's components when the form is disposed. The constructor has to run
' InitializeComponent before any control field is used, because each one is Nothing until then.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form38
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form is still disposed if releasing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from the finalizer, so other managed objects
            ' such as the container are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtGregNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbCostCenter As System.Windows.Forms.ComboBox
    Friend WithEvents LblCostNo As System.Windows.Forms.Label
    Friend WithEvents GText01Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GText02Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GText03Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GText04Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GText05Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents DGVP As System.Windows.Forms.DataGridView
    Friend WithEvents MskUDateA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtEstUserName As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstUserNo As System.Windows.Forms.TextBox
    Friend WithEvents MskUTimeA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnNew As System.Windows.Forms.RadioButton
    Friend WithEvents BtnEdit As System.Windows.Forms.RadioButton
    Friend WithEvents BtnDelete As System.Windows.Forms.RadioButton
    Friend WithEvents BtnReview As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSave As System.Windows.Forms.RadioButton
    Friend WithEvents Btnprint As System.Windows.Forms.RadioButton
    Friend WithEvents BtnExit As System.Windows.Forms.RadioButton
    Friend WithEvents ReDesWindow38TSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ACCNameMenuEn As System.Windows.Forms.ToolStripMenuItem

    Private COLUMN_COUNT As Integer = 1
    Private MSGS38 As New List(Of String)
    ''' <summary>
    ''' Starts at -1, which no zero-based grid row index can take, so it marks that no row is being
    ''' edited.
    ''' </summary>
    Private m_EditingRow As Integer = -1
    ''' <summary>
    ''' Field initializers create these three form instances for every Form38 as it is constructed,
    ''' before the constructor body and InitializeComponent run.
    ''' </summary>
    Dim FORM As New Form6
    Dim FORMT As New Form15
    Dim FORMC As New Form27
    Dim BTN_STAT As Integer = 0
    Dim mn As Integer = 0
    Dim page_no As Integer = 1
    Dim iCol, iRow As Integer
    Dim ucase As Integer = 0
    ''' <summary>
    ''' An upper bound of 15 gives sixteen elements, with indices 0 through 15.
    ''' </summary>
    Private c1_MaxLen(15) As Integer
    Dim F4CloseAfterSave As Integer = 0
    Dim Prnt38DocNo As Integer = 0
    Dim V38New As Boolean = True
    Dim V38Edit As Boolean = True
    Dim V38Del As Boolean = True
    Dim V38Rev As Boolean = True
    Dim V38Sav As Boolean = True
    Dim V38Prt As Boolean = True
    Dim SmethngChnged38 As Boolean = False
    Private worker As MoveResizeControl.controlHandler
    Private rc As ResizeableControl
    Private Frm38DesStat As Boolean = False
    Dim oList38 As New List(Of Control)

    ''' <summary>
    ''' InitializeComponent creates and lays out every control declared above, so any code that
    ''' touches them before this call finds Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
