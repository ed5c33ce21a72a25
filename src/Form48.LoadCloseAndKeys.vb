Imports System.Reflection
Imports MoveResizeControl

Partial Public Class Form48
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the periodic maintenance screen as the maintenance order screen (Form54) is
    ''' prepared: layout and grid from DesperMaint, the number lists hidden, Delete and Save off
    ''' until a mode button is pressed.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            MSGS48.Clear()
            ' The screen's message list is rebuilt from the DesperMaint rows whose TASK is '900',
            ' in IndxNO order, pairing each PIC with its ObjNotes.
            MSGS48 = GFilListStrngForMsgs(DES_PATH & "\DesperMaint.MDB", " DesperMaint", "SELECT PIC , TASK  , DNum , ObjNotes FROM DesperMaint WHERE TASK= '900' ORDER BY IndxNO ASC", "PIC", "ObjNotes")
            ' The layout is applied before the grid is prepared, and both come from the
            ' DesperMaint design table; CLEAR_ALL prepares the grid the same way again on each
            ' mode change.
            GForm_DESIGN("DesperMaint", "DesperMaint", Me, 1)
            GDataGV_PREPARE("DesperMaint", "DesperMaint", Me, DGV1, "تجهيز شبكة الصيانة الدورية", "102")
            DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Header visual styles must be off, or the light blue header back colour set below is
            ' not drawn.
            DGV1.EnableHeadersVisualStyles = False
            Dim style As New DataGridViewCellStyle()
            style.BackColor = Color.LightBlue
            ' One shared style object is assigned to every column header.
            For J As Integer = 0 To DGV1.ColumnCount - 1
                DGV1.Columns(J).HeaderCell.Style = style
            Next
            c1_48_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesperMaint.Mdb", "DesperMaint")
            ' Delete and Save stay off until BtnNew or BtnEdit/BtnReview sets BTN_STAT and enables
            ' the right one.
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
            windno(48) = 1
            ' KeyPreview lets Form2_KeyDown receive Enter and F11 before the focused control does.
            Me.KeyPreview = True
            ButonsSize()
            ' A fresh move/resize handler binds the controls and then leaves none of them
            ' selected.
            worker = New MoveResizeControl.controlHandler
            worker.bindControls()
            worker.deselectAll()
            ' With ScreenFit on, the form is passed to FormResizer together with 1024 by 768.
            If ScreenFit Then
                Dim myformmac As New FormResizer
                myformmac.ResizeForm(Me, 1024, 768)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form48_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Closing by any route, including BtnExit and F11, brings the home page back.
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
                ' The form is the sender here, so focus moves forward through tab stops from the
                ' active control, entering nested containers and wrapping after the last one.
                o.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F11 Then
                ' F11 goes through BtnExit_Click, so it closes the screen exactly as the Exit
                ' button does.
                BtnExit_Click(sender, e)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
