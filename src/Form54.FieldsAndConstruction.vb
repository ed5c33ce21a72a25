' Holds the per-instance state of Form54: integer counters, Boolean flags, lists of strings and
' controls, and one instance each of Form45, Form15 and Form98. Those three forms are created
' along with every Form54. The constructor builds the designer controls. Dispose releases the
' designer component container before the base form's own cleanup.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic

Partial Public Class Form54
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim COLUMN_COUNT As Integer = 1

    Dim MSGS54 As New List(Of String) '598
    Dim m_EditingRow As Integer = -1

    ''' <summary>
    ''' Field initializers run before the constructor body, so these three forms already exist
    ''' before InitializeComponent builds this form's controls.
    ''' </summary>
    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form98
    Dim BTN_STAT As Integer = 0 '111217


    Dim Prnt54DocNo As Integer = 0 '111219

    Dim mn As Integer = 0

    Dim page_no As Integer = 1
    Dim ucase As Integer = 0

    Dim F4CloseAfterSave As Integer = 0 '070318

    Dim PrntDocNo As Integer = 0 '060623

    Dim DgvTabEntrRelate As Boolean = False

    Dim ImpoerdataCase As Boolean = False '180724

    Dim OrderToPrint As Boolean = False

    Dim Fix601Acc As Boolean = False
    Dim Fix602Acc As Boolean = False

    ''Commons Sp
    Dim V54New As Boolean = True
    Dim V54Edit As Boolean = True
    Dim V54Del As Boolean = True
    Dim V54Rev As Boolean = True

    Dim V54Sav As Boolean = True
    Dim V54Prt As Boolean = True

    Dim oList60 As New List(Of Control)

    Dim Frm54DesStat As Boolean = False

    Dim oList54 As New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on explicit disposal, not from finalization, and it
            ' may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
