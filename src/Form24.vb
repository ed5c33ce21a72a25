Imports System.Data.OleDb

''' <summary>
''' Sends one SMS message to a set of mobile numbers through an HTTP gateway. On load, and whenever
''' ChkV changes once the form is shown, LoadMobiles fills the checked list with customer numbers
''' from the branch's COD table. BtnSend_Click joins the checked numbers with those typed into
''' TxtMobiles, builds a GET request from the SMS settings and shows the gateway's reply. Closing
''' the form returns to the home page, and every handler reports failures through ShowErr.
''' </summary>
Public Class Form24

    Private Sub Form24_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadMobiles()
    End Sub

    ''' <summary>
    ''' With ChkV checked the customers' mobile numbers (DPAGER of the customer accounts) are
    ''' listed to pick from.
    ''' </summary>
    Private Sub LoadMobiles()
        Try
            LstMobiles.Items.Clear()
            ' With ChkV unchecked the list stays empty, so only numbers typed into TxtMobiles can
            ' be sent.
            If Not ChkV.Checked Then Exit Sub
            Dim cn As New OleDbConnection(SqlProviderStr)
            Dim da As New OleDbDataAdapter("SELECT DNAME , DPAGER FROM COD" & Brn_NO & " WHERE DACC_TYPE0 = '1' And DACC_TYPE = '1' And DSECONDRY = 0 And DPAGER <> '' Order by DNum", cn)
            Dim dt As New DataTable("CustTbl")
            da.Fill(dt)
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Each entry is "number - name"; BtnSend_Click splits on " - " and keeps part 0,
                ' so the number must stay first.
                LstMobiles.Items.Add(Trim(dt.Rows(i).Item("DPAGER").ToString) & " - " & Trim(dt.Rows(i).Item("DNAME").ToString))
            Next
            da.Dispose()
            cn.Close()
        Catch ex As Exception
            ShowErr(ex, "LoadMobiles")
        End Try
    End Sub

    Private Sub ChkV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkV.CheckedChanged
        ' Changes raised before the form is shown are skipped; Form24_Load makes the first fill.
        If Me.Visible Then LoadMobiles()
    End Sub

    ''' <summary>
    ''' Sends the message through the SMS gateway set in the branch settings (SMSWebreq, with
    ''' SMSUser, SMSpws and SMSSender from SplashScreen1); the gateway's answer is kept in
    ''' smsresult and shown.
    ''' </summary>
    Private Sub BtnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSend.Click
        Try
            Dim Numbers As New List(Of String)
            For Each it As Object In LstMobiles.CheckedItems
                Numbers.Add(Trim(Split(it.ToString, " - ")(0)))
            Next
            ' Typed numbers are comma separated, and blank pieces are dropped, so "a,,b" gives two
            ' numbers.
            For Each n As String In Split(TxtMobiles.Text, ",")
                If Trim(n) <> "" Then Numbers.Add(Trim(n))
            Next
            ' Nothing is sent unless there is at least one number, a message and a gateway
            ' address.
            If Numbers.Count = 0 Or Trim(TxtMsg.Text) = "" Or Trim(SMSWebreq) = "" Then
                MsgBox("برجاء ادخال الارقام ونص الرساله واعدادات الارسال" & vbCrLf & "Enter the numbers, the message and the SMS settings", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' Parameters follow "?", or "&" when the gateway address already carries a query. Each
            ' value is percent-encoded, and the numbers travel as one comma-separated value.
            Dim url As String = Trim(SMSWebreq) & If(SMSWebreq.Contains("?"), "&", "?") & _
                "username=" & Uri.EscapeDataString(Trim(SMSUser)) & "&password=" & Uri.EscapeDataString(Trim(SMSpws)) & _
                "&sender=" & Uri.EscapeDataString(Trim(SMSSender)) & "&numbers=" & Uri.EscapeDataString(String.Join(",", Numbers.ToArray)) & _
                "&message=" & Uri.EscapeDataString(Trim(TxtMsg.Text))
            Using wc As New System.Net.WebClient
                wc.Encoding = System.Text.Encoding.UTF8
                ' DownloadString sends a GET and throws when the request fails; ShowErr then
                ' reports it and LblResult keeps its old text.
                smsresult = wc.DownloadString(url)
            End Using
            LblResult.Text = smsresult
        Catch ex As Exception
            ShowErr(ex, "BtnSend_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form24_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ' The last argument is the stack trace text after its last letter "e". When the trace
        ' carries file info it ends in "line N", so this yields N.
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
