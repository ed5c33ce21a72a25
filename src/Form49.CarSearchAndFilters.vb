Imports MoveResizeControl

Partial Public Class Form49
    Inherits System.Windows.Forms.Form

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The car is picked in the cars search (Form27): case 4904 fills TxtCarNo/txtCarLawha of
    ''' the report conditions, 4905 TxtcarNoEv/CarlwhaNoEv of the events history.
    ''' </summary>
    Private Sub BtnCarSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCarSearch.Click, BtnCarSerachEv.Click
        Try
            If sender.Name = "BtnCarSearch" Then form27list = 4904 Else form27list = 4905
            form2701list = Trim(Me.Tag)
            Call Form27.Show()
            MDIParent1.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The maintenance card's customer is picked in Form27 (case 4910 fills TxtCardNo and
    ''' Txt03CustName), as Form92 does with 9210.
    ''' </summary>
    Private Sub TxtSearchCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearchCard.Click
        Try
            form27list = 4910
            form2701list = Trim(Me.Tag)
            Call Form27.Show()
            MDIParent1.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Each condition box opens its values; untick clears them, as Form92's condition boxes do.
    ''' </summary>
    Private Sub ChkTestCar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTestCar.CheckedChanged, ChkTestDate.CheckedChanged, ChkTestKm.CheckedChanged, ChkMaintcard.CheckedChanged
        Try
            Select Case Trim(sender.Name)
                Case "ChkTestCar"
                    TxtCarNo.Text = "" : txtCarLawha.Text = ""
                    BtnCarSearch.Enabled = ChkTestCar.Checked
                Case "ChkTestDate"
                    MskFrom.Text = "" : MskTo.Text = ""
                    MskFrom.Enabled = ChkTestDate.Checked : MskTo.Enabled = ChkTestDate.Checked
                    If ChkTestDate.Checked Then MskFrom.Text = Now.Date : MskTo.Text = Now.Date
                Case "ChkTestKm"
                    TxtKmFrom.Text = "" : TxtKmTo.Text = ""
                    TxtKmFrom.ReadOnly = Not ChkTestKm.Checked : TxtKmTo.ReadOnly = Not ChkTestKm.Checked
                Case "ChkMaintcard"
                    TxtCardNo.Text = "" : Txt03CustName.Text = ""
                    TxtSearchCard.Enabled = ChkMaintcard.Checked
            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Kilometre readings take digits only.
    ''' </summary>
    Private Sub TxtKmFrom_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtKmFrom.KeyPress, TxtKmTo.KeyPress, Txtcurrkm.KeyPress
        Dim S As String = eventArgs.KeyChar
        If (S < "0" Or S > "9") And S <> Chr(8) Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Cancel: closes the maintenance procedure panel without saving.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            CmbEvent.SelectedIndex = -1
            CmbEngName.SelectedIndex = -1
            CmbTechName.SelectedIndex = -1
            Txtcurrkm.Text = ""
            MskEventDATE.Text = ""
            LblEventInfo.Text = ""
            GRB3.Visible = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the re-design window (Form85) for this screen's design table (DesperMaint) and makes
    ''' its controls movable and resizable, as the other screens do.
    ''' </summary>
    Private Sub ReDesWindowTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReDesWindow49TSM.Click
        oList49 = FindAllChildren(Me)
        If worker Is Nothing Then worker = New controlHandler()
        Form85.BringToFront()
        Form85.TopMost = True
        Form85.TxtTFormName.Text = Me.Name
        Form85.TxtDsnFile.Text = "DesperMaint"
        Form85.TxtDsnTbl.Text = "DesperMaint"
        Form85.Show()
        ' The controls are bound only the first time this item is used; they stay bound until the
        ' window closes.
        Dim Bound49 As Boolean = worker.boundControls.Count > 0
        For Each myObj In oList49
            myObj.Enabled = True
            If Bound49 Then Continue For
            If TypeOf (myObj) Is Label Or TypeOf (myObj) Is CheckBox Then
                rc49 = New ResizeableControl(myObj)
            Else
                worker.boundControls.Add(New controlHandler.boundControl(myObj.Parent, myObj))
            End If
        Next
        worker.bindControls()
    End Sub

End Class
