' Designer half of a Windows Forms form that keeps an OLE DB connection, data adapter and data
' table as fields, along with working controls created in code and the scroll bars, text boxes,
' check boxes and button placed by the designer. The constructor builds the designed controls
' first, and Dispose releases the component container before the base form.
Imports System.Data.OleDb 'get acsess tools
Imports MoveResizeControl
Imports Zen.Barcode

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The connection is created without a connection string, so one must be assigned before it is
    ''' opened.
    ''' </summary>
    Dim connection As New OleDbConnection() 'start create connection
    Dim adapter As New OleDbDataAdapter
    Dim CustTable As New DataTable
    Dim BTn_stat As Integer


    Dim PicNo As Integer = 0

    Dim txt, btn, Rec As New TextBox
    Dim Rec1 As New GroupBox

    Dim Lin As New TextBox
    Dim Pho As New PictureBox

    Dim worker As controlHandler
    Dim mn As Integer = 0
    Dim page_no As Integer = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose call and only when a
            ' container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, the base form is disposed even when releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents VSCRowHeight As System.Windows.Forms.VScrollBar
    Friend WithEvents VSCRowTop As System.Windows.Forms.VScrollBar
    Friend WithEvents TxtRowH As System.Windows.Forms.TextBox
    Friend WithEvents TxtRowT As System.Windows.Forms.TextBox
    Friend WithEvents VSCTblHeight As System.Windows.Forms.VScrollBar
    Friend WithEvents VSCTblTop As System.Windows.Forms.VScrollBar
    Friend WithEvents TxtTblH As System.Windows.Forms.TextBox
    Friend WithEvents TxtTblT As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Chk67NewDes As System.Windows.Forms.CheckBox
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents ChkDocPreview As System.Windows.Forms.CheckBox
    Friend WithEvents TxtDocPreview As System.Windows.Forms.TextBox

End Class
