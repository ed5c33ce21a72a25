Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the status bar: user, company, branch and the date.
    ''' </summary>
    Private Sub status_bar()
        TlSp2.Text = USERNAME
        TlSp3.Text = CompName
        TlSp4.Text = Brn_name
        TlSp5.Text = Format(Now, "dd/MM/yyyy")
    End Sub

End Class
