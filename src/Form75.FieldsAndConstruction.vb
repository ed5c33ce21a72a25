' Holds the shared state fields of Form75, plus its construction and disposal, for use by the
' class's other partial parts. Field initializers run before the constructor body, so the three
' form instances and the lists exist before InitializeComponent builds the controls.
Imports System.Data.SqlClient
Imports System.IO.File
Imports WINAPP.Methods
Partial Public Class Form75
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim COLUMN_COUNT As Integer = 1
    Dim MSGS75 As New List(Of String)

    ''' <summary>
    ''' Starts at -1, which is outside any valid zero-based row index.
    ''' </summary>
    Dim m_EditingRow As Integer = -1

    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form27


    Dim BTN_STAT As Integer = 0

    Dim Prnt75DocNo As Integer = 0


    Dim mn As Integer = 0

    Dim page_no As Integer = 1

    Dim ucase As Integer = 0

    Dim F4CloseAfterSave As Integer = 0

    Dim DgvTabEntrRelate As Boolean = False

    Dim ImpoerdataCase As Boolean = False

    Dim Order75ToPrint As Boolean = False

    Dim Fix751Acc As Boolean = False

    Dim Fix752Acc As Boolean = False

    'for permission==========================
    Dim V75New As Boolean = True
    Dim V75Edit As Boolean = True
    Dim V75Del As Boolean = True
    Dim V75Rev As Boolean = True
    Dim V75Sav As Boolean = True
    Dim V75Prt As Boolean = True
    Dim ContsLst As New List(Of Control)
    Dim SmethngChnged75 As Boolean = False

    Dim Frm75DesStat As Boolean = False

    Dim oList75 As New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing components throws.
        Try
            ' Managed components are disposed only when disposing is True, not on the finalizer
            ' path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
