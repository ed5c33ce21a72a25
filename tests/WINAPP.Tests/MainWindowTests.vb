Imports WINAPP

Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowOpensWithMenusAndStartPage()
        NewDatabase()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                     main.Show()
                     Application.DoEvents()
                     Assert.Empty(answers.Texts)
                     Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is Form30 AndAlso f.MdiParent Is main)
                     Assert.True(main.BrnchsTSM.DropDownItems.Count > 0)
                     Assert.Empty(ErrorWindows())
                 End Using
             End Sub)
    End Sub

End Class
