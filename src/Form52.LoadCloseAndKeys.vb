Imports System.Reflection
Imports MoveResizeControl

Partial Public Class Form52
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the car reception screen as the maintenance order screen (Form54) is prepared:
    ''' the number lists hidden, Delete and Save off until a mode button is pressed.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The car reception lists are the ones the maintenance order screen (Form54) fills: fuel
            ' types from DefCard (FType 921) and the two maintenance kinds.
            FILL_cmbbox01("", "Select * From Defcard" & (Trim(Brn_NO)) & " Where FType = '921' And Pic = '" & (Trim(LOC_TYPE)) & Trim(ShRoom_NO) & "'  ", "Name", CmbFuelType)
            CmbMaintKind.Items.Clear()
            If LANG = 0 Then
                CmbMaintKind.Items.Add("عادية")
                CmbMaintKind.Items.Add("وقائية")
            ElseIf LANG = 1 Then
                CmbMaintKind.Items.Add("Normal")
                CmbMaintKind.Items.Add("Preventive")
            End If
            ' The ownership list as the car card (Form89) fills its own; OwnerType keeps its index.
            CmbOwnerType.Items.Clear()
            If LANG = 1 Then
                CmbOwnerType.Items.AddRange(New Object() {"Establishment", "Customer"})
            Else
                CmbOwnerType.Items.AddRange(New Object() {"ملك المنشأة", "ملك عميل"})
            End If
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            CombNo.Visible = False
            CombNoCopy01.Visible = False
            BDN.Visible = False
            BUP.Visible = False
            BtnSearch.Visible = False
            BtnImpData.Visible = False
            form6list = 6
            form15list = 401
            form27list = 4
            windno(52) = 1
            Me.KeyPreview = True
            worker = New MoveResizeControl.controlHandler
            worker.bindControls()
            worker.deselectAll()
            If ScreenFit Then
                Dim myformmac As New FormResizer
                myformmac.ResizeForm(Me, 1024, 768)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form52_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Call HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves to the next box, F11 closes the screen.
    ''' </summary>
    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim o As Control = DirectCast(sender, Control)
                o.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F11 Then
                BtnExit_Click(sender, e)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
