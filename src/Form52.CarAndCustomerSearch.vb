Imports System.Reflection
Imports MoveResizeControl

Partial Public Class Form52
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The car is picked in the cars search (Form27, case 5204 fills the card number, ownership,
    ''' plate and chassis), as the reception itself is picked with BtnSearch.
    ''' </summary>
    Private Sub BtnCarSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCarSearch.Click
        Try
            form27list = 5204
            form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The customer is picked in the accounts search (Form45, case 5206 fills the number, name and
    ''' mobile), as the maintenance order (Form54) picks its customer.
    ''' </summary>
    Private Sub BtnItmSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnItmSearch.Click
        Try
            form15list = 5206
            form6list = 5206
            Form45.searchTxt.Text = ""
            Form45.searchTxt.Select()
            MDIParent1.Enabled = False
            Form45.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Delete clears the chosen fuel type, as Form58 clears its chosen account.
    ''' </summary>
    Private Sub CmbFuelType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbFuelType.KeyDown
        If e.KeyCode = Keys.Delete Then CmbFuelType.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Opens the re-design window (Form85) for this screen and makes its controls movable and
    ''' resizable, as the maintenance order (Form54) does, in the same layout table (DesMntOrd); the
    ''' mode buttons stay fixed.
    ''' </summary>
    Private Sub ReDesWindowTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReDesWindow52TSM.Click
        oList52.Clear()
        oList52 = FindAllChildren(Me)
        Form85.BringToFront()
        Form85.TopMost = True
        Form85.TxtTFormName.Text = Me.Name
        Form85.TxtDsnFile.Text = "DesMntOrd"
        Form85.TxtDsnTbl.Text = "DesMntOrd"
        Form85.Show()
        ' The controls are bound only the first time this item is used; they stay bound until the
        ' window closes.
        Dim Bound52 As Boolean = worker.boundControls.Count > 0
        For Each myObj In oList52
            myObj.Enabled = True
            If Bound52 Then Continue For
            If Not (Trim(myObj.Name) = "BtnNew" Or Trim(myObj.Name) = "BtnEdit" Or Trim(myObj.Name) = "BtnDelete" Or Trim(myObj.Name) = "BtnReview" Or Trim(myObj.Name) = "BtnSave" Or Trim(myObj.Name) = "Btnprint" Or Trim(myObj.Name) = "BtnExit") Then
                If TypeOf (myObj) Is Label Or TypeOf (myObj) Is CheckBox Then
                    rc52 = New ResizeableControl(myObj)
                Else
                    worker.boundControls.Add(New controlHandler.boundControl(myObj.Parent, myObj))
                End If
            End If
        Next
        worker.bindControls()
    End Sub

End Class
