' Holds Form72's state fields plus its construction and disposal; field initializers, including
' the three helper forms, run before the constructor body calls InitializeComponent, and Dispose
' releases designer components before the base form.
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim COLUMN_COUNT As Integer = 1
    Private MSGS72 As New List(Of String)()
    Dim m_EditingRow As Integer = -1
    ''' <summary>
    ''' Each Form72 instance creates its own Form45, Form15 and Form27 objects at construction,
    ''' whether or not they are ever shown.
    ''' </summary>
    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form27
    Dim BTN_STAT As Integer = 0

    Dim Prnt72DocNo As Integer = 0
    Dim mn As Integer = 0
    Dim page_no As Integer = 1
    Dim ucase As Integer = 0
    Dim c1_72_MaxLen As New List(Of Integer)
    Dim F4CloseAfterSave As Integer = 0
    Dim DgvTabEntrRelate As Boolean = False
    Dim ImpoerdataCase As Boolean = False
    Dim Order72ToPrint As Boolean = False
    Dim Fix721Acc As Boolean = False
    Dim Fix722Acc As Boolean = False
    Dim V72New As Boolean = True
    Dim V72Edit As Boolean = True
    Dim V72Del As Boolean = True
    Dim V72Rev As Boolean = True
    Dim V72Sav As Boolean = True
    Dim V72Prt As Boolean = True
    Dim ContsLst As New List(Of Control)
    Dim SmethngChnged72 As Boolean = False
    Dim Frm72DesStat As Boolean = False
    Dim oList72 As New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer adds no container-held components, so it
            ' is checked first.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
