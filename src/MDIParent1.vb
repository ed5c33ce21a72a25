' Declares the designer-generated part of an MDI parent form: a set of menu items and a few
' private fields. The menu items are declared WithEvents so that methods in the class can bind to
' their events with Handles clauses. They are Friend so other code in the same assembly can reach
' them.
Imports Zen.Barcode
Imports ADODB
Imports WINAPP.BasicFunctions
Imports Microsoft.VisualBasic.PowerPacks
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new menu item to one moves any
    ''' Handles-bound handlers onto the new instance.
    ''' </summary>
    Friend WithEvents CustCardTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StocksTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControlTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IARepTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IvtStokTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarCodPrepTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IvtExeTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashPrepTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents POsDemoTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LTPTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaintTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerListMainTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainRepTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CarReceptTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaintOrderTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MangWindowTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NorMainRepTSM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EvtRepTSM As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these fields Private. The numeric fields start at zero and the
    ''' Booleans at False.
    ''' </summary>
    Dim Counter As Integer
    Dim FORM As prog
    Dim ILValue As Double
    Dim m_ChildFormNumber As Integer
    Dim ShowMsgOneTime As Boolean
    Dim GetOnlyILValue As Boolean
    ''' <summary>
    ''' The list and string fields start as Nothing, so tt must be created before items are added to
    ''' it.
    ''' </summary>
    Dim tt As List(Of String)
    Dim FilesHasArLeters As Boolean
    Dim ArFile As String
End Class
