' Holds the form's per-instance state along with its construction and teardown. Every field below
' is visible to every part of this partial class. The constructor builds the designer controls,
' and Dispose releases the designer component container before the base form.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Drawing.Drawing2D
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Drawing.Printing


Partial Public Class Form93
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A Form10 instance is created with each Form93, whether or not it is ever shown.
    ''' </summary>
    Dim FORM As New Form10
    Dim STOPSEARCH As Boolean = True
    Dim MSGS93 As New List(Of String)
    Dim BTN_STAT As Integer = 0
    Dim mn As Integer = 0

    Dim page_no As Integer = 1
    Dim F4CloseAfterSave As Integer = 0
    Dim Prnt93DocNo As Integer = 0

    ''' <summary>
    ''' Declared WithEvents so methods in this class can handle the print document's and preview
    ''' dialog's events through Handles clauses.
    ''' </summary>
    Private WithEvents DocToPrint02 As New System.Drawing.Printing.PrintDocument
    Private WithEvents PPD02 As New PrintPreviewDialog

    Dim V93New As Boolean = True
    Dim V93Edit As Boolean = True
    Dim V93Del As Boolean = True
    Dim V93Rev As Boolean = True
    Dim V93Sav As Boolean = True
    Dim V93Prt As Boolean = True
    Dim PageNumber As Integer = 0
    Dim i As Integer = 0
    Dim lasti As Integer = 0
    Dim BrcPrntCase As Byte = 0
    Dim Frm93DesStat As Boolean = False
    Dim oList93 As List(Of Control) = New List(Of Control)

    ''' <summary>
    ''' InitializeComponent must run before anything else in the form touches the designer-created
    ''' controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is disposed only on an explicit Dispose call, not from
            ' finalization, and it is Nothing when the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running in Finally ensures the base form is still disposed if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
