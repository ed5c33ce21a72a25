' Declares one part of a form class: a context menu with one menu item, two buttons, a search text
' box, a combo box, and private state such as counters, font settings, two collections, a control
' list and a tree node array. The constructor builds the form, and Dispose releases the component
' container before the base form cleans up.
Imports MoveResizeControl
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form26
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PopUpMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ReDesWindow26TSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BDN As System.Windows.Forms.Button
    Friend WithEvents BUP As System.Windows.Forms.Button
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents CmbSelectCase As System.Windows.Forms.ComboBox

    Dim STAT As Integer = 0
    Dim MSGS_FTRE As New List(Of String)
    Dim J As Integer = 0
    Dim expnd_stat As Integer = 0
    Dim FONT_NAME As String = ""
    Dim FONT_SIZE As Integer = 10
    Private CTR_COLL As Collection = New Collection()
    Private INDX_ARNG_COLL As Collection = New Collection()
    Dim oldacc1 As Single = 0
    Dim oldacc2 As Single = 0
    ''' <summary>
    ''' Eleven slots, indexed 0 through 10.
    ''' </summary>
    Dim Nodes(10) As TreeNode
    Dim EndSearchIndex As Integer = 0

    Dim worker As MoveResizeControl.controlHandler
    Dim rc As ResizeableControl
    Private Frm26DesStat As Boolean = False
    Private oList26 As New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal and only when the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
