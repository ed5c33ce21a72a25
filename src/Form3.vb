Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Drawing2D
Imports HandlingResizeableControl
Imports ADODB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets any method with a Handles clause on them bind
    ''' automatically, and assigning a new control to one of these fields moves those handlers from
    ''' the old instance to the new one.
    ''' </summary>
    Friend WithEvents TxtAddRemAmount As System.Windows.Forms.TextBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents BtnDelRecrd As System.Windows.Forms.Button
    Friend WithEvents TxtExclusionCase As System.Windows.Forms.TextBox
    Friend WithEvents TreeContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents STMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtVatNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbSelectCase As System.Windows.Forms.ComboBox
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents BUP As System.Windows.Forms.Button
    Friend WithEvents BDN As System.Windows.Forms.Button
    Friend WithEvents CmbSubtype1 As System.Windows.Forms.ComboBox
    Friend WithEvents PopUpMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ReDesWindow03TSM As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A FlowLayoutPanel places its child controls one after another and wraps them, so their
    ''' position follows their order in its Controls collection rather than their own Location.
    ''' </summary>
    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel

    ''' <summary>
    ''' These two fields are not declared WithEvents, so no Handles clause can bind to them, and
    ''' each stays Nothing until something assigns it.
    ''' </summary>
    Private worker As MoveResizeControl.controlHandler
    Private rc As ResizeableControl



End Class
