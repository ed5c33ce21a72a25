Imports ADODB
Imports System.Data.OleDb
Imports MoveResizeControl
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form89
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' BtnSave, Btnprint and BtnExit are RadioButtons, not Buttons, so with AutoCheck on, checking
    ''' one unchecks any other RadioButton in the same container; BtnAuthDrivePer further down is a
    ''' plain Button.
    ''' </summary>
    Friend WithEvents BtnSave As System.Windows.Forms.RadioButton
    Friend WithEvents Btnprint As System.Windows.Forms.RadioButton
    Friend WithEvents BtnExit As System.Windows.Forms.RadioButton
    Friend WithEvents TxtLicenseNotes01 As System.Windows.Forms.TextBox
    Friend WithEvents LblLand As System.Windows.Forms.Label
    Friend WithEvents Lbl52 As System.Windows.Forms.Label
    Friend WithEvents Lbl53 As System.Windows.Forms.Label
    Friend WithEvents TxtEstUserNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbLicenseCity As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Because the field is WithEvents, assigning a new PrintDocument to it moves any handler bound
    ''' with Handles onto the new object; the preview dialog is held in its own field.
    ''' </summary>
    Friend WithEvents pdocCoreSample As System.Drawing.Printing.PrintDocument
    Friend WithEvents TxtEstUserName As System.Windows.Forms.TextBox
    Friend WithEvents GRB5 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl51 As System.Windows.Forms.Label
    Friend WithEvents ppdCoreSample As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents TxtInsuMan As System.Windows.Forms.TextBox
    Friend WithEvents CombNoCopy01 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These three are MaskedTextBoxes, so what Text returns, with or without the mask's literals
    ''' and prompt characters, depends on each box's TextMaskFormat.
    ''' </summary>
    Friend WithEvents MskUDateA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MskInsuFrom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MskInsuTo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Lbl43 As System.Windows.Forms.Label
    Friend WithEvents Lbldb3 As System.Windows.Forms.Label
    Friend WithEvents GRB4 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbInsufactory As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl42 As System.Windows.Forms.Label
    Friend WithEvents TxtPolicy As System.Windows.Forms.TextBox
    Friend WithEvents Lbl41 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label17 As Label
    Friend WithEvents LblOwnerDate As Label
    Friend WithEvents LblVehicleCase As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents CmbRegType As ComboBox
    Friend WithEvents LblRegType As Label
    Friend WithEvents LblPriodIns As Label
    Friend WithEvents CmbcarColor01 As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents MskOwnerDate As MaskedTextBox
    Friend WithEvents CmbvehicleCase As ComboBox
    Friend WithEvents TxtCustNo As TextBox
    ''' <summary>
    ''' This is also a ComboBox despite the Txt prefix, while TxtCustNo and TxtCustMobileNo beside
    ''' it are TextBoxes.
    ''' </summary>
    Friend WithEvents TxtCustName As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TxtCustMobileNo As TextBox
    ''' <summary>
    ''' The menu and its item are held in separate fields; the item appears in the menu only once it
    ''' has been added to the strip's Items.
    ''' </summary>
    Friend WithEvents PopUpMenu As ContextMenuStrip
    Friend WithEvents ReDesWindowTSM As ToolStripMenuItem
    Friend WithEvents BtnAuthDrivePer As Button

    ''' <summary>
    ''' A class-level Dim is Private. LASTROW and PREVIEWROW start at 0 and STOPSEARCH at False
    ''' until the form sets them.
    ''' </summary>
    Dim LASTROW As Integer
    ''' <summary>
    ''' Private here gives the same access as the Dim on LASTROW; both are instance fields, not
    ''' Shared, so each open Form89 keeps its own values.
    ''' </summary>
    Private PREVIEWROW As Integer
    ''' <summary>
    ''' Without WithEvents, no Handles clause can bind to this field's events; any handler for them
    ''' would have to be attached with AddHandler.
    ''' </summary>
    Dim worker As controlHandler
    Dim rc As ResizeableControl
End Class
