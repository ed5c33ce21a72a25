' Declares part of a Windows Forms window: its designer-created controls, form-level state,
' constructor and disposal. Event handlers can attach to the controls below because they are
' declared WithEvents, and the state fields start with the values set here whenever a Form4 is
' created.
Imports System.String
Imports System.Drawing.Printing
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls; each field stays Nothing until it is
    ''' assigned.
    ''' </summary>
    Friend WithEvents SaveDsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents CombNoCopy01 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnImpData As System.Windows.Forms.Button
    Friend WithEvents GText01Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GText02Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GText03Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GText04Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GText05Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents DGVP As System.Windows.Forms.DataGridView
    Friend WithEvents MskUDateA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtEstUserName As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstUserNo As System.Windows.Forms.TextBox
    Friend WithEvents MskUTimeA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents VatAccNoMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAccNameMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Prg1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ReDesWindow04TSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ACCNameMenuEn As System.Windows.Forms.ToolStripMenuItem

    Dim COLUMN_COUNT As Integer = 1
    Dim MSGS_JVC As New List(Of String)
    ''' <summary>
    ''' Starts at -1, which is outside every zero-based grid row index.
    ''' </summary>
    Dim m_EditingRow As Integer = -1
    ''' <summary>
    ''' Field initializers run before the constructor body, so every Form4 creates its own Form45,
    ''' Form15 and Form27 instances as soon as it is constructed.
    ''' </summary>
    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form27
    Dim BTN_STAT As Integer = 0
    Dim Prnt4DocNo As Integer = 0
    Dim mn As Integer = 0
    Dim page_no As Integer = 1
    Dim iCol As Integer
    Dim iRow As Integer
    Dim ucase As Integer = 0
    ''' <summary>
    ''' Starts as an empty list rather than Nothing, so it can be added to without a null check.
    ''' </summary>
    Dim c1_MaxLen As New List(Of Integer)
    Dim F4CloseAfterSave As Integer = 0
    Dim PrntDocNo As Integer = 0
    ''' <summary>
    ''' These six flags all start True for each new instance.
    ''' </summary>
    Dim V04New As Boolean = True
    Dim V04Edit As Boolean = True
    Dim V04Del As Boolean = True
    Dim V04Rev As Boolean = True
    Dim V04Sav As Boolean = True
    Dim V04Prt As Boolean = True
    Dim SmethngChnged4 As Boolean = False
    Private worker As MoveResizeControl.controlHandler
    Private rc As ResizeableControl
    Dim Frm04DesStat As Boolean = False
    Dim oList04 As New List(Of Control)

    ''' <summary>
    ''' InitializeComponent runs after the field initializers above, so the controls are built after
    ''' those helper forms already exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit dispose and only if one exists;
        ' during finalization only the base cleanup runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form call runs in both cases so the form's own handle and child controls are
        ' released.
        MyBase.Dispose(disposing)
    End Sub
End Class
