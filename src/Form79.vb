' Designer half of a Windows Forms window that declares its controls: a data grid, a group box, a
' flow layout panel, a context menu, a large set of menu items, text boxes, a masked text box, a
' combo box, a date-time picker, an image list and a print preview dialog with a print document.
' It also declares a few form-level values: a column and row index, a list of integers, two
' strings, and a move/resize helper. Every control field is declared WithEvents, so handler
' methods elsewhere in the class can attach through Handles clauses. Controls assigned to these
' fields are rewired to those handlers.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form79
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container that designer-pattern forms use to gather non-visual components so they can be
    ''' disposed together. Like every reference field here, it stays Nothing until something assigns
    ''' it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GRB8 As System.Windows.Forms.GroupBox
    Friend WithEvents SaveDsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel
    ''' <summary>
    ''' Declared as a RadioButton rather than a Button, so it keeps a Checked state and raises
    ''' CheckedChanged as well as Click.
    ''' </summary>
    Friend WithEvents BtnExit As System.Windows.Forms.RadioButton
    Friend WithEvents QtyMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopUpMenu As System.Windows.Forms.ContextMenuStrip

    Friend WithEvents HideUnhideMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sermenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Itmno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Desc1Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Desc2Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Desc3Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnitMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PriceMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiscMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmountMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CostCenter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChargeMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurncyDbMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Notesmenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lengthMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents widthMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents heightMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents weightMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtAmntMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GText01Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GText02Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GText03Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GText04Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrderNoTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlSHadTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GText05Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MskUDateA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtEstUserName As System.Windows.Forms.TextBox
    Friend WithEvents TxtEstUserNo As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The preview dialog shows nothing until its Document property refers to a PrintDocument such
    ''' as pdocCoreSample. That document's PrintPage event then draws each page.
    ''' </summary>
    Friend WithEvents ppdCoreSample As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents pdocCoreSample As System.Drawing.Printing.PrintDocument
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtInvCost As System.Windows.Forms.TextBox
    Friend WithEvents AmtBfDiscMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtDiscMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatPerMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAmtMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmtAfVat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAccno As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatAccName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatClassNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VatClassName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmbCustName As System.Windows.Forms.ComboBox
    Friend WithEvents LblCustNo As System.Windows.Forms.Label
    Friend WithEvents TxtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents LblCashAco As System.Windows.Forms.Label
    Friend WithEvents ExpDateMenu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Value always holds a full DateTime, including the date part, even when the picker is set to
    ''' show only a time.
    ''' </summary>
    Friend WithEvents DTPFTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents ReDesWindow79TSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtSerchOriDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchVouTbl As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchDocNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchTBLName As System.Windows.Forms.TextBox
    Friend WithEvents TxtSerchFileName As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Dim at class level declares Private fields, so iCol and iRow are private to the form and
    ''' start at 0 until code sets them.
    ''' </summary>
    Dim iCol As Integer
    Dim iRow As Integer
    ''' <summary>
    ''' Starts as Nothing, so calling Add or Count before a New List is assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Dim c1_79_MaxLen As List(Of Integer)

    ''' <summary>
    ''' Both strings start as Nothing rather than an empty string, so code that reads them must
    ''' handle Nothing.
    ''' </summary>
    Private datafrom As String
    Private dataInto As String

    ''' <summary>
    ''' These helper fields are not declared WithEvents, so Handles clauses cannot bind to their
    ''' events. Both stay Nothing until they are constructed.
    ''' </summary>
    Dim worker As MoveResizeControl.controlHandler
    Dim rc79 As ResizeableControl

End Class
