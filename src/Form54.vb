Imports System
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.IO.StringReader
Imports System.Net.Mail
Imports Microsoft.VisualBasic
Imports System.Drawing.Color
Imports System.Drawing.Imaging
Imports System.Data.OleDb
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form54
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The controls below are declared WithEvents, so any method with a Handles clause naming one
    ''' of them is wired to that control's events. Assigning a new instance to such a field moves
    ''' those handlers to the new object, and setting it to Nothing detaches them. Friend access
    ''' lets other classes in the same assembly reach each control directly.
    ''' </summary>
    Friend WithEvents BtnAddPhoto As System.Windows.Forms.Button
    Friend WithEvents TP4 As System.Windows.Forms.TabPage
    Friend WithEvents GRB41 As System.Windows.Forms.GroupBox
    Friend WithEvents DGV4 As System.Windows.Forms.DataGridView
    Friend WithEvents C1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Declaring these ToolStripMenuItem fields does not place them in any menu; an item appears
    ''' only once it is added to a ToolStrip's Items collection.
    ''' </summary>
    Friend WithEvents HideUnhideMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sermenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Itmno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Desc1Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Desc2Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QtyMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PriceMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmountMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TechName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TechNotes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Notes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblAmWithoutDisc As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtItmQnt As System.Windows.Forms.TextBox
    Friend WithEvents LblTOTDB As System.Windows.Forms.Label
    Friend WithEvents SaveDsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GRB31 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbFuelType As System.Windows.Forms.ComboBox
    Friend WithEvents CmbMaintKind As System.Windows.Forms.ComboBox
    Friend WithEvents LblMaintKind As System.Windows.Forms.Label
    Friend WithEvents LblFuelType As System.Windows.Forms.Label
    Friend WithEvents CmbTechName As System.Windows.Forms.ComboBox
    Friend WithEvents LblTech As System.Windows.Forms.Label
    Friend WithEvents CmbEngName As System.Windows.Forms.ComboBox
    Friend WithEvents LblEng As System.Windows.Forms.Label
    Friend WithEvents TxtKmRead As System.Windows.Forms.TextBox
    Friend WithEvents LblKmRead As System.Windows.Forms.Label
    ''' <summary>
    ''' A DateTimePicker always holds a valid DateTime, while the MaskedTextBox below can hold
    ''' partly filled text, so a date read from it may need its MaskCompleted state checked first.
    ''' </summary>
    Friend WithEvents DTPEmpRecTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblEmpRecTime As System.Windows.Forms.Label
    Friend WithEvents MskEmpRecDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblEmpRecDate As System.Windows.Forms.Label
    Friend WithEvents TxtEmpRecName As System.Windows.Forms.TextBox
    Friend WithEvents LblEmpRecName As System.Windows.Forms.Label
    ''' <summary>
    ''' With ThreeState left off, a CheckBox has only two states, read through its Boolean Checked
    ''' property.
    ''' </summary>
    Friend WithEvents ChkCarOkRec As System.Windows.Forms.CheckBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GNotes5 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip shows only when assigned to a control's ContextMenuStrip property or when
    ''' Show is called on it.
    ''' </summary>
    Friend WithEvents PopUp02 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuItms As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An ImageList gives every image it stores one shared ImageSize, scaling any image of another
    ''' size when it is added; images are then reached by index or key.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' With the DropDown style, a ComboBox's Text can hold a value that is not in Items, and
    ''' SelectedIndex is then -1.
    ''' </summary>
    Friend WithEvents CmbReqCase As System.Windows.Forms.ComboBox
    Friend WithEvents LblReqCase As System.Windows.Forms.Label

    ''' <summary>
    ''' Both integers start at 0 until assigned, and 0 is a valid grid index, so a zero value cannot
    ''' by itself show that nothing has been chosen yet.
    ''' </summary>
    Private iCol As Integer
    Private iRow As Integer
    ''' <summary>
    ''' The list starts as Nothing and must be created with New before Add or indexing, or a
    ''' NullReferenceException is thrown.
    ''' </summary>
    Private c1_54_MaxLen As List(Of Integer)
    ''' <summary>
    ''' These two fields start as Nothing and are not WithEvents, so no Handles clause can bind to
    ''' their events.
    ''' </summary>
    Private worker As MoveResizeControl.controlHandler
    Private rc54 As ResizeableControl

End Class
