' Part of a Windows Forms form: it disposes the designer's component container, declares
' event-wired controls and form-level state fields, and a constructor that builds the controls.
Imports ADODB
Imports System.Data.SqlClient
Imports MoveResizeControl
Imports System.Drawing.Printing
Imports WinAPP.ModuleMdiHyper
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form51
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is true only for an explicit Dispose call, and components stays
        ' Nothing when the designer added no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case so the base form still releases its window resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents ReDesWindow51TSM As System.Windows.Forms.ToolStripMenuItem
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
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection indexes from 1, not 0.
    ''' </summary>
    Dim CTR_COLL As New Microsoft.VisualBasic.Collection
    Dim INDX_ARNG_COLL As New Microsoft.VisualBasic.Collection

    '===========================
    Dim oldacc1 As Single = 0
    Dim oldacc2 As Single = 0
    '===========================
    Dim Nodes(10) As TreeNode
    Dim EndSearchIndex As Integer = 0

    'WInDes
    Dim worker As controlHandler
    Dim rc As ResizeableControl

    Dim Frm51DesStat As Boolean = False
    Dim oList51 As New List(Of Control)

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, since it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
