' Declares the controls of a Windows Forms window built from nested tab controls, flow layout
' panels, a grid, a binding navigator, picture boxes, buttons and labels, along with native user32
' calls for working with the window's system menu. The constructor builds the control tree through
' InitializeComponent, and the Dispose override tears down the shared components container. The
' WithEvents fields are Nothing until InitializeComponent assigns them, so they must not be
' touched before the constructor has called it. A single BindingSource field is created with the
' form for code that binds data to its controls.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports Microsoft.Win32
Imports Zen.Barcode
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form30

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Container for non-visual components whose lifetime follows the form; Dispose releases
    ''' everything held in it, and the field stays Nothing if nothing ever creates it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that any handler with a Handles clause on these fields is attached
    ''' when a control is assigned and detached if the field is reassigned or cleared.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl0 As System.Windows.Forms.TabControl
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents FLP1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FLP2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents GRB2 As System.Windows.Forms.GroupBox
    Friend WithEvents LblNoteAge As System.Windows.Forms.Label
    Friend WithEvents Pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents BNg1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorAddNewItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents FLP3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Pnl1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnIT As System.Windows.Forms.Button

    Friend WithEvents GRB3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CombBrn As System.Windows.Forms.ComboBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnUser As System.Windows.Forms.Button
    Friend WithEvents BtnBranch As System.Windows.Forms.Button
    Friend WithEvents BtnLocData As System.Windows.Forms.Button
    Friend WithEvents OpenD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents FLP6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents FLP7 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents FLP8 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents LblLocNo As System.Windows.Forms.Label
    Friend WithEvents LblLocName As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents FLP12 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents FLP13 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents FLP14 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LblSepPeriodName As System.Windows.Forms.Label
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents FLP18 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents FLP19 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents FLP20 As System.Windows.Forms.FlowLayoutPanel

    ''' <summary>
    ''' GetSystemMenu returns a handle to the window's system menu for changes when bRevert is
    ''' False, or restores the default menu when it is True; together with GetMenuItemCount and
    ''' RemoveMenu it lets items be stripped from that menu.
    ''' </summary>
    <DllImport("user32.dll", CallingConvention:=CallingConvention.StdCall)> _
    Private Shared Function GetSystemMenu(ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    End Function

    <DllImport("user32.dll")> _
    Public Shared Function GetMenuItemCount(ByVal hMenu As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' wFlags chooses how nPosition is read; with MF_BYPOSITION it is a zero-based index, so
    ''' removing the last item means passing the count minus one, for example index 6 when
    ''' GetMenuItemCount reports 7.
    ''' </summary>
    <DllImport("user32.dll")> _
    Public Shared Function RemoveMenu(ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As Integer
    End Function

    ''' <summary>
    ''' Win32 flag telling RemoveMenu that nPosition is an item index rather than a command
    ''' identifier.
    ''' </summary>
    Const MF_BYPOSITION As Integer = &H400


    ''' <summary>
    ''' Created by its initializer right after the base Form constructor runs, so it already exists
    ''' when InitializeComponent executes.
    ''' </summary>
    Dim bs As New BindingSource

    ''' <summary>
    ''' Until InitializeComponent runs, every control field above is Nothing, so any setup added to
    ''' this constructor belongs after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form disposal runs even if disposing the container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose; when disposing is False
            ' the call comes from finalization and other managed objects may already be gone, and
            ' the Nothing check covers a form that never created its container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
