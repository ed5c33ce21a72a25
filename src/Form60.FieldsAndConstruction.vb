' Declares the state of a Windows Forms window, builds its controls through InitializeComponent,
' and on disposal releases its designer components before the base form cleans up.
Partial Public Class Form60
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Frm60DesStat As Boolean = False
    Private COLUMN_COUNT As Integer = 1
    Private MSGS60 As New List(Of String)
    Private m_EditingRow As Integer = -1
    ''' <summary>
    ''' Each Form60 instance creates its own Form45, Form15 and Form98 objects before its
    ''' constructor body runs.
    ''' </summary>
    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form98
    Dim BTN_STAT As Integer = 0
    Dim Prnt60DocNo As Int32 = 0
    Dim mn As Integer = 0
    Dim page_no As Integer = 1
    Dim ucase As Integer = 0
    Dim F4CloseAfterSave As Integer = 0
    Dim PrntDocNo As Integer = 0
    Dim DgvTabEntrRelate As Boolean = False
    Dim ImpoerdataCase As Boolean = False
    Dim OrderToPrint As Boolean = False
    Dim Fix601Acc As Boolean = False
    Dim Fix602Acc As Boolean = False
    ''' <summary>
    ''' These six flags start as True until other code changes them.
    ''' </summary>
    Dim V60New As Boolean = True
    Dim V60Edit As Boolean = True
    Dim V60Del As Boolean = True
    Dim V60Rev As Boolean = True
    Dim V60Sav As Boolean = True
    Dim V60Prt As Boolean = True

    Dim ContsLst60 As List(Of Control) = New List(Of Control)
    Dim oList60 As List(Of Control) = New List(Of Control)

    Dim SmethngChnged60 As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist before anything uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only when disposing is True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this is in Finally, base disposal still runs if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
