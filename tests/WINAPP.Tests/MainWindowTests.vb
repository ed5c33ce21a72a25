' Tests drive the main window as a user would. Showing it opens the log-in window as an MDI child.
' An unknown name is refused, while the shipped admin's log-in sets the session globals. An exit
' followed by a new start offers the last user again.
Imports WINAPP

Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowOpensWithMenusAndTheLogInWindow()
        NewDatabase()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                     main.Show()
                     Application.DoEvents()
                     Assert.Empty(answers.Texts)
                     ' The log-in window is the only Form31 open, and the main window is its MDI
                     ' parent.
                     Dim login = Application.OpenForms.OfType(Of Form31)().Single()
                     Assert.Same(main, login.MdiParent)
                     Assert.Equal("admin", login.CmbUser.Text)
                     Assert.True(main.BrnchsTSM.DropDownItems.Count > 0)
                     Assert.Empty(ErrorWindows())
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub OnlyAKnownUserLogsInAndThenTheMenusOpenScreens()
        NewDatabase()
        OnUi(Sub()
                 Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.Show()
                     Application.DoEvents()
                     ' Before anyone logs in, this menu item opens no Form4.
                     main.MnuJV.PerformClick()
                     Assert.Empty(Application.OpenForms.OfType(Of Form4)())
                     Dim login = Application.OpenForms.OfType(Of Form31)().Single()
                     login.CmbUser.Text = "nobody"
                     login.BtnEnter.PerformClick()
                     Assert.Contains(answers.Texts, Function(t) t.Contains("Unknown user name"))
                     ' An unknown name shows a message, leaves SYS_ENTER_OK at 0 and keeps the
                     ' log-in window open for another try.
                     Assert.Equal(0, SYS_ENTER_OK)
                     Assert.False(login.IsDisposed)
                     login.CmbUser.Text = "admin"
                     login.BtnEnter.PerformClick()
                     Application.DoEvents()
                     ' The admin's log-in sets SYS_ENTER_OK and USERNO to 1, closes the log-in
                     ' window and shows FORMZ, after which the same menu item opens one Form4.
                     Assert.Equal(1, SYS_ENTER_OK)
                     Assert.Equal(1, USERNO)
                     Assert.True(login.IsDisposed)
                     Assert.True(FORMZ.Visible)
                     main.MnuJV.PerformClick()
                     Assert.Single(Application.OpenForms.OfType(Of Form4)())
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub ARestartOffersTheLastUserAndEnterLetsHimIn()
        NewDatabase()
        LogIn()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.Yes)
                     ' File, Exit: FormClosed saves the user in Path.
                     WINAPP.My.MyProject.Forms.MDIParent1.ExitTSM.PerformClick()
                     Application.DoEvents()
                     ' The exit closed the default instance, so it is fetched again before being
                     ' shown.
                     Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                     main.Show()
                     Application.DoEvents()
                     Dim login = Application.OpenForms.OfType(Of Form31)().Single()
                     ' The last user comes back both by name and by value.
                     Assert.Equal({"admin", "1"}, {login.CmbUser.Text, CStr(login.CmbUser.SelectedValue)})
                     login.BtnEnter.PerformClick()
                     Assert.True(login.IsDisposed)
                     Assert.Empty(answers.Texts.Where(Function(t) t.Contains("Unknown user name")))
                 End Using
             End Sub)
        Assert.Equal(1L, CLng(Sql("SELECT USERNO FROM Path").Rows(0)(0)))
    End Sub

End Class
