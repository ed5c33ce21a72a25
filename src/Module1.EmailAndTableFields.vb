Partial Module Module1
    ''' <summary>
    ''' Returns the column names of the named table as a list, with one trimmed entry for each
    ''' syscolumns row whose id matches object_id of the trimmed name. On any exception it shows the
    ''' message and returns whatever was collected so far, which may be empty. No return type is
    ''' declared, so callers receive the list as Object.
    ''' </summary>
    Public Function ReadTblFielsInList(ByVal RTblName As String)
        Dim alist As New List(Of String)
        Dim CurConStr As New OleDb.OleDbConnection
        Dim AsqlDataAdptr As New OleDb.OleDbDataAdapter
        CurConStr = New OleDb.OleDbConnection(SqlProviderStr)
        Try
            CurConStr.Open()
            Dim OleDbDataAdapter1 As New OleDb.OleDbDataAdapter()
            Dim zApnd_Tbl As New DataTable()

            ' OleDb binds the ? placeholder by position, so the "@TblName" name plays no part in
            ' binding. An unknown table makes object_id return NULL, the WHERE clause matches no
            ' rows, and the result is empty.
            OleDbDataAdapter1 = New OleDb.OleDbDataAdapter("SELECT Name FROM syscolumns WHERE id = object_id(?)", CurConStr)
            OleDbDataAdapter1.SelectCommand.Parameters.AddWithValue("@TblName", RTblName.Trim)
            zApnd_Tbl = New DataTable("cust1006Tbl")
            OleDbDataAdapter1.Fill(zApnd_Tbl)
            If zApnd_Tbl.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To zApnd_Tbl.Rows.Count - 1
                    alist.Add(Trim(zApnd_Tbl.Rows(i).Item("Name")))
                Next
            End If
            zApnd_Tbl.Clear()
            OleDbDataAdapter1.Dispose()
            CurConStr.Close()
            Return alist
        Catch ex As Exception
            MsgBox(ex.Message)
            Return alist
        Finally
            ' Dispose runs on both the success and the error path, so the connection is released
            ' even when Open or Fill throws.
            CurConStr.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Runs the same query as ReadTblFielsInList but joins the names into one comma-separated
    ''' string. For example, columns Id, Name and Phone give "Id,Name,Phone". An empty result gives
    ''' "". An error shows the message and returns the text built up to that point.
    ''' </summary>
    Public Function ReadTblFielsInStr(ByVal RTblName As String)
        Dim AllTblsFlds As String = ""
        Dim CurConStr As New OleDb.OleDbConnection
        Dim AsqlDataAdptr As New OleDb.OleDbDataAdapter
        CurConStr = New OleDb.OleDbConnection(SqlProviderStr)
        Try
            CurConStr.Open()
            Dim OleDbDataAdapter1 As New OleDb.OleDbDataAdapter()
            Dim zApnd_Tbl As New DataTable()
            OleDbDataAdapter1 = New OleDb.OleDbDataAdapter("SELECT Name FROM syscolumns WHERE id = object_id(?)", CurConStr)
            OleDbDataAdapter1.SelectCommand.Parameters.AddWithValue("@TblName", RTblName.Trim)
            zApnd_Tbl = New DataTable("cust1006Tbl")
            OleDbDataAdapter1.Fill(zApnd_Tbl)
            If zApnd_Tbl.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To zApnd_Tbl.Rows.Count - 1
                    ' The first name is assigned without a leading comma, and each later name is
                    ' appended after one.
                    If Trim(AllTblsFlds) = "" Then
                        AllTblsFlds = Trim(zApnd_Tbl.Rows(i).Item("Name"))
                    ElseIf Trim(AllTblsFlds) <> "" Then
                        AllTblsFlds &= "," & Trim(zApnd_Tbl.Rows(i).Item("Name"))
                    End If
                Next
            End If
            zApnd_Tbl.Clear()
            OleDbDataAdapter1.Dispose()
            CurConStr.Close()
            Return AllTblsFlds
        Catch ex As Exception
            MsgBox(ex.Message)
            Return AllTblsFlds
        Finally
            CurConStr.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Checks the subject and body, then builds a message whose body ends with a block of machine,
    ''' company, branch, user and customer details. It attaches the file if the file exists and
    ''' sends the message over SMTP on port 587 with SSL. A blank subject or body shows a bilingual
    ''' warning and exits without sending.
    ''' </summary>
    Public Function SendEmail(ByVal ToAddress As String, ByVal MSG_Subject As String, ByVal MSG_Body As String,
                              ByVal TCustMobileNo As String, ByVal TCustName As String, ByVal AttachmentFile As String)
        Dim Email_add As String = ""
        Email_add = ToAddress
        ' Only the subject and body are checked here. To.Add runs outside the Try below, so an
        ' exception raised for an empty or malformed ToAddress reaches the caller.
        If Trim(MSG_Subject) = "" Or Trim(MSG_Body) = "" Then
            MessageBox.Show("واحد او اكثر من البيانات ير متوفرة" + vbNewLine +
                            "برجاء استكمال البيانات المطلوبة" + vbNewLine + vbNewLine +
                            "One or more data is available" + vbNewLine +
                            "Please complete the required data",
                            " رسالة تنبيه .. ALert Message",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning,
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, False)
            Exit Function
        End If
        ' The details block goes under a "--------" separator after the body. GetCustId is called
        ' on each send.
        Dim ThisComputerInfo As String = My.Computer.Info.OSFullName
        ThisComputerInfo &= vbNewLine & System.Net.Dns.GetHostName
        ThisComputerInfo &= vbNewLine & "CompanyName      : " & CompName
        ThisComputerInfo &= vbNewLine & "Brn No/Name      : " & Brn_NO & " / " & Brn_name
        ThisComputerInfo &= vbNewLine & "USer No/Name     : " & USERNO & " / " & USERNAME
        ThisComputerInfo &= vbNewLine & "Customrt Name    : " & Trim(TCustName)
        ThisComputerInfo &= vbNewLine & "Customrt Mobile  : " & Trim(TCustMobileNo)
        ThisComputerInfo &= vbNewLine & "Customrt Id      : " & GetCustId()
        Dim msgMail As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage
        msgMail.To.Add(Email_add)
        msgMail.From = New System.Net.Mail.MailAddress("support.sender@mail.example")
        msgMail.Subject = Trim(MSG_Subject) & "    / From Acc."
        msgMail.Body = Trim(MSG_Body) & vbNewLine & "--------" & vbNewLine & ThisComputerInfo
        ' File.Exists returns False for an empty or missing path, so the attachment is optional
        ' and passing "" sends the message without one.
        If System.IO.File.Exists(AttachmentFile) = True Then
            Dim attachment As System.Net.Mail.Attachment
            attachment = New System.Net.Mail.Attachment(AttachmentFile)
            msgMail.Attachments.Add(attachment)
        End If

        Dim Email_Server As String = "smtp.gmail.com"
        Try
            ' sPort is a String that is converted implicitly when assigned to the Integer Port.
            ' The 20000 Timeout is in milliseconds, which gives the synchronous Send 20 seconds.
            Const sPort As String = "587"

            ' Create the mail object.
            Using mail As New System.Net.Mail.SmtpClient(Email_Server)
            mail.EnableSsl = True ' Use encryption.

            ' Add login information.
            mail.Credentials = New System.Net.NetworkCredential("support.sender@mail.example", My.Settings.SupportMailPwd)
            mail.Port = sPort
            mail.Timeout = 20000
            mail.Send(msgMail)
            End Using
            ' This success box appears only after Send returns. Any exception from building the
            ' client or from Send shows its text instead, and the function exits.
            MessageBox.Show("Successfully Mail Sent." + vbNewLine + "تم ارسال الرساله بنجاح")
        Catch ex As Exception 'something went wrong - error handling goes in here.
            MessageBox.Show(ex.Message)
            Exit Function
        Finally
            ' Finally disposes the message on both paths, which also disposes its attachments and
            ' releases the attached file.
            msgMail.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Copies the primary screen, starting at its top-left corner, into a bitmap sized to the
    ''' screen bounds. The caller receives the bitmap and is responsible for disposing it.
    ''' </summary>
    Private Function TakeScreenShot() As Bitmap

        Dim scr_Size As New Size(My.Computer.Screen.Bounds.Width, My.Computer.Screen.Bounds.Height)
        Dim Screen_Bit_Map As New Bitmap(My.Computer.Screen.Bounds.Width, My.Computer.Screen.Bounds.Height)

        Dim Gr As Graphics = Graphics.FromImage(Screen_Bit_Map)
        Gr.CopyFromScreen(New Point(0, 0), New Point(0, 0), scr_Size)

        Return Screen_Bit_Map

    End Function
    ''' <summary>
    ''' Sends a plain message from a second account with the same server, port, SSL and timeout as
    ''' SendEmail. It has no input checks, no details block and no message boxes. Any exception is
    ''' caught and the function exits, so the caller gets no sign of success or failure.
    ''' </summary>
    Public Function SendEmail01(ByVal ToAddress As String, ByVal MSG_Subject As String, ByVal MSG_Body As String)
        Dim msgMail As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage
        msgMail.To.Add(ToAddress)
        msgMail.From = New System.Net.Mail.MailAddress("notify.sender@mail.example")
        msgMail.Subject = MSG_Subject
        msgMail.Body = MSG_Body
        Dim Email_Server As String = "smtp.gmail.com"
        Try
            Const sPort As String = "587"

            ' Create the mail object.
            Dim mail As New System.Net.Mail.SmtpClient(Email_Server)
            mail.EnableSsl = True ' Use encryption.

            ' Add login information.
            mail.Credentials = New System.Net.NetworkCredential("notify.sender@mail.example", My.Settings.NotifyMailPwd)
            mail.Port = sPort
            mail.Timeout = 20000
            mail.Send(msgMail)
        Catch ex As Exception 'something went wrong - error handling goes in here.
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Reads the permission row in UserValdty for the current user, location type, location code
    ''' and branch, then enables or disables main-menu items from its Chk columns. Only the first
    ''' matching row is used, and when no row matches nothing changes. Location type "0" uses Chk067
    ''' to Chk081, type "4" uses Chk105 to Chk113, and any other type changes nothing.
    ''' </summary>
    Public Sub RepValidty01()
        Dim ConnectionString As New OleDb.OleDbConnection
        Dim AsqlDataAdptr As New OleDb.OleDbDataAdapter
        Dim Tb1 As New DataTable
        ConnectionString = New OleDb.OleDbConnection(SqlProviderStr)
        ' The four ? placeholders are bound by position, so the order of the AddWithValue calls
        ' must stay UserNo, ftype, code, bran as in the SQL. Fill opens and closes the connection
        ' itself.
        AsqlDataAdptr = New OleDb.OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code = ? And bran = ? ", ConnectionString)
        AsqlDataAdptr.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
        AsqlDataAdptr.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
        AsqlDataAdptr.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
        AsqlDataAdptr.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))
        Tb1 = New DataTable("CustTbl")
        AsqlDataAdptr.Fill(Tb1)
        If Tb1.Rows.Count > 0 Then
            If Trim(LOC_TYPE) = "0" Then
                ' Each flag is applied only when its cell is not blank. A DBNull cell gives ""
                ' from ToString, so it leaves the item's current state as it is. The cell value is
                ' converted to Boolean when assigned to Enabled.
                If Trim(Tb1.Rows(0)("Chk067").ToString()) <> "" Then
                    MDIParent1.PTBRMenu.Enabled = Tb1.Rows(0)("Chk067")
                    ' Controls.Find with True searches nested controls by name and returns an
                    ' array. If no control has that name, indexing (0) throws.
                    Dim FRMCtrls As Control = FORMZ.Controls.Find("ميزان مراجعة شامل", True)(0)
                    FRMCtrls.Enabled = Tb1.Rows(0)("Chk067")
                End If
                If Trim(Tb1.Rows(0)("Chk068").ToString()) <> "" Then
                    MDIParent1.DebtReconstTSM.Enabled = Tb1.Rows(0)("Chk068")
                End If
                If Trim(Tb1.Rows(0)("Chk069").ToString()) <> "" Then
                    MDIParent1.MonthCustBlncRepTSM.Enabled = Tb1.Rows(0)("Chk069")
                End If
                If Trim(Tb1.Rows(0)("Chk070").ToString()) <> "" Then
                    MDIParent1.SFAMenu.Enabled = Tb1.Rows(0)("Chk070")
                End If
                If Trim(Tb1.Rows(0)("Chk071").ToString()) <> "" Then
                    MDIParent1.IncomeListTSM.Enabled = Tb1.Rows(0)("Chk071")
                End If
                If Trim(Tb1.Rows(0)("Chk072").ToString()) <> "" Then
                    MDIParent1.CostStatmentTSI.Enabled = Tb1.Rows(0)("Chk072")
                End If
                If Trim(Tb1.Rows(0)("Chk073").ToString()) <> "" Then
                    MDIParent1.FinancialCenterMenu.Enabled = Tb1.Rows(0)("Chk073")
                End If
                If Trim(Tb1.Rows(0)("Chk074").ToString()) <> "" Then
                    MDIParent1.IAIMenu.Enabled = Tb1.Rows(0)("Chk074")
                End If
                If Trim(Tb1.Rows(0)("Chk075").ToString()) <> "" Then
                    MDIParent1.DepRpTS1.Enabled = Tb1.Rows(0)("Chk075")
                End If
                If Trim(Tb1.Rows(0)("Chk076").ToString()) <> "" Then
                    MDIParent1.RepJeTSM.Enabled = Tb1.Rows(0)("Chk076")
                End If
                If Trim(Tb1.Rows(0)("Chk077").ToString()) <> "" Then
                    MDIParent1.MovItmTSM.Enabled = Tb1.Rows(0)("Chk077")
                End If
                If Trim(Tb1.Rows(0)("Chk078").ToString()) <> "" Then
                    MDIParent1.ComMovVarTSM.Enabled = Tb1.Rows(0)("Chk078")
                End If
                If Trim(Tb1.Rows(0)("Chk079").ToString()) <> "" Then
                    MDIParent1.CommActivityTSM.Enabled = Tb1.Rows(0)("Chk079")
                End If
                If Trim(Tb1.Rows(0)("Chk080").ToString()) <> "" Then
                    MDIParent1.SManSalesTSM.Enabled = Tb1.Rows(0)("Chk080")
                End If
                If Trim(Tb1.Rows(0)("Chk081").ToString()) <> "" Then
                    MDIParent1.DetailVatStatmentTSM.Enabled = Tb1.Rows(0)("Chk081")
                End If
            ElseIf Trim(LOC_TYPE) = "4" Then
                If Trim(Tb1.Rows(0)("Chk105").ToString()) <> "" Then
                    MDIParent1.InvRepTSM.Enabled = Tb1.Rows(0)("Chk105")
                End If
                If Trim(Tb1.Rows(0)("Chk106").ToString()) <> "" Then
                    MDIParent1.ItmMovTSM.Enabled = Tb1.Rows(0)("Chk106")
                End If
                If Trim(Tb1.Rows(0)("Chk107").ToString()) <> "" Then
                    MDIParent1.SManSalesTSM.Enabled = Tb1.Rows(0)("Chk107")
                End If
                If Trim(Tb1.Rows(0)("Chk108").ToString()) <> "" Then
                    MDIParent1.ComMovVarTSM.Enabled = Tb1.Rows(0)("Chk108")
                End If
                If Trim(Tb1.Rows(0)("Chk109").ToString()) <> "" Then
                    MDIParent1.CommActivityTSM.Enabled = Tb1.Rows(0)("Chk109")
                End If
                If Trim(Tb1.Rows(0)("Chk110").ToString()) <> "" Then
                    MDIParent1.PurActivityTSM.Enabled = Tb1.Rows(0)("Chk110")
                End If
                If Trim(Tb1.Rows(0)("Chk111").ToString()) <> "" Then
                    MDIParent1.MovItmTSM.Enabled = Tb1.Rows(0)("Chk111")
                End If
                If Trim(Tb1.Rows(0)("Chk112").ToString()) <> "" Then
                    MDIParent1.DebtReconstTSM.Enabled = Tb1.Rows(0)("Chk112")
                End If
                If Trim(Tb1.Rows(0)("Chk113").ToString()) <> "" Then
                    MDIParent1.MonthCustBlncRepTSM.Enabled = Tb1.Rows(0)("Chk113")
                End If
            End If
        End If
        ' No Try surrounds this method, so a failed Fill or a missing Chk column raises an
        ' exception to the caller before this cleanup runs.
        Tb1.Clear()
        AsqlDataAdptr.Dispose()
        ConnectionString.Close()
    End Sub

End Module
