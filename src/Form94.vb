Public Class Form94

    Private Sub Form94_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The protection state is decided at start-up (SplashScreen1 sets Prot_Wind); this window
        ' only reports it.
        If Prot_Wind Then
            LblInfo.Text = "النظام في وضع الحماية" & vbCrLf & "The system is in protected mode"
        Else
            LblInfo.Text = "النظام مفعل" & vbCrLf & "The system is activated"
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form94_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub
End Class
