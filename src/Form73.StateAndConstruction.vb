Imports System.Math
Imports VB = Microsoft.VisualBasic
Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim COLUMN_COUNT As Integer = 1

    Private MSGS73 As New List(Of String)
    ''' <summary>
    ''' -1 matches no grid row index, since those start at 0.
    ''' </summary>
    Private m_EditingRow As Integer = -1
    ''' <summary>
    ''' These helper windows are built with every Form73, before the constructor body runs.
    ''' </summary>
    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form27

    Dim BTN_STAT As Integer = 0 '0-Negative,1-Positve.
    Dim Prnt73DocNo As Integer = 0

    Dim mn As Integer = 0                  'row number in dgv
    Dim page_no As Integer = 1             'current page no

    Dim ucase As Integer = 0
    Dim F4CloseAfterSave As Integer = 0                                              'to close form after save.
    Dim DgvTabEntrRelate As Boolean = False

    Dim ImpoerdataCase As Boolean = False                                                ' = true only when viewing form that is invoked by Import 
    Dim Order73ToPrint As Boolean = False                                                ' reqd for printing only 1 form with many sub forms 

    ''' <summary>
    ''' All six start True, so every action is allowed until something turns it off.
    ''' </summary>
    Dim V73New As Boolean = True        'for btnNew
    Dim V73Edit As Boolean = True        'for btnEdit
    Dim V73Del As Boolean = True        'for btndel
    Dim V73Rev As Boolean = True        'for btnrev
    Dim V73Sav As Boolean = True        'for btnsav and btnsaveas
    Dim V73Prt As Boolean = True        'For Printing

    Dim ContsLst As New List(Of Control)

    Dim SmethngChnged73 As Boolean = False                                                                    'Used to Trap Dgv Change to Ask for Saving ##

    Dim Frm73DesStat As Boolean = False                                                          ' to control the Destruction of LOG in SUB_NEW 

    Dim oList73 As New List(Of Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components may be Nothing, so it is checked first.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Kept in Finally so the base form is still disposed when disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
