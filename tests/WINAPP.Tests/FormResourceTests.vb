Imports System.Reflection
Imports WINAPP

''' <summary>
''' Every form of the program is created and shown without a resource error. The splash screen and
''' the activation window (Form35) are only created: showing them runs the protection checks, which
''' end the program here.
''' </summary>
Public Class FormResourceTests

    <Fact>
    Public Sub EveryFormIsCreatedAndShown()
        NewDatabase()
        Dim failures As New List(Of String)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.Cancel)
                     For Each t In GetType(MDIParent1).Assembly.GetTypes().Where(Function(x) GetType(Form).IsAssignableFrom(x) AndAlso Not x.IsAbstract).OrderBy(Function(x) x.Name)
                         Try
                             Dim f = CType(Activator.CreateInstance(t), Form)
                             If t IsNot GetType(SplashScreen1) AndAlso t IsNot GetType(Form35) Then
                                 f.Show()
                                 Application.DoEvents()
                                 f.Close()
                             End If
                         Catch ex As Exception
                             Dim inner = If(TypeOf ex Is TargetInvocationException, ex.InnerException, ex)
                             If TypeOf inner Is Resources.MissingManifestResourceException OrElse inner.Message.Contains("resource") Then failures.Add(t.Name & ": " & inner.Message)
                         End Try
                     Next
                 End Using
             End Sub)
        Assert.Empty(failures)
    End Sub

End Class
