' Checks the voucher-type and date choices on the form, then builds a WHERE clause from the
' checked boxes in GRB1 and the optional date range. Matching rows from the branch voucher file
' are inserted into Dvsdata, after DATA_PATH\DVSDATA.mdb has been copied into the temp folder. The
' rows are then reshaped for some voucher types, a report grid is built from the temp file and
' captions are set on Form8. The radio handlers enable, fill or clear the masked date boxes, which
' the run routine reads only when RdInd is checked. Prg1 is stepped from 0 to 70 along the way and
' hidden at the end.
Imports System.Data.OleDb
Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    Private Sub BtnExe_Click01(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Prg1.Visible = True
            Prg1.Minimum = 0
            Prg1.Maximum = 100
            Prg1.Value = 0
            ' Neither radio checked is treated as the whole-period choice, so the later
            ' RdAll/RdInd branches always have a mode.
            If RdAll.Checked = False And RdInd.Checked = False Then RdAll.Checked = True
            Dim Bil, Err1 As String
            Dim FoundMsg As Boolean
            Bil = ""
            Err1 = ""
            FoundMsg = False
            For Each grb As Object In GRB1.Controls
                If TypeOf grb Is CheckBox Then
                    If grb.Checked = True Then FoundMsg = True : Exit For
                End If
            Next
            ' Problems are collected in Bil rather than shown one by one, so a single message
            ' lists them all.
            If FoundMsg = False Then Bil += " بــرجاء اختيار نوع السند المطلوب * " + vbCrLf
            Prg1.Value = 10
            If RdInd.Checked = True Then
                If Trim(MskFROM.Text) = "" Or Trim(MskTO.Text) = "" Then
                    Bil += " التاكد من قيم التتاريخ * " + vbCrLf
                Else
                    If IsDate(MskFROM.Text) = False Then Bil = Bil & " التاكد من تاريخ البداية " + vbCrLf
                    If IsDate(MskTO.Text) = False Then Bil = Bil & " التاكد من تاريخ النهاية " + vbCrLf
                End If
            End If
            ' Any collected problem aborts here, before the data file is copied or queried.
            If Trim(Bil) <> "" Then
                Bil = "برجاء تصحيح الاختيار/الاختيارات التالية" & vbCrLf & Bil
                MessageBox.Show(Bil, "رساله تنبيه", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If

            Dim Temp1 As String
            Prg1.Value = 20
            ' An empty name from KillTempFile ends the run. Otherwise the copied file at
            ' Temp_Path\Temp1 is what the update and grid calls below work on.
            Temp1 = KillTempFile("DVSDATA")
            If Trim(Temp1) <> "" Then FileCopy(DATA_PATH + "\DVSDATA.mdb", Temp_Path + "\" + Temp1 & "")
            If Trim(Temp1) = "" Then MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير") : Exit Sub
            Dim Filtr As String
            Filtr = ""
            ' Each checked box's control name is used as an Oriftype code. Boxes named 003 and 004
            ' give "Oriftype = '003'  Or  Oriftype = '004'".
            For Each grb As Object In GRB1.Controls
                If TypeOf grb Is CheckBox Then
                    If grb.Checked = True Then
                        If Filtr = "" Then
                            Filtr += "  Oriftype = '" + Trim(grb.name) + "' "
                        Else
                            Filtr += " Or  Oriftype = '" + Trim(grb.name) + "'"
                        End If
                    End If
                End If
            Next
            ' Brackets make the Or group bind before the And date condition added next.
            If Filtr <> "" Then Filtr = "(" & Filtr & ")"
            Prg1.Value = 30
            If RdInd.Checked = True Then
                ' DateValue drops any time, so both bounds carry 00:00:00 and are written as
                ' quoted MM/dd/yyyy text. The first branch covers the case where no type condition
                ' exists.
                If Filtr = "" Then Filtr += "  fdate >=  '" + Format(DateValue(MskFROM.Text), "MM/dd/yyyy HH:mm:ss") + "'  and  fdate <=  '" + Format(DateValue(MskTO.Text), "MM/dd/yyyy HH:mm:ss") + "' " _
                Else Filtr += " And  fdate >= '" + Format(DateValue(MskFROM.Text), "MM/dd/yyyy HH:mm:ss") + "'  and  fdate <=  '" + Format(DateValue(MskTO.Text), "MM/dd/yyyy HH:mm:ss") + "' "
            End If
            If Trim(Filtr) <> "" Then Filtr = " Where " & Filtr & "  "
            Dim GoF As Boolean
            GoF = True
            ' The VouArrangeNo = '1' condition is added in every case.
            If Trim(Filtr) <> "" Then Filtr += " And VouArrangeNo = '1' " Else Filtr = " Where VouArrangeNo = '1'  "
            Prg1.Value = 40
            Dim MyAccVatList As New List(Of String)
            MyAccVatList.Clear()
            MyAccVatList = GetAllVatAccNo(Brn_NO)
            Dim cnn As New OleDbConnection
            Dim cnn1 As New OleDbConnection
            cnn = New OleDbConnection(SqlProviderStr)
            cnn.Open()
            cnn1 = New OleDbConnection(SqlProviderStr)
            cnn1.Open()
            ' Fields and Values pair by position. AMOUNT receives AMOUNT-VatAmnt, DNUMBER receives
            ' ONumber, Paid receives VatAmnt and NetAmount receives Amount, so the two lists must
            ' be edited together.
            Dim Fields As String = "OriFtype, Ftype , DoctypeName , FDATE , FCODE , TCode , FNAme , TName ,    AMOUNT     , SELLERNAME , SELLERNAME2 , REMARK , REF , USER_NO , USERNAME , DNUMBER , Paid    , AccVatNo , U_DATE_A , U_TIME_A , U_DATE_E , U_TIME_E , DNum , NetAmount "
            Dim Values As String = "  OriFtype, Ftype , DocTypeName , FDATE , FCode , Tcode , FName , TName ,AMOUNT-VatAmnt , SELLERNAME , SELLERNAME2 , REMARK , REF , USER_NO , USERNAME , ONumber , VatAmnt , AccVatNo , U_DATE_A , U_TIME_A , U_DATE_E , U_TIME_E , DNum , Amount    "
            ' The source table is the file DATA_PATH\VOU<Brn_NO>.VOU, selected with the filter
            ' built above.
            Dim sql As String = "INSERT INTO Dvsdata (" & Fields & ") SELECT " & Values & " FROM " & DATA_PATH + "\VOU" & Brn_NO & ".VOU " & Filtr & ""

            Dim com As New OleDbCommand
            com = New OleDbCommand(sql, cnn1)
            ' The Finally disposes the command and closes both connections even if the insert
            ' throws; the exception then reaches the outer Catch.
            Try
                com.ExecuteNonQuery()
            Finally
                com.Dispose()
                cnn.Close()
                cnn1.Close()
            End Try
            Prg1.Value = 50
            ' For types 003, 004, 013 and 014, Paid (filled from VatAmnt) is copied into Recebt
            ' and Paid is set to 0.
            GeneralOleDbCommand01("update DVSData Set Recebt = Paid , Paid = 0 Where OriFtype = '003' OR OriFtype = '004' OR OriFtype = '013' OR OriFtype = '014' ", Temp_Path + "\" + Temp1)
            Prg1.Value = 70
            ' Grid rows are sorted by date, then entry time, then DNum.
            RepGridBuilt01("DvsDes", "DvsDes", "01", Temp1, "DvsData", 2, "", " ORDER BY FDATE ASC , U_Time_A Asc , DNum Asc")
            My.Forms.Form8.TXTCURRLEVEL.Text = 1
            My.Forms.Form8.Txtsmn.Text = 0
            My.Forms.Form8.Text = "تقرير :حركة الضريبة"
            ' The report label names either the full period or the typed From/To range.
            If RdAll.Checked = True Then
                My.Forms.Form8.Lbl1.Text = My.Forms.Form8.Text & " تقرير دفتر القيود اليومية عن الفتره : كامله "
            ElseIf RdInd.Checked = True Then
                My.Forms.Form8.Lbl1.Text = My.Forms.Form8.Text & " تقرير دفتر القيود اليومية " & "  الفترة : من " & Trim(MskFROM.Text) & " الي " & Trim(MskTO.Text)
            End If
            Prg1.Visible = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' The logged location is the stack trace text after its last letter "e", which is the
            ' line number when line info is present.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        Finally
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Both radios share this handler. The whole-period mode clears and locks the dates, and the
    ''' range mode fills both with today and focuses the start box.
    ''' </summary>
    Private Sub RdAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdInd.CheckedChanged, RdAll.CheckedChanged
        If RdAll.Checked = True Then
            MskFROM.Enabled = False
            MskTO.Enabled = False
            MskFROM.Text = ""
            MskTO.Text = ""
        ElseIf RdInd.Checked = True Then
            MskFROM.Enabled = True
            MskTO.Enabled = True
            ' Assigning Now.Date to Text turns it into a string in the current culture's date
            ' format.
            MskFROM.Text = Now.Date
            MskTO.Text = Now.Date
            MskFROM.Focus()
        End If
    End Sub

    Private Sub MskFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskTO.GotFocus, MskFROM.GotFocus
        ' The sender's name picks which box gets its whole text selected, so typing replaces the
        ' value.
        Select Case Trim(sender.name)
            Case "MskFROM"
                MskFROM.Focus()
                MskFROM.SelectionStart = 0
                MskFROM.SelectionLength = Len(MskFROM.Text)
            Case "MskTO"
                MskTO.Focus()
                MskTO.SelectionStart = 0
                MskTO.SelectionLength = Len(MskTO.Text)
        End Select
    End Sub

    Private Sub MskFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MskFROM.KeyDown
        Try
            ' Enter moves from the start date to the end date.
            If e.KeyCode = Keys.Enter Then
                MskTO.Focus()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        Finally
        End Try
    End Sub

    Private Sub GRB1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GRB1.Enter

    End Sub

End Class
