Partial Public Class Form89
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private STOPSEARCH As Boolean = True
    ''' <summary>
    ''' New String(50) gives 51 slots, indices 0 to 50.
    ''' </summary>
    Dim MSGS_RE() As String = New String(50) {}
    Dim BTN_STAT As Integer = 0
    Dim mn As Integer = 0
    Dim page_no As Integer = 1
    Private F10CloseAfterSave As Integer = 0 '''' 0=not ,  1=close after save
    Private Prnt10DocNo As Integer = 0
    Dim MSGS89 As New List(Of String)
    Dim Frm89DesStat As Boolean = False
    Private oList89 As New List(Of System.Windows.Forms.Control)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are freed only on explicit disposal; components may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed if freeing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
