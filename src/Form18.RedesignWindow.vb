Imports System.Reflection
Imports MoveResizeControl

Partial Public Class Form18
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the re-design window (Form85) for this screen and makes its controls movable and
    ''' resizable, as Form71 does; the mode buttons stay fixed.
    ''' </summary>
    Private Sub ReDesWindowTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReDesWindowTSM.Click
        oList18.Clear()
        oList18 = FindAllChildren(Me)
        Form85.BringToFront()
        Form85.TopMost = True
        Form85.TxtTFormName.Text = Me.Name
        Form85.TxtDsnFile.Text = "DesIvt"
        Form85.TxtDsnTbl.Text = "DesIvt"
        Form85.Show()
        ' The controls are bound only the first time this item is used; they stay bound until the
        ' window closes.
        Dim Bound18 As Boolean = worker.boundControls.Count > 0
        For Each myObj In oList18
            myObj.Enabled = True
            If Bound18 Then Continue For
            If Not (Trim(myObj.Name) = "BtnNew" Or Trim(myObj.Name) = "BtnEdit" Or Trim(myObj.Name) = "BtnDelete" Or Trim(myObj.Name) = "BtnReview" Or Trim(myObj.Name) = "BtnSave" Or Trim(myObj.Name) = "Btnprint" Or Trim(myObj.Name) = "BtnExit") Then
                If TypeOf (myObj) Is Label Or TypeOf (myObj) Is CheckBox Then
                    rc = New ResizeableControl(myObj)
                Else
                    worker.boundControls.Add(New controlHandler.boundControl(myObj.Parent, myObj))
                End If
            End If
        Next
        worker.bindControls()
    End Sub

End Class
