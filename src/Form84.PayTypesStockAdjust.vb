' Handles two pages of one form: defining payment methods with commission and VAT settings, and
' posting stock count differences as item movements. The payment page validates input, checks
' names against the rows already in DGV801, and inserts into the branch's PayPrep table. It
' deletes a method only when no row of the branch's Vou table refers to its Id. Choosing a VAT
' class looks up the account and rate in VatPrep, and the insert later stores those labels. The
' stock page writes one ItmMov row per filled grid row under a single new document number, then
' flags the ticked count documents as posted. Every table name carries the Brn_NO suffix.
Imports System.Data.OleDb
Partial Public Class Form84
    Inherits System.Windows.Forms.Form


    Private Sub Btn8AddWay_Click(sender As System.Object, e As System.EventArgs) Handles Btn8AddWay.Click
        ' Errors are collected into ERRstr rather than reported one at a time, so the user sees
        ' every failing rule in a single message. LANG 0 selects the Arabic text.
        Dim ERRstr As String = ""
        If Trim(Txt08PayArName.Text) = "" Or Trim(Txt08PayEnName.Text) = "" Or Trim(Txt08CommPer.Text) = "" Or Trim(Txt08CommMax.Text) = "" Or Trim(CmbPayType.Text) = "" Or Trim(Cmb08CustName.Text) = "" Or Trim(Txt08CustNo.Text) = "" Then
            If LANG = 0 Then
                ERRstr = vbNewLine & "واحد من البيانات الاساسية مطلوبة "
            Else : ERRstr = vbNewLine & "One of the basic data is required"
            End If
        End If

        ' The VAT fields are required only when the method is tied to VAT. The account labels are
        ' filled by the class lookup in Cmb08VatClass_SelectedIndexChanged.
        If Chk08Vatrelate.Checked = True Then
            If Trim(Cmb08VatClass.Text) = "" Or Trim(Lbl08VatAccNo.Text) = "" Or Trim(Lbl08VatAccName.Text) = "" Then
                If LANG = 0 Then
                    ERRstr = ERRstr & vbNewLine & "واحد من البيانات الاساسية للضريبة مطلوبة "
                Else : ERRstr = ERRstr & vbNewLine & "One of the basic tax data required"
                End If
            End If
        End If

        ' The rate must stay below 100: 99.5 passes and 100 fails. Val reads only the leading
        ' digits, so text such as "12abc" counts as 12.
        If Val(Txt08CommPer.Text) >= 100 Then
            If LANG = 0 Then
                ERRstr = ERRstr & vbNewLine & "نسبة العمولة يجب الا تتخطي او تساوي 100"
            Else : ERRstr = ERRstr & vbNewLine & "The commission rate should not exceed 100"
            End If
        End If

        ' A cap without a rate is refused: a rate of 0 with a maximum of 50 fails, while a rate of
        ' 0 with a maximum of 0 passes.
        If Val(Txt08CommPer.Text) <= 0 And Val(Txt08CommMax.Text) > 0 Then
            If LANG = 0 Then
                ERRstr = ERRstr & vbNewLine & "الحد الاقصي للعمولة لا يتناسب مع نسبة العمولة "
            Else : ERRstr = ERRstr & vbNewLine & "The maximum commission is not commensurate with the commission rate"
            End If
        End If

        ' A positive rate needs an expense account. Btn08CommSearch refuses to open its search for
        ' the same non-positive rates, so the two rules agree.
        If Val(Txt08CommPer.Text) > 0 And Trim(Txt08CommNo.Text) = "" Then
            If LANG = 0 Then
                ERRstr = ERRstr & vbNewLine & "يجب اختيار حساب مصروف العمولة "
            Else : ERRstr = ERRstr & vbNewLine & "You must choose commission expense account"
            End If
        End If


        Dim Check_ACC As Boolean = Check_ACCno(Trim(Txt08CustNo.Text), False)
        If Check_ACC = False Then

            If LANG = 0 Then
                ERRstr = ERRstr & vbNewLine & "برجاء التاكد من الحساب المختار"
            Else : ERRstr = ERRstr & vbNewLine & "Please check the selected account"
            End If
            ' When the account check fails, the customer fields are cleared, so the account has to
            ' be picked again before the next attempt.
            Cmb08CustName.Text = ""
            Txt08CustNo.Text = ""
        End If

        ' Duplicates are judged against the rows currently shown in DGV801, not against the
        ' database. Column 0 holds the Arabic name and column 1 the English name. Each clashing
        ' row is selected to point it out, and empty cells are skipped.
        For d = 0 To DGV801.RowCount - 1
            If DGV801.Rows(d).Cells(0).Value Is Nothing OrElse DGV801.Rows(d).Cells(0).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV801.Rows(d).Cells(0).Value.ToString()) Then
            Else

                If Txt08PayArName.Text.Trim = DGV801.Rows(d).Cells(0).Value Then
                    If LANG = 0 Then
                        ERRstr = ERRstr & vbNewLine & "AR مسمي الدفع موجوده سابقا"
                    Else
                        ERRstr = ERRstr & vbNewLine & "AR Payable name already exists"
                    End If
                    DGV801.Rows(d).Selected = True
                End If
            End If

            If DGV801.Rows(d).Cells(1).Value Is Nothing OrElse DGV801.Rows(d).Cells(1).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV801.Rows(d).Cells(1).Value.ToString()) Then
            Else
                If Txt08PayEnName.Text.Trim = DGV801.Rows(d).Cells(1).Value Then
                    If LANG = 0 Then
                        ERRstr = ERRstr & vbNewLine & "EN مسمي الدفع موجوده سابقا"
                    Else
                        ERRstr = ERRstr & vbNewLine & "EN Payable name already exists"
                    End If
                    DGV801.Rows(d).Selected = True
                End If
            End If
        Next

        If ERRstr.ToString <> "" Then
            If LANG = 0 Then
                ERRstr = "لا يمكن حفظ البيانات لواحد او اكثر من الاسباب التاليه" & vbNewLine & ERRstr
            Else : ERRstr = "Data cannot be saved for one or more of the following reasons" & vbNewLine & ERRstr
            End If

            MsgBox(ERRstr.ToString, MsgBoxStyle.Critical, "رسالة تنبيه ")
        Else
            ' With no class looked up, the VAT rate is stored as 0 rather than as empty text.
            If Lbl08VatPer.Text = "" Then
                Lbl08VatPer.Text = 0
            End If
            ' Text values pass through SqlText before concatenation. PayType stores the combo
            ' index and PayTypeName its text. VatClass is 201 plus the class index, so no selected
            ' class (index -1) is written as 200. VatRelate uses Math.Abs because Val of a checked
            ' box gives -1, so it stores 1 or 0. The rate is written as a number through Str,
            ' while the maximum is quoted.
            GeneralOleDbCommand01("Insert Into PayPrep" & Brn_NO & " (           PayArName                ,          PayEnName                ,           PayAccno             ,           PayAccName             ,       PayPer             ,           CommAccno            ,           CommAccName             ,           PayMaxAmnt              ,            PayType                    ,            Paynotes            ,          PayTypeName           ,                             VatClass                   ,              VatClassName         ,          VatRelate             ,               VatAccno             ,              VatAccName             ,            VatPer               ) values                                   ('" & SqlText(Trim(Txt08PayArName.Text)) & "' ,'" & SqlText(Trim(Txt08PayEnName.Text)) & "','" & SqlText(Trim(Txt08CustNo.Text)) & "','" & SqlText(Trim(Cmb08CustName.Text)) & "'," & Str(Val(Txt08CommPer.Text)) & " ,'" & SqlText(Trim(Txt08CommNo.Text)) & "','" & SqlText(Trim(Cmb08CommName.Text)) & "', '" & SqlText(Trim(Txt08CommMax.Text)) & "'  , " & Trim(CmbPayType.SelectedIndex) & ", '" & SqlText(Trim(Txt08Notes.Text)) & "', '" & SqlText(Trim(CmbPayType.Text)) & "', " & 201 + (Cmb08VatClass.SelectedIndex) & ", '" & SqlText(Trim(Cmb08VatClass.Text)) & "', " & Math.Abs(Val(Chk08Vatrelate.Checked)) & " , '" & SqlText(Trim(Lbl08VatAccNo.Text)) & "' , '" & SqlText(Trim(Lbl08VatAccName.Text)) & "', '" & SqlText(Trim(Lbl08VatPer.Text)) & "') ", "")
            FillDgv08()
        End If
    End Sub

    Private Sub ChkVat_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Chk08Vatrelate.CheckedChanged

        ' Every control is first put in its off state and switched on only when the box is
        ' checked, so both outcomes start from the same state.
        Cmb08VatClass.Enabled = False
        Lbl08VatAccNo.Visible = False
        Lbl08VatAccName.Visible = False
        If Chk08Vatrelate.Checked = True Then
            Cmb08VatClass.Enabled = True
            Lbl08VatAccNo.Visible = True
            Lbl08VatAccName.Visible = True
        ElseIf Chk08Vatrelate.Checked = False Then
            ' Clearing the index raises Cmb08VatClass_SelectedIndexChanged, which then queries
            ' class 200 (201 plus -1) for the labels.
            Cmb08VatClass.SelectedIndex = -1
        End If

    End Sub
    Private Sub Cmb08VatClass_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Cmb08VatClass.SelectedIndexChanged
        Lbl08VatAccNo.Text = ""
        Lbl08VatAccName.Text = ""
        ' The class code is 201 plus the list position, so the third entry (index 2) queries
        ' VatClass 203. This offset must match the 201 used in the insert.
        Lbl08VatAccNo.Text = GetGeneralString("", " VatPrep" & Brn_NO & " ", "Select * From VatPrep" & Brn_NO & " Where VatClass = " & (201 + Cmb08VatClass.SelectedIndex) & " ", "VatAccno")
        Lbl08VatAccName.Text = GetGeneralString("", " VatPrep" & Brn_NO & " ", "Select * From VatPrep" & Brn_NO & " Where VatClass = " & (201 + Cmb08VatClass.SelectedIndex) & " ", "VatAccName")
        Lbl08VatPer.Text = GetGeneralString("", " VatPrep" & Brn_NO & " ", "Select * From VatPrep" & Brn_NO & " Where VatClass = " & (201 + Cmb08VatClass.SelectedIndex) & " ", "VatPer")
    End Sub
    Private Sub Button15_Click(sender As System.Object, e As System.EventArgs) Handles Btn08CommSearch.Click
        Try
            ' No search is opened without a positive rate, matching the rule that only a positive
            ' rate needs an expense account.
            If Trim(Txt08CommPer.Text) = "" Or Val(Txt08CommPer.Text) <= 0 Then Exit Sub
            form15list = 8408
            ' With StockSearchType 1 only form15list is set and no search form is shown. Otherwise
            ' Form45 is cleared, focused and shown while the main window is disabled.
            Select Case StockSearchType
                Case 1

                Case Else
                    form6list = 8409
                    Form45.searchTxt.Text = ""
                    Form45.searchTxt.Focus()
                    Form45.searchTxt.Select()
                    MDIParent1.Enabled = False
                    Form45.Show()
            End Select
            ' The parent stays disabled while the search form is open.
            If StockSearchType <> 1 Then Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, (Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1))))
        End Try
    End Sub
    Private Sub Btn08Del_Click(sender As System.Object, e As System.EventArgs) Handles Btn08Del.Click
        Dim errstr As String = ""
        ' Cell 15 holds the row's Id. The delete goes ahead only if that Id still exists in
        ' PayPrep, no Vou row has it in nameref1 (compared as text), and the user confirms.
        If DGV801.CurrentRow IsNot Nothing Then

            If DGV801.Rows(DGV801.CurrentRow.Index).Cells(15).Value Is Nothing OrElse DGV801.Rows(DGV801.CurrentRow.Index).Cells(15).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV801.Rows(DGV801.CurrentRow.Index).Cells(15).Value.ToString()) Then
                If LANG = 0 Then
                    errstr = errstr & " لم تتم عملية الالغاء بنجاح "
                Else : errstr = errstr & "Cancellation was not successful"
                End If
            Else
                Dim chk As Boolean = GetGeneralBoolean01("", " PayPrep" & Brn_NO & " ", "Select Id From PayPrep" & Brn_NO & " Where Id = " & DGV801.Rows(DGV801.CurrentRow.Index).Cells(15).Value & " ")
                If chk = True Then
                    Dim chk1 As Boolean = GetGeneralBoolean01("", " Vou" & Brn_NO & " ", "Select nameref1 From Vou" & Brn_NO & " Where nameref1 = '" & DGV801.Rows(DGV801.CurrentRow.Index).Cells(15).Value & "' ")
                    If chk1 = False Then
                        Dim ASK As DialogResult = MsgBox("سيتم الغاء طريقة الدفع الحاليه" & vbNewLine & "هل تريد الاستمرار" & vbNewLine & "Your current payment method will be canceled" & vbNewLine & "do you want to continue", MsgBoxStyle.YesNo, "رسالة تحذير .. Alert Message")

                        If ASK = DialogResult.No Then
                            MsgBox("تم الغاء العملية من قبل المستخدم" & vbNewLine & "Operation canceled by user", MsgBoxStyle.OkOnly, "رسالة تنبيه .. Alert Message")
                            Exit Sub
                        End If

                        ' The row is removed by Id alone, and the grid is refilled afterwards.
                        GeneralOleDbCommand01("Delete  From PayPrep" & Brn_NO & " Where Id = " & DGV801.Rows(DGV801.CurrentRow.Index).Cells(15).Value & " ", "")
                        FillDgv08()
                    Else
                        If LANG = 0 Then
                            errstr = errstr & " توجد حركات مرتبطة بطريقة الدفع المختاره ولا يمكن الغاءها "
                        Else : errstr = errstr & "There are movements associated with the selected payment method and cannot be canceled"
                        End If
                    End If
                Else
                    If LANG = 0 Then
                        errstr = errstr & " لم يستدل البرنامج علي مرجع لعملية الالغاء "
                    Else : errstr = errstr & "The program did not infer the reference to the cancellation process"
                    End If
                End If
            End If
        Else
            If LANG = 0 Then
                errstr = errstr & " يجب اختيار سطر الالغاء "
            Else : errstr = errstr & "Cancel line must be selected"
            End If
        End If
        ' Every failure path ends in this one plain message. Answering No at the prompt shows its
        ' own message and leaves early.
        If errstr <> "" Then MsgBox(errstr)
    End Sub

    Private Sub RdCurrBlnce_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdOpenBlnce.CheckedChanged, RdCurrBlnce.CheckedChanged
        ' Opening balance disables the date group. Current balance enables it and sets the range
        ' from a fixed start to today, with DateValue dropping the time part.
        If RdOpenBlnce.Checked = True Then
            GRB904.Enabled = False
        ElseIf RdCurrBlnce.Checked = True Then
            GRB904.Enabled = True
            Msk09FROM.Text = "01/01/2000"
            Msk09TO.Text = DateValue(Date.Now)
        End If
    End Sub
    Private Sub RDALL_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RDALL.CheckedChanged, RDSELECT.CheckedChanged
        ' Both radios share this handler, and it resets both dates on every change, so a manually
        ' entered range is overwritten. Here the end date comes from Now, which includes the time.
        Msk09TO.Text = Now
        Msk09FROM.Text = "01/01/2019"
        If RDALL.Checked = True Then
            Msk09TO.Enabled = False
        ElseIf RDSELECT.Checked = True Then
            Msk09TO.Enabled = True
        End If
    End Sub

    Private Sub Btn9Exe_Click(sender As System.Object, e As System.EventArgs) Handles Btn9Exe.Click
        Dim SqlCommand As OleDbCommand = Nothing
        Dim SqlConnection As New OleDbConnection
        Try
            Dim StrSqlStatment As String
            Dim StrValuesStatment As String
            Dim CDcase As Byte
            Dim SerNO As Integer

            SqlConnection = New OleDbConnection(SqlProviderStr)
            SqlConnection.Open()
            SqlCommand = New OleDbCommand

            StrSqlStatment = ""
            StrValuesStatment = ""
            CDcase = 0

            ' The new document number is the ONumber of the row with the highest Dnum in the
            ' branch's ItmMov database, plus 1. A last number of 57 gives 58, and an empty result
            ' gives 1 because Val of empty text is 0. Every row written in this run shares this
            ' number.
            SerNO = Val(GetGeneralString(Trim(DATA_PATH & "\ItmMov" & Brn_NO & ".Mdb"), " ItmMov ", "Select ONumber From itmMov" & Brn_NO & " Order By Dnum DESC", "ONumber"))
            SerNO = Val(SerNO) + 1
            PRG9.Visible = True
            PRG9.Minimum = 0
            ' Maximum is the full row count, and skipped rows also advance the bar, so it reaches
            ' Maximum when the loop ends.
            PRG9.Maximum = DGV901.RowCount

            PRG9.Value = 0

            For n = 0 To DGV901.RowCount - 1

                ' Rows whose cell 6 (written as CPRICE) is empty are skipped and write nothing.
                If DGV901.Rows(n).Cells(6).Value Is Nothing OrElse DGV901.Rows(n).Cells(6).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV901.Rows(n).Cells(6).Value.ToString()) Then
                    PRG9.Value += 1
                    Continue For
                Else
                    ' Cell 5 is book minus counted: a non-negative difference is written as an
                    ' outbound movement (InOutCase 1) and a negative one as inbound (0). Quan below
                    ' always takes the absolute value, so a difference of -3.5 posts InOutCase 0
                    ' with Quan 3.50, and the stock ends at the counted quantity.
                    If DGV901.Rows(n).Cells(5).Value >= 0 Then
                        CDcase = 1
                    ElseIf DGV901.Rows(n).Cells(5).Value < 0 Then
                        CDcase = 0
                    End If
                End If

                StrSqlStatment = "  OriFTYPE,FTYPE, DoctypeName  ,   InOutCase   ,              CODE2            ,    ONUMBER     ,      FDATE            ,                            ItmNo             ,                          ItmName1            ,ItmName2,ItmName3,PRICE,                             StokBlnc                         ,                           GrdBlnc                            ,                        DiffStok                               ,                          CPRICE                              ,                           GrdCost                        ,                         StokCost                         ,                          DiffCost                                     ,AMOUNT,ItmType,   USER_NO    ,     UserName     ,        UDATEA                   ,DocNotes,DocRef,                            RefNo               ,                          ItmShad                                ,                                  Quan                                    ,                   UTIMEA                    ,        UDATEE                    ,                  UTIMEE                    ,                  FTime                    "

                ' The grid columns map as follows: 1 item number, 2 name, 3 StokBlnc, 4 GrdBlnc, 5
                ' DiffStok, 6 CPRICE, 7 GrdCost, 8 StokCost, 9 DiffCost, 10 RefNo, 11 ItmShad.
                ' Numbers go through "##0.00", so 7 becomes 7.00 and 1234.5 becomes 1234.50. FDATE
                ' comes from Msk09TO, and '033' fills both OriFTYPE and FTYPE, the same pair the
                ' posting update filters on.
                StrValuesStatment = " '033'  ,'033','تعديل الرصيد'," & CDcase & ",'" & SqlText(Trim(Lbl09WhsNo.Text)) & "', " & SerNO & " ,'" & Format(DateValue(Msk09TO.Text), "MM/dd/yyyy") & "' ,'" & SqlText(Trim(DGV901.Rows(n).Cells(1).Value)) & "','" & SqlText(Trim(DGV901.Rows(n).Cells(2).Value)) & "',  ''    ,   ''   ,  0  ," & Format(CDbl(DGV901.Rows(n).Cells(3).Value), "##0.00") & "," & Format(CDbl(DGV901.Rows(n).Cells(4).Value), "##0.00") & "," & Format(CDbl(DGV901.Rows(n).Cells(5).Value), "##0.00") & " ," & Format(CDbl(DGV901.Rows(n).Cells(6).Value), "##0.00") & "," & Format(CDbl(DGV901.Rows(n).Cells(7).Value), "##0.00") & "," & Format(CDbl(DGV901.Rows(n).Cells(8).Value), "##0.00") & "," & Format(CDbl(DGV901.Rows(n).Cells(9).Value), "##0.00") & " ,  0   ,   0   ," & USERNO & ",'" & SqlText(USERNAME) & "','" & Format(Date.Now, "MM/dd/yyyy") & "',   ''   , ''   ,'" & SqlText(Trim(DGV901.Rows(n).Cells(10).Value)) & "' , " & Format(CDbl(DGV901.Rows(n).Cells(11).Value), "##0.00") & " , " & Format(Math.Abs(CDbl(DGV901.Rows(n).Cells(5).Value)), "##0.00") & " , '" & TimeOfDay.ToString("h:mm:ss tt") & "'  ,'" & Format(Date.Now, "MM/dd/yyyy") & "' , '" & TimeOfDay.ToString("h:mm:ss tt") & "' , '" & TimeOfDay.ToString("h:mm:ss tt") & "'"
                SqlCommand = New System.Data.OleDb.OleDbCommand("Insert Into ItmMov" & Brn_NO & " (" & StrSqlStatment & " ) values (" & StrValuesStatment & " ) ", SqlConnection)
                SqlCommand.ExecuteNonQuery()
                ' Each command is disposed right after it runs. The Finally block disposes only
                ' the last reference held.
                SqlCommand.Dispose()
                PRG9.Value += 1
            Next

            ' The movement rows use this form's own connection, which is closed here. The invoice
            ' flags are then set through the general helper: the lines of each count ticked on the
            ' apply page (SecPurInv of the branch, '033') are marked POSTED, so the list no longer offers it.
            SqlConnection.Close()

            ' update invoice as exe
            For Each RD In GRB71.Controls
                If TypeOf RD Is CheckBox Then
                    If RD.Checked = True Then
                        ' The checkbox Name is placed in the SQL as the ONumber, so each box in
                        ' GRB71 has to be named with its document number.
                        GeneralOleDbCommand01(" Update SecPurInv" & Brn_NO & " Set POSTED = 1 Where OriFtype = '033' And FType  = '033' And ONumber = " & RD.Name & " ", Trim(DATA_PATH & "\PurInv" & Brn_NO & ".Mdb"))
                    End If
                End If
            Next

            LblInfo09.Text = ""
            ' The info label and the progress bar are reset only on success. After an error the
            ' bar stays visible.
            LblInfo09.Text = "Last saved successfully at " & Date.Now
            PRG9.Visible = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, (Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1))))
        Finally
            If SqlCommand IsNot Nothing Then SqlCommand.Dispose()
            SqlConnection.Dispose()
        End Try
    End Sub
    Private Sub Btn9Exit_Click(sender As System.Object, e As System.EventArgs) Handles Btn9Exit.Click
        Try
            ' Errors while closing are logged through ERROR_CODE, the same way as in the other
            ' handlers.
            Me.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, (Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1))))
        End Try
    End Sub
End Class
