Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The desktop: its icons from DesDeskTop, the user's notes, the English layout, and the
    ''' notes' buttons.
    ''' </summary>
    Private Sub Form30_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            EngDes()
            AddIconsFromMdb()
            LoadNotes()
            AddHandler DGV1.CellContentClick, AddressOf DGV1_CellContentClick
            AddHandler Button3.Click, AddressOf Button3_Click
            AddHandler Lbl2.Click, AddressOf Lbl2_Click
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The openers show the desktop at opacity 0.01 while it is laid out; once drawn it is shown
    ''' in full.
    ''' </summary>
    Private Sub Form30_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            If Me.Opacity < 1 Then Me.Opacity = 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The four tab sets (control, accounts, warehouses, workshops) take turns in one place: that
    ''' of TabControl0, as Form23 shows only one of them at a time.
    ''' </summary>
    Private Sub Form30_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            TabControl1.Location = TabControl0.Location : TabControl1.Size = TabControl0.Size
            TabControl2.Location = TabControl0.Location : TabControl2.Size = TabControl0.Size
            TabControl3.Location = TabControl0.Location : TabControl3.Size = TabControl0.Size
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
