Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Math
Imports ADODB
Imports MoveResizeControl
Imports System.Drawing.Printing
Imports Zen.Barcode

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form18
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control below is declared WithEvents, so a method whose Handles clause names one is
    ''' attached when the field is assigned, and is moved to the new control if the field is later
    ''' reassigned. Friend lets other code in the same assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GRB7 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtRef As System.Windows.Forms.TextBox
    Friend WithEvents LblRef As System.Windows.Forms.Label
    Friend WithEvents TxtNotes As System.Windows.Forms.TextBox
    Friend WithEvents LblNotes As System.Windows.Forms.Label
    ''' <summary>
    ''' A MaskedTextBox returns its Text according to its Mask and TextMaskFormat settings, so code
    ''' reading this box or MskFDATE should not assume the typed characters come back unchanged.
    ''' </summary>
    Friend WithEvents MskUTimeA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GRB11 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtInvCost As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtItmQnt As System.Windows.Forms.TextBox
    Friend WithEvents LblTOTDB As System.Windows.Forms.Label
    Friend WithEvents TxtAmntTot As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents BtnImpData As System.Windows.Forms.Button
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents BDN As System.Windows.Forms.Button
    Friend WithEvents MskFDATE As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' Despite its Txt prefix this is a Label, so it only displays text and the user cannot type
    ''' into it.
    ''' </summary>
    Friend WithEvents TxtGregNo As System.Windows.Forms.Label
    Friend WithEvents GRB6 As System.Windows.Forms.GroupBox
    Friend WithEvents TXTNO As System.Windows.Forms.TextBox
    Friend WithEvents GRB1 As System.Windows.Forms.GroupBox
    Friend WithEvents BUP As System.Windows.Forms.Button
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 while nothing is chosen, so code reading this box or
    ''' CombNoCopy01 should check for that first.
    ''' </summary>
    Friend WithEvents CombNo As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents GRB5 As System.Windows.Forms.GroupBox
    Friend WithEvents CombNoCopy01 As System.Windows.Forms.ComboBox
    Friend WithEvents TXT2 As System.Windows.Forms.TextBox
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents LblTime As System.Windows.Forms.Label
    Friend WithEvents TGV As System.Windows.Forms.TextBox
    Friend WithEvents TxtEntryData As System.Windows.Forms.TextBox
    Friend WithEvents LblEntryData As System.Windows.Forms.Label
    Friend WithEvents TxtIvtName As System.Windows.Forms.TextBox
    Friend WithEvents LblIvtName As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolStripMenuItem is not a Control, so it lives in a menu's Items rather than in the
    ''' form's Controls collection.
    ''' </summary>
    Friend WithEvents ReDesWindowTSM As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Inside this class an unqualified UCase names the ucase field, not the string function. Names
    ''' ignore case, and class members are found before imported modules. All five fields here are
    ''' Integer and start at 0.
    ''' </summary>
    Dim iCol As Integer
    ''' <summary>
    ''' Dim at class level makes the field Private to Form18, and under Option Strict On a Long,
    ''' Double or String assigned here needs an explicit conversion such as CInt.
    ''' </summary>
    Dim iRow As Integer
    ''' <summary>
    ''' Same rule as MSGS18: it stays Nothing until a list is created.
    ''' </summary>
    Dim c1_18_MaxLen As List(Of Integer)

    ''' <summary>
    ''' Both fields stay Nothing until assigned, so calling a member on either before then raises a
    ''' NullReferenceException.
    ''' </summary>
    Dim worker As controlHandler
    Dim rc As ResizeableControl

End Class
