' Declares a Windows Forms form as designer-generated partial code. It holds the form's controls
' and its per-instance state: counters, an editing row index, permission-style flags, lists and a
' Form45 instance. The constructor builds the controls, and Dispose releases the designer's
' component container before the base form cleans up.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Reflection.Emit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form48
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning another control to one
    ''' of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents TxtLwhaNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtShasiNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbOwnerType As System.Windows.Forms.ComboBox
    Friend WithEvents LblOwnerType As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LblMaintNotes As System.Windows.Forms.Label
    Friend WithEvents TxtMaintNotes As System.Windows.Forms.TextBox
    Friend WithEvents TxtItmName As System.Windows.Forms.TextBox
    Friend WithEvents LblMaintDayes As System.Windows.Forms.Label
    Friend WithEvents LblStartDate As System.Windows.Forms.Label
    Friend WithEvents LblMaintKM As System.Windows.Forms.Label
    Friend WithEvents TxtMaintDayes As System.Windows.Forms.TextBox
    Friend WithEvents TxtMaintKM As System.Windows.Forms.TextBox
    Friend WithEvents LblItm As System.Windows.Forms.Label
    Friend WithEvents TxtItmNo As System.Windows.Forms.TextBox
    Friend WithEvents BtnItmSearch As System.Windows.Forms.Button
    Friend WithEvents TxtItmPrice As System.Windows.Forms.TextBox
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents BtnAddWay As System.Windows.Forms.Button
    Friend WithEvents MskStartDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents RdMaintWithDayes As System.Windows.Forms.RadioButton
    Friend WithEvents RdMaintWithKM As System.Windows.Forms.RadioButton
    Friend WithEvents LblItmMaintKind As System.Windows.Forms.Label
    Friend WithEvents LblKmRead As System.Windows.Forms.Label
    Friend WithEvents TxtKmRead As System.Windows.Forms.TextBox

    Private COLUMN_COUNT As Integer = 1
    ''' <summary>
    ''' Starts at -1, which is below any valid zero-based row index.
    ''' </summary>
    Private m_EditingRow As Integer = -1
    ''' <summary>
    ''' A new Form45 is created for every Form48 instance, during field initialization and before
    ''' the constructor body runs.
    ''' </summary>
    Dim FORM As New Form45

    Private BTN_STAT As Integer = 0

    Dim Prnt48DocNo As Integer = 0

    Dim mn As Integer = 0
    Dim page_no As Integer = 1

    Dim iCol As Integer
    Dim iRow As Integer
    Dim ucase As Integer = 0
    ''' <summary>
    ''' No New here, so this stays Nothing until it is assigned, and reading it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim c1_48_MaxLen As List(Of Integer)
    Dim F48CloseAfterSave As Integer = 0
    Private DgvTabEntrRelate As Boolean = False    '' متغير لكتب عند محاولة كتابة كود لاصناف غير موجودة

    Private ImpoerdataCase As Boolean = False

    Private Order48ToPrint As Boolean = False  '' متغير لتخزن ماذا نريد طباعته اذا كان الامر شراء او امر بيع
    ''' <summary>
    ''' All six flags start True for each new instance.
    ''' </summary>
    Dim V48New As Boolean = True
    Dim V48Edit As Boolean = True
    Dim V48Del As Boolean = True
    Dim V48Rev As Boolean = True
    Dim V48Sav As Boolean = True
    Dim V48Prt As Boolean = True
    Dim MSGS48 As New List(Of String)
    Dim worker As MoveResizeControl.controlHandler
    Dim rc48 As ResizeableControl
    Dim Frm48DesStat As Boolean = False

    Dim oList48 As New List(Of Control)

    ''' <summary>
    ''' VB runs the field initializers above after the base constructor and before
    ''' InitializeComponent creates and wires the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose runs even if disposing the components throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
