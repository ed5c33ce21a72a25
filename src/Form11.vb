' Declares one part of a Windows Forms form that releases its designer component container when
' disposed, declares event-capable radio buttons, buttons, a combo box and a context menu item,
' and holds form-level state fields; the constructor only calls InitializeComponent.
Imports Accessibility
Imports System.Data.SqlClient
Imports WINAPP.Module1
Imports WINAPP.BasFun
Imports ADODB
Imports MoveResizeControl.clsResizeControl
Imports MoveResizeControl.controlHandler
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when no designer component was added, so the check avoids
        ' calling Dispose on Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs whether or not components exists.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class attach to these controls' events.
    ''' </summary>
    Friend WithEvents RdInd As System.Windows.Forms.RadioButton
    Friend WithEvents RdAll As System.Windows.Forms.RadioButton
    Friend WithEvents RdEnd As System.Windows.Forms.RadioButton
    Friend WithEvents BtnSave1 As System.Windows.Forms.Button
    Friend WithEvents BtnRefSearch As System.Windows.Forms.Button
    Friend WithEvents CmbSrch01 As System.Windows.Forms.ComboBox
    Friend WithEvents PopUpMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ReDesWindow11TSM As System.Windows.Forms.ToolStripMenuItem

    Dim STAT As Integer = 0
    ''' <summary>
    ''' VB array bounds are inclusive, so MSGS_FTRE(50) holds 51 strings, indexes 0 through 50.
    ''' </summary>
    Dim MSGS_FTRE(50) As String, J As Integer = 0, expnd_stat As Integer = 0
    Dim FONT_NAME As String = "", FONT_SIZE As Integer = 10
    Dim CTR_COLL As New Collection
    Dim INDX_ARNG_COLL As New Collection
    Dim oldacc1 As Single = 0, oldacc2 As Single = 0
    ''' <summary>
    ''' Nodes(10) likewise holds 11 TreeNode slots, 0 through 10.
    ''' </summary>
    Dim Nodes(10) As TreeNode, EndSearchIndex As Integer = 0, StopSelect As Boolean = False
    Private worker As MoveResizeControl.controlHandler
    Private rc As ResizeableControl

    Dim Frm11DesStat As Boolean = False
    Dim oList11 As New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
