' Declares the instance state of Form70, a Windows Forms form, along with its constructor and
' disposal. The constructor only calls InitializeComponent. Dispose releases the components
' container when called with disposing set to True, and then calls the base Dispose.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports VB = Microsoft.VisualBasic.Strings
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Partial Public Class Form70
    Inherits System.Windows.Forms.Form
    Dim COLUMN_COUNT As Integer = 1
    Dim MSGS70 As New List(Of String)()

    ''' <summary>
    ''' Starts at -1, which lies outside any zero-based row index.
    ''' </summary>
    Private m_EditingRow As Integer = -1
    ''' <summary>
    ''' Field initializers run before the constructor body, so each Form70 builds its own Form45,
    ''' Form15 and Form27 before InitializeComponent.
    ''' </summary>
    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form27
    Dim BTN_STAT As Integer = 0
    Dim Prnt70DocNo As Integer = 0
    Dim mn As Integer = 0
    Dim page_no As Integer = 1
    Dim ucase As Integer = 0
    Dim F4CloseAfterSave As Integer = 0
    Dim DgvTabEntrRelate As Boolean = False
    Dim ImpoerdataCase As Boolean = False
    Dim Order70ToPrint As Boolean = False
    Dim Fix701Acc As Boolean = False, Fix702Acc As Boolean = False
    ''' <summary>
    ''' All six flags start as True.
    ''' </summary>
    Dim V70New As Boolean = True, V70Edit As Boolean = True,
  V70Del As Boolean = True, V70Rev As Boolean = True,
  V70Sav As Boolean = True, V70Prt As Boolean = True
    Dim ContsLst As New List(Of Control)
    Dim SmethngChnged70 As Boolean = False
    Dim Frm70DesStat As Boolean = False
    Dim oList70 As New List(Of Control)

    'Required by the Windows Form Designer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if components.Dispose throws.
        Try
            ' When disposing is False, the components container is left untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
