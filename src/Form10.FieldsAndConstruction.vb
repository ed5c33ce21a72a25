' Holds the state fields that Form10's partial parts share, along with its construction and
' disposal. Field initializers run before the constructor body calls InitializeComponent, so each
' Form10 instance builds its own helper forms and lists first. Dispose releases the designer
' component container before the base form.
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Drawing.Bitmap

Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    Dim COLUMN_COUNT As Integer = 1
    Dim MSGS10 As New List(Of String)
    Dim m_EditingRow As Integer = -1   'DATA EDITING INDICATOR (-1 MEANS NO EDITING [ROW INDEX MUST BE >= 0 ])
    ''' <summary>
    ''' Each Form10 creates one instance each of Form45, Form15 and Form27 while it is being
    ''' constructed.
    ''' </summary>
    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form27
    Dim BTN_STAT As Integer = 0
    Dim Prnt10DocNo As Integer = 0
    Dim mn As Integer = 0
    Dim page_no As Integer = 1
    Dim ucase As Integer = 0
    Dim F10CloseAfterSave As Integer = 0
    Dim PrntDocNo As Integer = 0
    Dim DgvTabEntrRelate As Boolean = False
    Dim OrderToPrint As Boolean = False
    Dim Fix101Acc As Boolean = False
    Dim Fix102Acc As Boolean = False
    Dim images As New List(Of Image)
    Dim ImgsName As New List(Of String)
    ''' <summary>
    ''' ImgIndx starts at -1, which is not a valid index into the images list.
    ''' </summary>
    Dim ImgIndx As Integer = -1
    Dim V10New As Boolean = True
    Dim V10Edit As Boolean = True
    Dim V10Del As Boolean = True
    Dim V10Rev As Boolean = True
    Dim V10Sav As Boolean = True
    Dim V10Prt As Boolean = True
    Dim ContsLst10 As New List(Of Control)
    Dim oList10 As New List(Of Control)
    Dim SmethngChnged10 As Boolean = False
    Dim Frm60DesStat As Boolean = False

    'Required by the Windows Form Designer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is disposed only on an explicit Dispose call, not during
        ' finalization, and is skipped when it is Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own resources are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
