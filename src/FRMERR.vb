' An error-report form. Both close buttons and the FormClosed handler set MDIParent1.Enabled to
' True. Sending requires a customer name and mobile number. It then builds a message body from the
' grid rows and the explanation box, writes any picture-box image to a timestamped file under
' PHOTO_PATH, and passes all of these to SendEmail. A separate button ends the whole program.
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic
Imports ADODB


Public Class FRMERR

    Private Sub BTNEMAIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' FormClosed also re-enables the parent, so closing through the title bar restores it as well.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWindExit.Click
        MDIParent1.Enabled = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' End stops the application at once; form-closing events do not run.
    ''' </summary>
    Private Sub BtnProgExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnProgExit.Click
        End

    End Sub

    Private Sub BtnEmailSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEmailSend.Click
        LblInfo.Text = " Send Error Email To Support team ... Plwase Wait ... "
        ' Text that is blank after trimming counts as missing, so the method stops before any body
        ' is built or file is written.
        If Trim(TxtCustName.Text) = "" Or Trim(TxtMobilNo.Text) = "" Then
            LblInfo.Text = " The customer name and mobile number are necessary to complete the process " & vbCrLf _
                        & "اسم العميل ورقم الجوال ضروري لاتمام العمليه" & vbCrLf _
                        & "The process of sending e - mail stops at .. " & Now
            Me.TxtCustName.Focus()
            Exit Sub
        End If
        Dim STRTITLE As String = ""
        ' Each row adds a line that joins cell 0 and cell 1 with no separator, so "Code:" and "42"
        ' become "Code:42".
        For i As Integer = 0 To DGV1.RowCount - 1 : STRTITLE = STRTITLE & vbCrLf & Trim(DGV1.Rows(i).Cells(0).Value) & Trim(DGV1.Rows(i).Cells(1).Value) : Next
        STRTITLE = STRTITLE & vbCrLf & Trim(TxtExplain.Text)
        Dim PhotoPath As String
        ' The file name carries day, month, year, hour, minute and second digits, so two sends
        ' within one second produce the same name.
        PhotoPath = Trim(PHOTO_PATH & "\" & "Err" & Now.ToString("ddMMyyyyHHmmss") & ".Jpeg")
        If Not PicError.Image Is Nothing Then
            ' The image is copied into a new Bitmap, which Using disposes after the save.
            Using PBMP As New Bitmap(PicError.Image)
                PBMP.Save(Trim(PhotoPath))
            End Using
        End If
        Call SendEmail("support@helpdesk.example", "رسالة خطا  ", STRTITLE, Trim(TxtMobilNo.Text), Trim(TxtCustName.Text), Trim(PhotoPath))
        LblInfo.Text = " Complete Sending At .. " & Now

    End Sub

    Private Sub FRMERR_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MDIParent1.Enabled = True
    End Sub

    Private Sub FRMERR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DGV1.ScrollBars = ScrollBars.Both
        DGV1.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    End Sub
End Class
