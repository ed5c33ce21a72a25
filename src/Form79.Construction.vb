' Partial Windows Forms form holding per-instance state and the construction and disposal logic;
' the constructor builds the controls and Dispose releases owned components before the base form.
Partial Public Class Form79
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim COLUMN_COUNT As Integer = 1
    ''' <summary>
    ''' Starts at -1, which no zero-based row index can equal.
    ''' </summary>
    Dim m_EditingRow As Integer = -1
    ''' <summary>
    ''' Field initializers run before the constructor body, so each Form79 creates its own three
    ''' helper form instances.
    ''' </summary>
    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form27
    Dim BTN_STAT As Integer = 0, Prnt79DocNo As Integer = 0
    Dim mn As Integer = 0, page_no As Integer = 1, ucase As Integer = 0
    Dim F4CloseAfterSave As Integer = 0
    Dim DgvTabEntrRelate As Boolean = False
    Dim ImpoerdataCase As Boolean = False
    Dim Order79ToPrint As Boolean = False
    Dim V79New As Boolean = True, V79Edit As Boolean = True, V79Del As Boolean = True
    Dim V79Rev As Boolean = True, V79Sav As Boolean = True, V79Prt As Boolean = True
    Dim MSGS79 As List(Of String) = New List(Of String)
    Dim ContsLst As New List(Of Control)
    Dim SmethngChnged79 As Boolean = False
    Dim Frm79DesStat As Boolean = False
    Dim oList79 As New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs base disposal even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
