' Builds the VAT report's filter choices when the form loads, and gives lookups from a VAT class
' to its account. The load handler gives the document-type check boxes three-digit code names. It
' then reads the branch's VatPrep table and, for each row whose class is one of ten known values,
' relabels the matching VAT check box. It also appends the class, account number and account name
' to three parallel lists. Afterwards it ticks the check boxes in group boxes, selects the totals
' option and sets the message text for the current language. The two lookup functions only find
' entries after the load handler has filled those lists.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception stops the remaining setup steps and is reported through ERROR_CODE, tagged
    ''' with the form caption and this method's name.
    ''' </summary>
    Private Sub Form87_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Call EngDes()

            windno(88) = 1

            Me.RdAll.Checked = True

            ' Overwriting each Name with a code means code that reads a check box's Name gets this
            ' code, for example "011", instead of its designer name.
            Me.ChkCashSale.Name = "003"
            Me.ChkCreditSale.Name = "004"
            Me.ChkCashReSale.Name = "005"
            Me.ChkCreditReSale.Name = "006"
            Me.ChkCashPur.Name = "011"
            Me.ChkCreditPur.Name = "012"
            Me.ChkCashRePur.Name = "013"
            Me.ChkCreditRePur.Name = "014"
            Me.ChkVou.Name = "018"


            ' Clearing first keeps a reload from appending duplicates. The three lists stay
            ' index-aligned because every match below adds one entry to each list together.
            VatNo.Clear() : VatAccNo.Clear() : VatAccName.Clear()

            Dim MyConn As OleDbConnection = New OleDbConnection()
            Dim MyDa As OleDbDataAdapter = New OleDbDataAdapter()
            Dim MyDt As New DataTable()

            MyConn = New OleDbConnection(SqlProviderStr)

            ' The table name is "VatPrep" followed by Brn_NO, so each branch reads its own table.
            ' Fill opens and closes the connection itself when it starts closed.
            MyDa = New OleDbDataAdapter("SELECT * FROM VatPrep" & Brn_NO & " ", MyConn)
            MyDt = New DataTable("CustTbl")
            MyDa.Fill(MyDt)

            If MyDt.Rows.Count > 0 Then
                For I As Integer = 0 To MyDt.Rows.Count - 1
                    ' Rows with a blank class or blank account number are skipped. Classes other
                    ' than 101–105 and 201–205 fall through every branch and are ignored.
                    If Trim(MyDt.Rows(I).Item("VatClass").ToString) <> "" And _
                       Trim(MyDt.Rows(I).Item("VatAccno").ToString) <> "" Then
                        ' For a row with class "102" and account "2301", ChkRVat0102 gets Name
                        ' "102" and Tag "2301", and the lists gain "102", "2301" and the row's
                        ' account name at one shared index. If a class appears twice, the check
                        ' box keeps the later row's values, but both rows are appended to the
                        ' lists.
                        If Trim(MyDt.Rows(I).Item("VatClass").ToString) = "101" Then
                            ' The Name comes from the untrimmed column value, while the lists
                            ' store trimmed text, so surrounding spaces survive only in the Name.
                            Me.ChkRVat0101.Name = MyDt.Rows(I).Item("VatClass").ToString
                            Me.ChkRVat0101.Tag = MyDt.Rows(I).Item("VatAccNo").ToString
                            VatNo.Add(Trim(MyDt.Rows(I).Item("VatClass").ToString))
                            VatAccNo.Add(Trim(MyDt.Rows(I).Item("VatAccNo").ToString))
                            VatAccName.Add(Trim(MyDt.Rows(I).Item("VatAccName").ToString))
                        ElseIf Trim(MyDt.Rows(I).Item("VatClass").ToString) = "102" Then
                            Me.ChkRVat0102.Name = MyDt.Rows(I).Item("VatClass").ToString
                            Me.ChkRVat0102.Tag = MyDt.Rows(I).Item("VatAccNo").ToString
                            VatNo.Add(Trim(MyDt.Rows(I).Item("VatClass").ToString))
                            VatAccNo.Add(Trim(MyDt.Rows(I).Item("VatAccNo").ToString))
                            VatAccName.Add(Trim(MyDt.Rows(I).Item("VatAccName").ToString))
                        ElseIf Trim(MyDt.Rows(I).Item("VatClass").ToString) = "103" Then
                            Me.ChkRVat0103.Name = MyDt.Rows(I).Item("VatClass").ToString
                            Me.ChkRVat0103.Tag = MyDt.Rows(I).Item("VatAccNo").ToString
                            VatNo.Add(Trim(MyDt.Rows(I).Item("VatClass").ToString))
                            VatAccNo.Add(Trim(MyDt.Rows(I).Item("VatAccNo").ToString))
                            VatAccName.Add(Trim(MyDt.Rows(I).Item("VatAccName").ToString))
                        ElseIf Trim(MyDt.Rows(I).Item("VatClass").ToString) = "104" Then
                            Me.ChkRVat0104.Name = MyDt.Rows(I).Item("VatClass").ToString
                            Me.ChkRVat0104.Tag = MyDt.Rows(I).Item("VatAccNo").ToString
                            VatNo.Add(Trim(MyDt.Rows(I).Item("VatClass").ToString))
                            VatAccNo.Add(Trim(MyDt.Rows(I).Item("VatAccNo").ToString))
                            VatAccName.Add(Trim(MyDt.Rows(I).Item("VatAccName").ToString))
                        ElseIf Trim(MyDt.Rows(I).Item("VatClass").ToString) = "105" Then
                            Me.ChkRVat0105.Name = MyDt.Rows(I).Item("VatClass").ToString
                            Me.ChkRVat0105.Tag = MyDt.Rows(I).Item("VatAccNo").ToString
                            VatNo.Add(Trim(MyDt.Rows(I).Item("VatClass").ToString))
                            VatAccNo.Add(Trim(MyDt.Rows(I).Item("VatAccNo").ToString))
                            VatAccName.Add(Trim(MyDt.Rows(I).Item("VatAccName").ToString))
                        ElseIf Trim(MyDt.Rows(I).Item("VatClass").ToString) = "201" Then
                            Me.ChkPVat0201.Name = MyDt.Rows(I).Item("VatClass").ToString
                            Me.ChkPVat0201.Tag = MyDt.Rows(I).Item("VatAccNo").ToString
                            VatNo.Add(Trim(MyDt.Rows(I).Item("VatClass").ToString))
                            VatAccNo.Add(Trim(MyDt.Rows(I).Item("VatAccNo").ToString))
                            VatAccName.Add(Trim(MyDt.Rows(I).Item("VatAccName").ToString))
                        ElseIf Trim(MyDt.Rows(I).Item("VatClass").ToString) = "202" Then
                            Me.ChkPVat0202.Name = MyDt.Rows(I).Item("VatClass").ToString
                            Me.ChkPVat0202.Tag = MyDt.Rows(I).Item("VatAccNo").ToString
                            VatNo.Add(Trim(MyDt.Rows(I).Item("VatClass").ToString))
                            VatAccNo.Add(Trim(MyDt.Rows(I).Item("VatAccNo").ToString))
                            VatAccName.Add(Trim(MyDt.Rows(I).Item("VatAccName").ToString))
                        ElseIf Trim(MyDt.Rows(I).Item("VatClass").ToString) = "203" Then
                            Me.ChkPVat0203.Name = MyDt.Rows(I).Item("VatClass").ToString
                            Me.ChkPVat0203.Tag = MyDt.Rows(I).Item("VatAccNo").ToString
                            VatNo.Add(Trim(MyDt.Rows(I).Item("VatClass").ToString))
                            VatAccNo.Add(Trim(MyDt.Rows(I).Item("VatAccNo").ToString))
                            VatAccName.Add(Trim(MyDt.Rows(I).Item("VatAccName").ToString))
                        ElseIf Trim(MyDt.Rows(I).Item("VatClass").ToString) = "204" Then
                            Me.ChkPVat0204.Name = MyDt.Rows(I).Item("VatClass").ToString
                            Me.ChkPVat0204.Tag = MyDt.Rows(I).Item("VatAccNo").ToString
                            VatNo.Add(Trim(MyDt.Rows(I).Item("VatClass").ToString))
                            VatAccNo.Add(Trim(MyDt.Rows(I).Item("VatAccNo").ToString))
                            VatAccName.Add(Trim(MyDt.Rows(I).Item("VatAccName").ToString))
                        ElseIf Trim(MyDt.Rows(I).Item("VatClass").ToString) = "205" Then
                            Me.ChkPVat0205.Name = MyDt.Rows(I).Item("VatClass").ToString
                            Me.ChkPVat0205.Tag = MyDt.Rows(I).Item("VatAccNo").ToString
                            VatNo.Add(Trim(MyDt.Rows(I).Item("VatClass").ToString))
                            VatAccNo.Add(Trim(MyDt.Rows(I).Item("VatAccNo").ToString))
                            VatAccName.Add(Trim(MyDt.Rows(I).Item("VatAccName").ToString))
                        End If
                    End If
                Next
            End If

            ' The table, adapter and connection are finished with here, because the needed values
            ' already sit in the check boxes and the lists.
            MyDt.Clear() : MyDa.Dispose() : MyConn.Close()

            Dim CTRL As Control
            ' Only check boxes that are direct children of a top-level group box are ticked. Check
            ' boxes placed directly on the form or nested deeper stay as they are.
            For Each CTRL In Me.Controls
                If TypeOf CTRL Is GroupBox Then
                    ' CHCTRL has no declared type, so with Option Strict Off the Checked property
                    ' is resolved at run time.
                    Dim CHCTRL
                    For Each CHCTRL In CTRL.Controls
                        If TypeOf CHCTRL Is CheckBox Then
                            CHCTRL.Checked = True
                        End If
                    Next
                End If
            Next CTRL

            ' This runs after RdAll was checked at the start, so it sets the final radio-button
            ' state the user sees.
            Me.RdTotals.Checked = True

            Prg1.Visible = False

            ' LANG 0 selects the Arabic messages and 1 the English ones. Any other value leaves
            ' the T88ErrStr strings as they were.
            If LANG = 0 Then
                T88ErrStr01 = " بــرجاء اختيار نوع السند المطلوب * "
                T88ErrStr02 = " التاكد من قيم التاريخ * "
                T88ErrStr03 = " التاكد من تاريخ البداية "
                T88ErrStr04 = " التاكد من تاريخ النهاية "
                T88ErrStr05 = "برجاء تصحيح الاختيار/الاختيارات التالية"
                T88ErrStr06 = " بــرجاء اختيار نوع الضريبة المطلوب * "
            ElseIf LANG = 1 Then
                T88ErrStr01 = "Please select the required bond type *"
                T88ErrStr02 = "Check date values *"
                T88ErrStr03 = "Check the start date"
                T88ErrStr04 = "Check the end date"
                T88ErrStr05 = "Please correct the following choice (s)"
                T88ErrStr06 = "Please select the required tax type *"
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, (Len(st.ToString) - st.ToString.LastIndexOf("e")) - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' Scans the class list from the start and returns the account number at the first matching
    ''' index. The argument is trimmed to match the trimmed stored classes, so " 201 " finds "201".
    ''' It returns an empty string when nothing matches or before the load handler has run. With no
    ''' As clause, the result is typed Object.
    ''' </summary>
    Private Function GetVatAccNoFromVatNo(ByVal TVatNo As String)
        GetVatAccNoFromVatNo = ""
        For cnt As Integer = 0 To VatNo.Count - 1
            If VatNo(cnt).ToString = Trim(TVatNo) Then
                GetVatAccNoFromVatNo = VatAccNo(cnt).ToString
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Uses the same first-match scan over the class list as the account-number lookup, but reads
    ''' the account name at that index. It also returns an empty string when nothing matches.
    ''' </summary>
    Private Function GetVatAccNameFromVatNo(ByVal TVatNo As String)
        GetVatAccNameFromVatNo = ""
        For cnt As Integer = 0 To VatNo.Count - 1
            If VatNo(cnt).ToString = Trim(TVatNo) Then
                GetVatAccNameFromVatNo = VatAccName(cnt).ToString
                Exit For
            End If
        Next
    End Function

End Class
