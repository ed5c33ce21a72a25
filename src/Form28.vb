Imports ReportManagment.PrintReports
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form28
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' components stays Nothing when no designer component needed a container, and when
            ' disposing is False (finalizer path) other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtBlnc As System.Windows.Forms.TextBox
    Friend WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents TxtCrACC As System.Windows.Forms.TextBox
    Friend WithEvents TxtDDACC As System.Windows.Forms.TextBox
    Friend WithEvents Btn1 As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView

    Dim STAT As Integer = 0
    ''' <summary>
    ''' A Single holds only about seven significant digits, so larger values are rounded when stored
    ''' here.
    ''' </summary>
    Private oldacc1 As Single = 0
    Private oldacc2 As Single = 0
    Dim LASTROW As Integer 'used to save last row to add account into it 
    Dim PREVIEWROW As Integer
    ''' <summary>
    ''' A new Form10 is created for every Form28 instance, as a field initializer, before the
    ''' constructor body runs.
    ''' </summary>
    Dim FORM As New Form10
    Dim searchopenstat As Boolean ' to know if search grid open 
    ''' <summary>
    ''' Starts True, unlike the other flags here, which start False or 0.
    ''' </summary>
    Dim STOPSEARCH As Boolean = True
    Dim MSGS_RE As New List(Of String)
    Dim BTN_STAT As Integer = 0

    Dim mn As Integer = 0
    ''' <summary>
    ''' Page numbering starts at 1, while mn starts at 0.
    ''' </summary>
    Dim page_no As Integer = 1

    Dim F4CloseAfterSave As Integer = 0

    ''' <summary>
    ''' Field initializers run before this call, and the controls declared above are Nothing until
    ''' InitializeComponent has created them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
