' Declares per-instance fields, a constructor that builds the designer-made controls, and a
' Dispose override that frees the component container before the base form cleans up.
Imports System.ComponentModel
Imports System.Data.OleDb
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim STAT As Integer = 0
    Dim MSGS_FTRE As New List(Of String)
    Dim J As Integer = 0
    Dim expnd_stat As Integer = 0
    Private FONT_NAME As String = ""
    Dim FONT_SIZE As Integer = 10
    Dim CTR_COLL As New Collection
    Dim INDX_ARNG_COLL As New Collection
    Dim oldacc1 As Single = 0
    Dim oldacc2 As Single = 0
    ''' <summary>
    ''' The bound is the upper index, so this holds eleven slots, 0 through 10.
    ''' </summary>
    Dim Nodes(10) As TreeNode
    Dim EndSearchIndex As Integer = 0
    Private Frm03DesStat As Boolean = False
    Dim oList03 As List(Of Control) = New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only on an explicit dispose, not during finalization, and only if
        ' the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
