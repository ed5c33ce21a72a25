' Holds the instance state that the form's other partial parts share: integer counters, Boolean
' flags, control lists and three companion forms, all set when the form is constructed. The
' constructor then builds the designer controls, and the Dispose override releases them.
Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    Dim COLUMN_COUNT As Integer = 1
    Dim MSGS77 As New List(Of String)

    Dim m_EditingRow As Integer = -1

    ''' <summary>
    ''' Field initializers run before the constructor body, so these three forms are created before
    ''' InitializeComponent runs.
    ''' </summary>
    Private FORM As New Form45
    Private FORMT As New Form15
    Private FORMC As New Form27


    Dim BTN_STAT As Integer = 0
    Dim Prnt77DocNo As Integer = 0
    Dim mn As Integer = 0
    Dim page_no As Integer = 1
    Dim ucase As Integer = 0
    Dim F4CloseAfterSave As Integer = 0
    Dim DgvTabEntrRelate As Boolean = False
    Dim ImpoerdataCase As Boolean = False
    Dim Order77ToPrint As Boolean = False

    Dim Fix771Acc As Boolean = False
    Dim Fix772Acc As Boolean = False

    Dim V77New As Boolean = True
    Dim V77Edit As Boolean = True
    Dim V77Del As Boolean = True
    Dim V77Rev As Boolean = True
    Dim V77Sav As Boolean = True
    Dim V77Prt As Boolean = True
    Dim ContsLst As New List(Of Control)
    Dim SmethngChnged77 As Boolean = False
    Dim Frm77DesStat As Boolean = False


    Dim oList77 As New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if releasing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
