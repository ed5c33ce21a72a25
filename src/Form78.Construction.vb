' Holds Form78's shared form-level state (counters, flags, companion form instances and control
' lists), builds the designer controls in the constructor and releases them on disposal.
Imports System.Drawing.Printing
Partial Public Class Form78

    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim COLUMN_COUNT As Integer = 1
    Dim m_EditingRow As Integer = -1

    ''' <summary>
    ''' These companion forms are created as field initializers, so they exist before the
    ''' constructor body runs.
    ''' </summary>
    Dim FORM As New Form45
    Dim FORMT As New Form15
    Dim FORMC As New Form27
    Dim BTN_STAT As Integer = 0
    Dim Prnt78DocNo As Integer = 0

    Dim mn As Integer = 0
    Dim page_no As Integer = 1
    Dim ucase As Integer = 0

    Dim F4CloseAfterSave As Integer = 0
    Dim DgvTabEntrRelate As Boolean = False
    Dim ImpoerdataCase As Boolean = False
    Dim Order78ToPrint As Boolean = False
    Dim Fix781Acc As Boolean = False
    Dim Fix782Acc As Boolean = False


    Dim V78New As Boolean = True
    Dim V78Edit As Boolean = True
    Dim V78Del As Boolean = True
    Dim V78Rev As Boolean = True
    Dim V78Sav As Boolean = True
    Dim V78Prt As Boolean = True

    Dim MSGS78 As New List(Of String)

    Dim ContsLst As New List(Of Control)

    Dim SmethngChnged78 As Boolean = False


    Dim Frm78DesStat As Boolean = False

    Dim oList78 As New List(Of Control)

    ''' <summary>
    ''' The designer-built controls exist only after InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, and only if any were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, the base cleanup still runs if component disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
