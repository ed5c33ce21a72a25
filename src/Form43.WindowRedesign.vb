Imports MoveResizeControl

Partial Public Class Form43
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A right click on the title opens the pop-up menu (re-design window), as the other screens
    ''' do on their form.
    ''' </summary>
    Private Sub Lbl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lbl1.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                PopUpMenu.Show(MousePosition)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the re-design window (Form85) for this screen's design table (DesWinRep, Win43Rep,
    ''' as Load reads it) and makes its controls movable and resizable.
    ''' </summary>
    Private Sub ReDesWindowTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReDesWindow43TSM.Click
        Dim oList43 As List(Of Control) = FindAllChildren(Me)
        Form85.BringToFront()
        Form85.TopMost = True
        Form85.TxtTFormName.Text = Me.Name
        Form85.TxtDsnFile.Text = "DesWinRep"
        Form85.TxtDsnTbl.Text = "Win43Rep"
        Form85.Show()
        ' The controls are bound only the first time this item is used; they stay bound until the
        ' window closes.
        Dim Bound43 As Boolean = worker.boundControls.Count > 0
        For Each myObj In oList43
            myObj.Enabled = True
            If Bound43 Then Continue For
            If TypeOf (myObj) Is Label Or TypeOf (myObj) Is CheckBox Then
                rc = New ResizeableControl(myObj)
            Else
                worker.boundControls.Add(New controlHandler.boundControl(myObj.Parent, myObj))
            End If
        Next
        worker.bindControls()
    End Sub

End Class
