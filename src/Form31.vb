''' <summary>
''' Start page. MDIParent1 opens it as an MDI child when it loads, and HomePageShow opens it when a
''' screen closes: it brings up the desktop FORMZ (Form30, the icons page that every screen hides
''' before it shows itself) maximized inside MDIParent1 and closes itself, so that only Form30,
''' which MDIParent1's closing check allows to stay open, remains.
''' </summary>
Public Class Form31

    Private Sub Form31_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Try
            If FORMZ Is Nothing OrElse FORMZ.IsDisposed Then FORMZ = New Form30
            If Me.MdiParent IsNot Nothing Then
                FORMZ.MdiParent = Me.MdiParent
            Else
                FORMZ.MdiParent = MDIParent1
            End If
            FORMZ.WindowState = FormWindowState.Maximized
            FORMZ.Show()
            FORMZ.BringToFront()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        Me.Close()
    End Sub

End Class
