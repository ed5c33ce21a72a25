' Holds construction and teardown for a Windows Forms form: the constructor builds the designer
' controls, and Dispose frees the designer's component container before the base form disposes.
Imports System.Data.OleDb
Imports ADODB
Partial Public Class Form18
    Inherits System.Windows.Forms.Form

    Private COLUMN_COUNT As Integer = 1

    Dim MSGS18 As New List(Of String)()
    ''' <summary>
    ''' Starts at -1, outside any valid zero-based row index.
    ''' </summary>
    Private m_EditingRow As Integer = -1
    ''' <summary>
    ''' Each instance of this form creates its own instances of these three forms when it is
    ''' constructed.
    ''' </summary>
    Private FORM As New Form45
    Private FORMT As New Form15
    Private FORMC As New Form27

    Private BTN_STAT As Integer = 0

    Private Prnt18DocNo As Integer = 0
    Private mn As Integer = 0
    Private page_no As Integer = 1
    Private ucase As Integer = 0

    Private F18CloseAfterSave As Integer = 0
    Private DgvTabEntrRelate As Boolean = False
    Private ImpoerdataCase As Boolean = False
    Private Order18ToPrint As Boolean = False

    Private V18New As Boolean = True
    Private V18Edit As Boolean = True
    Private V18Del As Boolean = True
    Private V18Rev As Boolean = True
    Private V18Sav As Boolean = True
    Private V18Prt As Boolean = True

    Private SmethngChnged18 As Boolean = False
    Private Frm69DesStat As Boolean = False
    Private oList18 As List(Of Control) = New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container can be Nothing.
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' Runs even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
