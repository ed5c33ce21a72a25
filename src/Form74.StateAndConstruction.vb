' Holds the per-instance state of Form74 (counters, flags, control lists and three helper forms),
' builds the form through InitializeComponent, and on disposal releases the designer component
' container before the base form's own cleanup.
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.PowerPacks

Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim COLUMN_COUNT As Integer = 1
    Dim MSGS74 As New List(Of String)

    Dim m_EditingRow As Integer = -1

    ''' <summary>
    ''' Field initializers run before the body of New, so each Form74 gets its own Form45, Form15
    ''' and Form27 before InitializeComponent is called.
    ''' </summary>
    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form27

    Dim BTN_STAT As Integer = 0

    Dim Prnt74DocNo As Integer = 0
    Dim mn As Integer = 0
    Dim page_no As Integer = 1
    Dim ucase As Integer = 0

    Dim F4CloseAfterSave As Integer = 0
    Dim DgvTabEntrRelate As Boolean = False
    Dim ImpoerdataCase As Boolean = False

    Dim Order74ToPrint As Boolean = False

    Dim Fix741Acc As Boolean = False
    Dim Fix742Acc As Boolean = False

    Dim V74New As Boolean = True
    Dim V74Edit As Boolean = True
    Dim V74Del As Boolean = True
    Dim V74Rev As Boolean = True
    Dim V74Sav As Boolean = True
    Dim V74Prt As Boolean = True

    Dim ContsLst As New List(Of Control)
    Dim SmethngChnged74 As Boolean = False

    Dim Frm74DesStat As Boolean = False
    Dim oList74 As New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' A finalizer call passes disposing False and skips this; the null check covers a form
            ' with no component container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
