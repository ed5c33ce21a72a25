Partial Module Module1

    ''' <summary>
    ''' Every control inside the given container, at any depth: the form-level sibling of the menu
    ''' version above, which the screens call with themselves to list their controls.
    ''' </summary>
    Public Function FindAllChildren(ByVal StartingContainer As Control) As List(Of Control)
        Dim Children As New List(Of Control)
        For Each Ctrl As Control In StartingContainer.Controls
            Children.Add(Ctrl)
            If Ctrl.HasChildren Then Children.AddRange(FindAllChildren(Ctrl))
        Next
        Return Children
    End Function

End Module
