Imports System.Reflection
Imports MoveResizeControl

Partial Public Class Form48
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The car is picked in the cars search (Form27, case 4804 fills the card number, ownership,
    ''' plate, chassis and year), as the card itself is picked with BtnSearch.
    ''' </summary>
    Private Sub BtnCarSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCarSearch.Click
        Try
            form27list = 4804
            form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the re-design window (Form85) for this screen (layout table DesperMaint) and makes its
    ''' controls movable and resizable, as the maintenance order (Form54) does; the mode buttons
    ''' stay fixed.
    ''' </summary>
    Private Sub ReDesWindowTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReDesWindow48TSM.Click
        oList48.Clear()
        oList48 = FindAllChildren(Me)
        Form85.BringToFront()
        Form85.TopMost = True
        Form85.TxtTFormName.Text = Me.Name
        Form85.TxtDsnFile.Text = "DesperMaint"
        Form85.TxtDsnTbl.Text = "DesperMaint"
        Form85.Show()
        ' The controls are bound only the first time this item is used; they stay bound until the
        ' window closes.
        Dim Bound48 As Boolean = worker.boundControls.Count > 0
        For Each myObj In oList48
            myObj.Enabled = True
            If Bound48 Then Continue For
            If Not (Trim(myObj.Name) = "BtnNew" Or Trim(myObj.Name) = "BtnEdit" Or Trim(myObj.Name) = "BtnDelete" Or Trim(myObj.Name) = "BtnReview" Or Trim(myObj.Name) = "BtnSave" Or Trim(myObj.Name) = "Btnprint" Or Trim(myObj.Name) = "BtnExit") Then
                If TypeOf (myObj) Is Label Or TypeOf (myObj) Is CheckBox Then
                    rc48 = New ResizeableControl(myObj)
                Else
                    worker.boundControls.Add(New controlHandler.boundControl(myObj.Parent, myObj))
                End If
            End If
        Next
        worker.bindControls()
    End Sub

End Class
