Imports System.Reflection
Imports MoveResizeControl

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In new mode a typed number that another document of this type already uses is replaced
    ''' by the next free serial, as the voucher screens (Form39) do.
    ''' </summary>
    Private Sub TXTNO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.LostFocus
        Try
            If BTN_STAT <> 1 Or TXTNO.Visible = False Then Exit Sub
            Dim DUPLICATE As Boolean = vou_DUPLICATE_NO(" Vou" & Brn_NO & " ", "018", Trim(Me.Tag), Val(TXTNO.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            If DUPLICATE = True Then
                MsgBox(MSGS_JVC(10), MsgBoxStyle.Critical, MSG_GENRAL(0)) : TXTNO.Text = ""
                TXTNO.Text = SERIAL_VOU("Vou" & Brn_NO & " ", "018", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
                TXTNO.Select()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub SaveDsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDsMenu.Click
        Try
            For ZX As Integer = 0 To Me.DGV1.ColumnCount - 1
                Save_Grid_Des("DsJvc", "DsJvc", ZX, Me.DGV1, 1, -1)
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the re-design window (Form85) for this screen and makes its controls movable and
    ''' resizable, as Form71 does; the mode buttons stay fixed.
    ''' </summary>
    Private Sub ReDesWindowTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReDesWindow04TSM.Click
        oList04.Clear()
        oList04 = FindAllChildren(Me)
        Form85.BringToFront()
        Form85.TopMost = True
        Form85.TxtTFormName.Text = Me.Name
        Form85.TxtDsnFile.Text = "DsJvc"
        Form85.TxtDsnTbl.Text = "DsJvc"
        Form85.Show()
        ' The controls are bound only the first time this item is used; they stay bound until the
        ' window closes.
        Dim Bound04 As Boolean = worker.boundControls.Count > 0
        For Each myObj In oList04
            myObj.Enabled = True
            If Bound04 Then Continue For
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
