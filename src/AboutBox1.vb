''' <summary>
''' Fills the about window from the assembly information when it loads, and lets a non-blank
''' CompName replace the company name. OK closes the window, and every close, however made, is
''' followed by HomePageShow.
''' </summary>
Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The title is set by MDIParent1.AboutProg from the AboutMenu entry; the labels come
            ' from the assembly information and the company name the program loaded.
            With My.Application.Info
                LabelProductName.Text = .ProductName
                LabelVersion.Text = String.Format("Version {0}", .Version.ToString)
                LabelCopyright.Text = .Copyright
                LabelCompanyName.Text = .CompanyName
                TextBoxDescription.Text = .Description
            End With
            ' The value is trimmed first, so a blank or spaces-only CompName keeps the assembly's
            ' company name.
            If Trim(CompName) <> "" Then LabelCompanyName.Text = CompName
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' Errors go to ERROR_CODE with the quoted description, the window title joined to the
            ' method name, the error number, and the stack trace's text after its last lowercase
            ' "e".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    Private Sub AboutBox1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' FormClosed runs on every close, whether by OK or by the title bar, so HomePageShow
        ' follows each one.
        HomePageShow()
    End Sub
End Class
