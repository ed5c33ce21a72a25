' Declares the fields that the parts of the Form71 partial class share, builds the form by calling
' InitializeComponent, and releases the designer's component container when the form is disposed.
' The field initializers run before the constructor body, so the new Form45, Form15 and Form27
' instances and the lists exist before any controls are built.
Imports System
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing



Partial Public Class Form71
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private COLUMN_COUNT As Integer = 1
    Private MSGS71 As New List(Of String)
    ''' <summary>
    ''' Starts at -1, which is not a valid index in any zero-based collection.
    ''' </summary>
    Private m_EditingRow As Integer = -1

    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form27

    Dim BTN_STAT As Integer = 0
    Dim Prnt71DocNo As Integer = 0
    Dim mn As Integer = 0, page_no As Integer = 1, ucase As Integer = 0
    Dim c1_71_MaxLen As New List(Of Integer)
    Dim F4CloseAfterSave As Integer = 0

    Dim DgvTabEntrRelate As Boolean = False
    Dim ImpoerdataCase As Boolean = False

    Dim Order71ToPrint As Boolean = False
    Dim Fix711Acc As Boolean = False
    Dim Fix712Acc As Boolean = False

    ''' <summary>
    ''' All six flags start True.
    ''' </summary>
    Dim V71New As Boolean = True
    Dim V71Edit As Boolean = True
    Dim V71Del As Boolean = True
    Dim V71Rev As Boolean = True
    Dim V71Sav As Boolean = True
    Dim V71Prt As Boolean = True

    Dim ContsLst As New List(Of Control)

    Dim SmethngChnged71 As Boolean = False
    Dim Frm71DesStat As Boolean = False

    Dim oList71 As New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose runs even if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose call, where disposing is True,
            ' not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
