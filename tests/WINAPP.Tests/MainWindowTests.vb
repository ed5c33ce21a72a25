Imports WINAPP

Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowOpensWithMenusAndStartPage()
        NewDatabase()
        OnUi(Sub()
                 Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                 main.Show()
                 Application.DoEvents()
                 Assert.Contains(main.MdiChildren, Function(f) TypeOf f Is Form31)
                 Assert.True(main.BrnchsTSM.DropDownItems.Count > 0)
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

End Class
