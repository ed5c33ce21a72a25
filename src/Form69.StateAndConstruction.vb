' Holds the form's state (counters, flags and control lists) and creates three other form
' instances together with each Form69, then defines the constructor and a Dispose override.
Partial Public Class Form69
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim COLUMN_COUNT As Integer = 1
    Dim MSGS69 As New List(Of String)
    Dim m_EditingRow As Integer = -1
    ''' <summary>
    ''' These field initializers run before the constructor body, so each helper form exists before
    ''' InitializeComponent, even if it is never shown.
    ''' </summary>
    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form27
    Dim BTN_STAT As Integer = 0
    Dim Prnt69DocNo As Integer = 0
    Dim mn As Integer = 0
    Dim page_no As Integer = 1
    Dim ucase As Integer = 0
    Dim F4CloseAfterSave As Integer = 0
    Dim DgvTabEntrRelate As Boolean = False
    Dim ImpoerdataCase As Boolean = False
    Dim Order69ToPrint As Boolean = False
    Dim Fix691Acc As Boolean = False
    Dim Fix692Acc As Boolean = False
    Dim V69New As Boolean = True
    Dim V69Edit As Boolean = True
    Dim V69Del As Boolean = True
    Dim V69Rev As Boolean = True
    Dim V69Sav As Boolean = True
    Dim V69Prt As Boolean = True
    Dim ContsLst As New List(Of Control)
    Dim SmethngChnged69 As Boolean = False
    Dim Frm69DesStat As Boolean = False
    Dim oList69 As New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose always runs, even if disposing the components
        ' throws.
        Try
            ' Components are released only when disposing is True, and only if the component
            ' container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
