' Declares the per-instance state of Form29 (counters, edit and change flags, privilege flags,
' control lists and three companion forms) and provides its constructor and disposal. Field
' initializers run before the constructor builds the designer controls. Disposal releases the
' designer component container and then passes control to the base form.
Imports System.Data.Odbc
Imports ADODB
Imports System.Drawing.Printing

Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Variable Declaration"

#Region "CONTROL POSITION AND SIZE VARIABLES"
    Private COLUMN_COUNT As Integer = 1
#End Region

#Region "DECLARING MESSAGES RELATED TO THIS FORM"
    Dim MSGS29 As New List(Of String)
#End Region

#Region "DECLARING 'CURRENTLY TAG-ED ROWS' FOR NAVIGATION AND GRID.AUTOGENERATE OFF"

    ''' <summary>
    ''' Starts at -1, below any zero-based grid row index, so no row counts as current until one is
    ''' assigned.
    ''' </summary>
    Private m_EditingRow As Integer = -1

#End Region

#Region "DATABASE AND SQL RELATED VARIABLES FOR DATABASE AND FORM NAVIGATION"

    ''' <summary>
    ''' These three forms are created along with each Form29 instance, as field initializers, before
    ''' New runs.
    ''' </summary>
    Dim FORM As New Form45, FORMT As New Form15, FORMC As New Form27
#End Region

#Region "Variables to keep track of the state of the form"
    Dim BTN_STAT As Integer = 0, Prnt29DocNo As Integer = 0, mn As Integer = 0, page_no As Integer = 1, ucase As Integer = 0
    Dim F4CloseAfterSave As Integer = 0, DgvTabEntrRelate As Boolean = False, ImpoerdataCase As Boolean = False, Order29ToPrint As Boolean = False

#End Region

#Region "USER PRIVILAGE"

    ''' <summary>
    ''' Each privilege flag starts True, so every action is allowed unless other code clears it.
    ''' </summary>
    Dim V73New As Boolean = True, V73Edit As Boolean = True, V73Del As Boolean = True, V73Rev As Boolean = True, V73Sav As Boolean = True, V73Prt As Boolean = True

#End Region

#Region "DECLARING LISTS USED IN THIS FORM"

    Dim ContsLst As New List(Of Control)

#End Region

#Region "Variables to check if something has been changed in the form"
    Dim SmethngChnged73 As Boolean = False, Frm73DesStat As Boolean = False

#End Region
    Dim oList73 As New List(Of Control)


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component container is released only on an explicit dispose (disposing True),
            ' not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
