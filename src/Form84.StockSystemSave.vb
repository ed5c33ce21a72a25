' Reads and saves the inventory-system settings of the current branch, which live in the Wshow
' table. There is a header row with Ftype '0' whose Bran and Code both equal Brn_NO. In per-site
' mode there is also one Ftype '4' row per site, keyed by Code. StkTypeImportData fills
' CmbStkSysType, the profit and loss controls, both checkboxes and the DGV5 account grid from
' those rows; BtnStokPrepSave_Click validates the same controls, writes them back and then calls
' GetStokSysVariable. The inventory type index decides which Wshow columns the grid maps to: index
' 0 uses first and last goods accounts, index 1 uses stock and cost accounts.
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Web
Imports System.Security.Cryptography
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.IO.Ports
Partial Public Class Form84
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the form and then writes the settings to Wshow. Reasons for refusal are gathered
    ''' in STRC instead of stopping at the first one, so the user sees them all at once; only an
    ''' empty STRC lets the save run. For example, a missing type plus one incomplete grid row gives
    ''' a two-line message and no database write.
    ''' </summary>
    Private Sub BtnStokPrepSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnStokPrepSave.Click
        ' When GetGeneralBoolean01 returns True for this branch's vou table, the handler leaves
        ' before any validation or saving, so the stored settings stay unchanged.
        If GetGeneralBoolean01("", " Vou" & Brn_NO & " ", "Select * from vou" & Brn_NO & " ") = True Then
            MsgBox("لايمكن التعديل بنظام الجرد لتسجيل واحد از اكثر من السندات" & vbCrLf _
             & "Inventory cannot be adjusted to record more than one bond", MsgBoxStyle.OkOnly, "رسالة تاكيد .. Alert Message")
            Exit Sub
        End If

        DGV1.RowCount = 5
        Dim STRC As String = ""
        Dim p As Integer
        ' Each check adds a line in the current language, Arabic when LANG = 0 and English
        ' otherwise. This first check assigns rather than appends, so STRC has no leading line
        ' break when the type is missing.
        If Trim(CmbStkSysType.Text) = "" Then
            If LANG = 0 Then
                STRC = "برجاء اختيار نوع الجرد"
            Else
                STRC = "Please select inventory type"
            End If
        End If
        If Trim(CmbLosPrftAcc.Text) = "" Then
            If LANG = 0 Then
                STRC = STRC & vbCrLf & "برجاء اختيار حساب الارباح والخسائر"
            Else
                STRC = STRC & vbCrLf & "Please select profit and loss account"
            End If
        End If
        ' LblLosPrftAcc holds the account number matched to the chosen name. An empty label means
        ' the name was never resolved to a number, even when the combo shows text.
        If Trim(LblLosPrftAcc.Text) = "" Then
            If LANG = 0 Then
                STRC = STRC & vbCrLf & "لم يستدل البرنامج علي رقم حساب الارباح والخسائر . برجاء اعادة اختيار حساب الارباح والخسائر مره اخري"
            Else
                STRC = STRC & vbCrLf & "The program did not infer the profit and loss account number. Please re-select the profit and loss account again"
            End If
        End If
        ' Every DGV5 row is checked. A row needs cells 1 to 4 (account numbers in 1 and 3, names
        ' in 2 and 4) to be non-null and non-empty, otherwise one generic line is added for that
        ' row.
        For p = 0 To DGV5.RowCount - 1
            If Not (DGV5.Rows(p).Cells(1).Value IsNot Nothing AndAlso DGV5.Rows(p).Cells(1).Value IsNot DBNull.Value _
            AndAlso Not String.IsNullOrEmpty(DGV5.Rows(p).Cells(1).Value.ToString) AndAlso DGV5.Rows(p).Cells(2).Value IsNot Nothing AndAlso DGV5.Rows(p).Cells(2).Value IsNot DBNull.Value _
            AndAlso Not String.IsNullOrEmpty(DGV5.Rows(p).Cells(2).Value.ToString) AndAlso DGV5.Rows(p).Cells(3).Value IsNot Nothing AndAlso DGV5.Rows(p).Cells(3).Value IsNot DBNull.Value _
            AndAlso Not String.IsNullOrEmpty(DGV5.Rows(p).Cells(3).Value.ToString) AndAlso DGV5.Rows(p).Cells(4).Value IsNot Nothing AndAlso DGV5.Rows(p).Cells(4).Value IsNot DBNull.Value _
            AndAlso Not String.IsNullOrEmpty(DGV5.Rows(p).Cells(4).Value.ToString)) Then
                If LANG = 0 Then
                    STRC = STRC & vbCrLf & " واحد من الحسابات بالجدول مطلوبة "
                Else
                    STRC = STRC & vbCrLf & "One of the accounts in the table is required "
                End If
            Else
                ' For a complete row, both account numbers must exist in the branch's COD table
                ' with DSECONDRY = 0. Single quotes are doubled so the code can sit inside the SQL
                ' literal.
                If GetGeneralBoolean01("", " Cod" & Brn_NO & " ", " Select DCode1 from COD" & Brn_NO & " WHERE DCode1 = '" & Trim(DGV5.Rows(p).Cells(1).Value.ToString).Replace("'", "''") & "' And DSECONDRY = 0 ") = False Then
                    STRC = STRC & vbCrLf & " الحساب  " & Trim(DGV5.Rows(p).Cells(1).Value.ToString) & "غير موجود بالحسابات"
                End If
                If GetGeneralBoolean01("", " Cod" & Brn_NO & " ", " Select DCode1 from COD" & Brn_NO & " WHERE DCode1 = '" & Trim(DGV5.Rows(p).Cells(3).Value.ToString).Replace("'", "''") & "' And DSECONDRY = 0 ") = False Then
                    STRC = STRC & vbCrLf & " الحساب  " & Trim(DGV5.Rows(p).Cells(3).Value.ToString) & "غير موجود بالحسابات"
                End If

            End If
            ' In per-site mode (ChkOneAcc visible and checked), each row also needs a site code in
            ' cell 7, because it becomes the Code key of that row's Ftype '4' record. Cell 0 names
            ' the site in the message.
            If ChkOneAcc.Visible = True And ChkOneAcc.Checked = True Then
                If DGV5.Rows(p).Cells(7).Value Is Nothing OrElse DGV5.Rows(p).Cells(7).Value Is DBNull.Value _
               OrElse String.IsNullOrEmpty(DGV5.Rows(p).Cells(7).Value.ToString) Then
                    If LANG = 0 Then
                        STRC = STRC & vbCrLf & " لم يتعرف البرنامج علي رمز الموقع  " & Trim(DGV5.Rows(p).Cells(0).Value.ToString)
                    Else
                        STRC = STRC & vbCrLf & "The program did not recognize the site code" & Trim(DGV5.Rows(p).Cells(0).Value.ToString)
                    End If
                End If
            End If
        Next
        ' The explanatory header is put in front only when at least one reason was collected.
        If Trim(STRC) <> "" Then
            If LANG = 0 Then
                STRC = "لا يمكن اتمام عملية الحفظ لواحد او اكثر من الاسباب التاليه" & vbCrLf & STRC
            Else
                STRC = "The save operation cannot be completed for one or more of the following reasons" & vbCrLf & STRC
            End If

            MsgBox(STRC, MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
        Else
            Dim MyConn21 As New OleDbConnection
            Dim MyQuery21 As String = ""
            Dim MyCommand221 As New OleDbCommand
            Dim MyTrans21 As OleDbTransaction = Nothing
            ' The Try/Finally has no Catch: a database error still propagates to the caller after
            ' disposal, and then GetStokSysVariable and the success label are skipped.
            MyConn21 = New OleDbConnection(SqlProviderStr)
            Try
            MyConn21.Open()
            ' Type 0 stores only row 0 of DGV5, as the first-goods account (cells 1 and 2) and the
            ' last-goods account (cells 3 and 4), plus StokRelate. Math.Abs keeps the stored
            ' checkbox flag non-negative.
            If CmbStkSysType.SelectedIndex = 0 Then
                MyQuery21 = " update Wshow Set StkSysType = " & CmbStkSysType.SelectedIndex & " , LstPrftAccName = '" & Trim(CmbLosPrftAcc.Text).Replace("'", "''") & "', LstPrftAccNo = '" & Trim(LblLosPrftAcc.Text).Replace("'", "''") & "'" _
            & " ,StokRelate = " & Math.Abs(Val(ChkStokRelate.Checked)) & " , FrstGdsAccNo = '" & Trim(DGV5.Rows(0).Cells(1).Value.ToString).Replace("'", "''") & "' , FrstGdsAccName = '" & Trim(DGV5.Rows(0).Cells(2).Value.ToString).Replace("'", "''") & "' " _
            & "  , LstGdsAccNo = '" & Trim(DGV5.Rows(0).Cells(3).Value.ToString).Replace("'", "''") & "' , LstGdsAccName = '" & Trim(DGV5.Rows(0).Cells(4).Value.ToString).Replace("'", "''") & "' " _
            & "   Where Ftype = '0' And Bran = '" & Brn_NO & "' And Code = '" & Brn_NO & "' "
            ElseIf CmbStkSysType.SelectedIndex = 1 Then
                ' Type 1 with a single account set stores row 0 on the header row as the stock
                ' account (cells 1 and 2) and the cost account (cells 3 and 4).
                If ChkOneAcc.Checked = False Then
                    MyQuery21 = " update Wshow Set StkSysType = " & CmbStkSysType.SelectedIndex & " , LstPrftAccName = '" & Trim(CmbLosPrftAcc.Text).Replace("'", "''") & "', LstPrftAccNo = '" & Trim(LblLosPrftAcc.Text).Replace("'", "''") & "'" _
              & " ,AllAccInOne = " & Math.Abs(Val(ChkOneAcc.Checked)) & " , StkAccNo = '" & Trim(DGV5.Rows(0).Cells(1).Value.ToString).Replace("'", "''") & "' , StkAccName = '" & Trim(DGV5.Rows(0).Cells(2).Value.ToString).Replace("'", "''") & "' " _
              & "  , CostAccNo = '" & Trim(DGV5.Rows(0).Cells(3).Value.ToString).Replace("'", "''") & "' , CostAccName = '" & Trim(DGV5.Rows(0).Cells(4).Value.ToString).Replace("'", "''") & "' " _
              & "   Where Ftype = '0' And Bran = '" & Brn_NO & "' And Code = '" & Brn_NO & "' "
                ElseIf ChkOneAcc.Checked = True Then
                    ' Per-site mode first updates the header row with only the type, the profit
                    ' and loss account and the AllAccInOne flag. It then writes each site's
                    ' accounts to its own Ftype '4' row, all inside one transaction so the header
                    ' and the site rows commit together.
                    MyQuery21 = " update Wshow Set StkSysType = " & CmbStkSysType.SelectedIndex & " , LstPrftAccName = '" & Trim(CmbLosPrftAcc.Text).Replace("'", "''") & "', LstPrftAccNo = '" & Trim(LblLosPrftAcc.Text).Replace("'", "''") & "'" _
               & " ,AllAccInOne = " & Math.Abs(Val(ChkOneAcc.Checked)) _
                & " Where Ftype = '0' And Bran = '" & Brn_NO & "' And Code = '" & Brn_NO & "' "
                    MyTrans21 = MyConn21.BeginTransaction()
                    MyCommand221 = New OleDbCommand(MyQuery21, MyConn21, MyTrans21)
                    MyCommand221.ExecuteNonQuery()
                    MyCommand221.Dispose()

                    ' One UPDATE runs per grid row, matched on Bran and the row's cell 7 Code. A
                    ' code with no matching Wshow row updates nothing and raises no error.
                    For p = 0 To DGV5.RowCount - 1
                        MyQuery21 = ""
                        MyQuery21 = " update Wshow Set StkSysType = " & CmbStkSysType.SelectedIndex & " , LstPrftAccName = '" & Trim(CmbLosPrftAcc.Text).Replace("'", "''") & "', LstPrftAccNo = '" & Trim(LblLosPrftAcc.Text).Replace("'", "''") & "'" _
             & " ,AllAccInOne = " & Math.Abs(Val(ChkOneAcc.Checked)) & " "
                        MyQuery21 = MyQuery21 & " , StkAccNo = '" & Trim(DGV5.Rows(p).Cells(1).Value.ToString).Replace("'", "''") & "' , StkAccName = '" & Trim(DGV5.Rows(p).Cells(2).Value.ToString).Replace("'", "''") & "' " _
              & "  , CostAccNo = '" & Trim(DGV5.Rows(p).Cells(3).Value.ToString).Replace("'", "''") & "' , CostAccName = '" & Trim(DGV5.Rows(p).Cells(4).Value.ToString).Replace("'", "''") & "' "
                        MyQuery21 = MyQuery21 & " Where Ftype = '4' And Bran = '" & Brn_NO & "' And Code = '" & Trim(DGV5.Rows(p).Cells(7).Value.ToString).Replace("'", "''") & "' "
                        MyCommand221 = New OleDbCommand(MyQuery21, MyConn21, MyTrans21)
                        MyCommand221.ExecuteNonQuery()
                        MyCommand221.Dispose()

                    Next

                    ' After the commit, the jump skips the shared execution below. Without it, the
                    ' last site query would run a second time outside the transaction.
                    MyTrans21.Commit()
                    GoTo mylsrt1
                End If
            End If

            ' Shared execution for the two single-statement cases, run on the connection without a
            ' transaction.
            MyCommand221 = New OleDbCommand(MyQuery21, MyConn21)
            MyCommand221.ExecuteNonQuery()
            MyCommand221.Dispose()
mylsrt1:
            MyConn21.Close()
            Finally
                ' Disposing an uncommitted OleDbTransaction rolls it back, so a failure inside the
                ' site loop leaves neither the header nor any site row changed.
                If MyTrans21 IsNot Nothing Then MyTrans21.Dispose()
                MyConn21.Dispose()
            End Try
            ' Reached only after a save that raised no exception.
            GetStokSysVariable()

            LblInfo06.Text = ""
            LblInfo06.Text = "Last saved successfully at " & System.DateTime.Now
        End If

    End Sub
    ''' <summary>
    ''' Loads the saved settings into the controls. Order matters: SelectedIndex and ChkOneAcc are
    ''' set from the header row first, because the branches below read them back from those
    ''' controls. A field that is empty in the database leaves the control's current value
    ''' untouched, and with no header row nothing changes at all.
    ''' </summary>
    Private Sub StkTypeImportData()
        Dim MyConn As New OleDbConnection
        Dim MyAdapter As New OleDbDataAdapter
        Dim MyDataTable As New DataTable
        MyConn = New OleDbConnection(SqlProviderStr)
        MyAdapter = New OleDbDataAdapter("Select * from Wshow Where FType = '0' And Bran = '" & Brn_NO & "' And Code = '" & Brn_NO & "' order by Dnum ASC ", MyConn)
        MyDataTable = New DataTable("ST1cust")
        MyAdapter.Fill(MyDataTable)
        If MyDataTable.Rows.Count > 0 Then
            If Trim(MyDataTable.Rows(0)("StkSysType").ToString) <> "" Then CmbStkSysType.SelectedIndex = MyDataTable.Rows(0)("StkSysType")
            If Trim(MyDataTable.Rows(0)("LstPrftAccName").ToString) <> "" Then CmbLosPrftAcc.Text = MyDataTable.Rows(0)("LstPrftAccName").ToString
            If Trim(MyDataTable.Rows(0)("LstPrftAccNo").ToString) <> "" Then LblLosPrftAcc.Text = MyDataTable.Rows(0)("LstPrftAccNo").ToString
            If Trim(MyDataTable.Rows(0)("AllAccInOne").ToString) <> "" Then ChkOneAcc.Checked = MyDataTable.Rows(0)("AllAccInOne")
            If Trim(MyDataTable.Rows(0)("StokRelate").ToString) <> "" Then ChkStokRelate.Checked = MyDataTable.Rows(0)("StokRelate")
            If CmbStkSysType.SelectedIndex = 0 Then
                If Trim(MyDataTable.Rows(0)("FrstGdsAccNo").ToString) <> "" Then DGV5.Rows(0).Cells(1).Value = MyDataTable.Rows(0)("FrstGdsAccNo").ToString
                If Trim(MyDataTable.Rows(0)("FrstGdsAccName").ToString) <> "" Then DGV5.Rows(0).Cells(2).Value = MyDataTable.Rows(0)("FrstGdsAccName").ToString
                If Trim(MyDataTable.Rows(0)("LstGdsAccNo").ToString) <> "" Then DGV5.Rows(0).Cells(3).Value = MyDataTable.Rows(0)("LstGdsAccNo").ToString
                If Trim(MyDataTable.Rows(0)("LstGdsAccName").ToString) <> "" Then DGV5.Rows(0).Cells(4).Value = MyDataTable.Rows(0)("LstGdsAccName").ToString
            ElseIf CmbStkSysType.SelectedIndex = 1 Then
                If ChkOneAcc.Checked = False Then
                    If Trim(MyDataTable.Rows(0)("StkAccNo").ToString) <> "" Then DGV5.Rows(0).Cells(1).Value = MyDataTable.Rows(0)("StkAccNo").ToString
                    If Trim(MyDataTable.Rows(0)("StkAccName").ToString) <> "" Then DGV5.Rows(0).Cells(2).Value = MyDataTable.Rows(0)("StkAccName").ToString
                    If Trim(MyDataTable.Rows(0)("CostAccNo").ToString) <> "" Then DGV5.Rows(0).Cells(3).Value = MyDataTable.Rows(0)("CostAccNo").ToString
                    If Trim(MyDataTable.Rows(0)("CostAccName").ToString) <> "" Then DGV5.Rows(0).Cells(4).Value = MyDataTable.Rows(0)("CostAccName").ToString
                ElseIf ChkOneAcc.Checked = True Then
                    ' Per-site mode ignores the header's account columns and reloads every Ftype
                    ' '4' row of the branch, whatever its Code, ordered by Dnum. DGV5 is resized
                    ' to that count so grid row p matches table row p and keeps its Code in cell 7
                    ' for the next save.
                    MyDataTable.Clear()
                    MyAdapter.Dispose()
                    MyAdapter = New OleDbDataAdapter("Select * from Wshow Where FType = '4' And Bran = '" & Brn_NO & "' order by Dnum ASC ", MyConn)
                    MyDataTable = New DataTable("ST1cust")
                    MyAdapter.Fill(MyDataTable)
                    If MyDataTable.Rows.Count > 0 Then
                        ' When no Ftype '4' rows exist, the grid keeps its current size and
                        ' contents.
                        DGV5.RowCount = MyDataTable.Rows.Count
                        For p As Integer = 0 To MyDataTable.Rows.Count - 1
                            If Trim(MyDataTable.Rows(p)("Name").ToString) <> "" Then DGV5.Rows(p).Cells(0).Value = MyDataTable.Rows(p)("Name").ToString
                            If Trim(MyDataTable.Rows(p)("StkAccNo").ToString) <> "" Then DGV5.Rows(p).Cells(1).Value = MyDataTable.Rows(p)("StkAccNo").ToString
                            If Trim(MyDataTable.Rows(p)("StkAccName").ToString) <> "" Then DGV5.Rows(p).Cells(2).Value = MyDataTable.Rows(p)("StkAccName").ToString
                            If Trim(MyDataTable.Rows(p)("CostAccNo").ToString) <> "" Then DGV5.Rows(p).Cells(3).Value = MyDataTable.Rows(p)("CostAccNo").ToString
                            If Trim(MyDataTable.Rows(p)("CostAccName").ToString) <> "" Then DGV5.Rows(p).Cells(4).Value = MyDataTable.Rows(p)("CostAccName").ToString
                            If Trim(MyDataTable.Rows(p)("Code").ToString) <> "" Then DGV5.Rows(p).Cells(7).Value = MyDataTable.Rows(p)("Code").ToString
                        Next

                    End If

                End If
            End If
        End If
        ' Fill opens and closes the connection itself when it starts closed, so the Close here
        ' only matters if the connection was left open.
        MyDataTable.Clear()
        MyAdapter.Dispose()
        MyConn.Close()

    End Sub

    ''' <summary>
    ''' Closes the form. Any exception goes to ERROR_CODE with its description, "form title:method
    ''' name", the error number and the trimmed stack-trace text after its last letter "e". For a
    ''' frame ending in ":line N", that text is the line number.
    ''' </summary>
    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        Try

            Me.Close()

        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Same close-and-log logic for Btn07Exit. The logged method name is Button12_Click, because it
    ''' comes from reflection and not from the button.
    ''' </summary>
    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Btn07Exit.Click
        Try

            Me.Close()

        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
