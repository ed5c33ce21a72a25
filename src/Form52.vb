' Holds the designer fields and working state for a Windows form that has a data grid, a photo
' button and a file dialog, and it handles the form's construction and disposal. The constructor
' builds the controls, and Dispose releases the designer component container before it disposes
' the base form.
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form52
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents makes any method with a Handles clause for one of these controls attach
    ''' automatically whenever that field is assigned.
    ''' </summary>
    Friend WithEvents CmbMaintKind As System.Windows.Forms.ComboBox
    Friend WithEvents LblMaintKind As System.Windows.Forms.Label
    Friend WithEvents LblFuelType As System.Windows.Forms.Label
    Friend WithEvents TxtCarProblem As System.Windows.Forms.TextBox
    Friend WithEvents ChkCarOkRec As System.Windows.Forms.CheckBox
    Friend WithEvents LblEmpRecName As System.Windows.Forms.Label
    Friend WithEvents TxtEmpRecName As System.Windows.Forms.TextBox
    Friend WithEvents LblEmpRecDate As System.Windows.Forms.Label
    Friend WithEvents MskEmpRecDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblEmpRecTime As System.Windows.Forms.Label
    Friend WithEvents DTPEmpRecTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents GRB6 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnAddPhoto As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents OpenD1 As System.Windows.Forms.OpenFileDialog

    Private COLUMN_COUNT As Integer = 1
    ''' <summary>
    ''' The value starts at -1, which is never a valid DataGridView row index.
    ''' </summary>
    Private m_EditingRow As Integer = -1
    ''' <summary>
    ''' Field initializers run before the constructor body, so every Form52 creates its own Form45
    ''' instance before InitializeComponent runs.
    ''' </summary>
    Dim FORM As New Form45

    Private BTN_STAT As Integer = 0, Prnt52DocNo As Integer = 0

    Dim mn As Integer = 0, page_no As Integer = 1, iCol As Integer, iRow As Integer, ucase As Integer = 0
    Dim c1_52_MaxLen As List(Of Integer)
    Dim F48CloseAfterSave As Integer = 0, DgvTabEntrRelate As Boolean = False, ImpoerdataCase As Boolean = False, Order52ToPrint As Boolean = False
    Private MSGS52 As New List(Of String)()
    ''' <summary>
    ''' All six V52 flags start True.
    ''' </summary>
    Dim V52New As Boolean = True, V52Edit As Boolean = True, V52Del As Boolean = True, V52Rev As Boolean = True, V52Sav As Boolean = True, V52Prt As Boolean = True


    Private worker As MoveResizeControl.controlHandler
    Private rc52 As ResizeableControl

    Dim Frm52DesStat As Boolean = False

    Dim oList52 As New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' Components are released only on explicit disposal, not from a finalizer, and the
            ' container may be Nothing when no designer components were added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
