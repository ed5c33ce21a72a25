' Runs a settings form's buttons. BtnDel_Click deletes the selected tax row once its account has
' no voucher movements. The search buttons open Form45 and pass it codes through the shared
' variables form15list, form6list and StockSearchType, disabling the parent windows while it is
' open. Button4_Click saves four account pairs to DefCard under Ftype codes 8402–8405, the same
' numbers the search buttons put in form6list. Button8_Click saves display options to Wshow,
' UpdateInfo, Path.Txt and global variables. Database files and table names get the branch number
' Brn_NO as a suffix, and caught errors go to ERROR_CODE.
Imports System.IO

Partial Public Class Form84
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal, e.g. O'Neil
    ''' becomes O''Neil; callers still supply the surrounding quotes.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' The tax account number is read from cell index 2 of the first selected grid row and used for
    ''' both the movement check and the delete.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        Try

            ' Returning before any prompt when nothing is selected keeps SelectedRows(0) valid in
            ' the steps below.
            If DGV1.SelectedRows.Count = 0 Then Exit Sub

            Dim Msg1 As Integer = MsgBox("هل بالتاكيد تريد الغاء الضريبة " & vbCrLf & "Do you definitely want to cancel the tax", MsgBoxStyle.YesNo, "رسالة تنبيه..Alert Message")
            Dim Exists1 As Boolean
            ' Yes falls through to the movement check; any other answer shows a cancellation
            ' notice and leaves.
            If Msg1 = vbYes Then

            Else
                MsgBox("الغاء العملية من قبل المستخدم " & vbCrLf & "Cancel operation by user", MsgBoxStyle.Information, "رسالة تاكيد..ALert Message") : Exit Sub
            End If
            ' Looks in the branch voucher file for any row using the account as Fcode or Tcode,
            ' e.g. Brn_NO 1 queries table Vou1 in DATA_PATH\Vou1.MDb.
            Exists1 = Module1.GetGeneralBoolean(DATA_PATH & "\Vou" & Brn_NO & ".MDb", "Vou" & Brn_NO & " ", "Select Fcode,Tcode From Vou" & Brn_NO & " Where Fcode = '" & SqlText(Trim(DGV1.Rows(DGV1.SelectedRows(0).Index).Cells(2).Value.ToString)) & "' " & " or Tcode = '" & SqlText(Trim(DGV1.Rows(DGV1.SelectedRows(0).Index).Cells(2).Value.ToString)) & "' ")
            ' One voucher reference on either side is enough to refuse the delete.
            If Exists1 = True Then
                MsgBox("لا يمكن الغاء الضريبة لاحتواء حسابها علي حركات" & vbCrLf & "The tax cannot be canceled because it contains movements", MsgBoxStyle.Information, "رسالة تاكيد..Alert Message") : Exit Sub
            Else
                ' The grid row is removed only after the VatPrep delete returns without throwing,
                ' so a failed delete leaves the row visible.
                Module1.GeneralOleDbCommand01("Delete From VatPrep" & Brn_NO & " Where VatAccno = '" & SqlText(DGV1.Rows(DGV1.SelectedRows(0).Index).Cells(2).Value.ToString) & "' ", DATA_PATH & "\VatPrep" & Brn_NO & ".Mdb")
                DGV1.Rows.Remove(DGV1.SelectedRows(0))
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' form15list is set even when StockSearchType is 1; only other search types open Form45.
    ''' </summary>
    Private Sub BtnOwnerSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOwnerSearch.Click
        Try
            form15list = 6006
            If StockSearchType = 1 Then
            Else
                ' 8402 tells Form45 which target this search fills; it matches the Ftype
                ' Button4_Click saves for the first diesel account.
                form6list = 8402
                ' Clearing and focusing the search box resets any text left from an earlier
                ' search, because Form45 is referenced as a shared instance.
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                ' Disabling the main window leaves Form45 as the only usable window until
                ' something re-enables it.
                MDIParent1.Enabled = False
                Form45.Show()
            End If
            ' This form's own MdiParent is also disabled, but only on the branch that opened
            ' Form45.
            If StockSearchType <> 1 Then MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as BtnOwnerSearch_Click with code 8403, except that MdiParent is disabled whatever
    ''' StockSearchType is.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            form15list = 6006
            If StockSearchType = 1 Then
            Else
                form6list = 8403
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
            End If
            MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Same flow with code 8404; MdiParent is disabled on both branches.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            form15list = 6006
            If StockSearchType = 1 Then
            Else
                form6list = 8404
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
            End If
            MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Same flow with code 8405; MdiParent is disabled on both branches.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            form15list = 6006
            If StockSearchType = 1 Then
            Else
                form6list = 8405
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
            End If
            MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Both groups of four fields must be filled, after trimming, before anything is written; one
    ''' blank field aborts the save with a message.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Trim(TxtDeselDbAccNO.Text) = "" Or Trim(CmbDeselDbAccName.Text) = "" Or Trim(TxtDeselCrAccNO.Text) = "" Or Trim(CmbDeselCrAccName.Text) = "" Then
                MsgBox("حسابات الديزل غير متكمله" & vbCrLf & "Incomplete Diesel Accounts", MsgBoxStyle.OkCancel, "رسالة تنبيه..Alert Message")
                Exit Sub
            End If
            If Trim(TxtRadDbAccNo.Text) = "" Or Trim(CmbRadDbAccName.Text) = "" Or Trim(TxtRadCrAccNo.Text) = "" Or Trim(CmbRadCrAccName.Text) = "" Then
                MsgBox("حسابات الديزل غير متكمله" & vbCrLf & "Incomplete Diesel Accounts", MsgBoxStyle.OkCancel, "رسالة تنبيه...Alert Message")
                Exit Sub
            End If

            ' Deleting all four codes first makes a repeat save replace the rows instead of adding
            ' duplicates. The five commands are separate calls, so an exception in one skips the
            ' rest through the Catch.
            Module1.GeneralOleDbCommand01("Delete * from DefCard" & Brn_NO & " Where Ftype = '8402' or Ftype = '8403' or Ftype = '8404' or Ftype = '8405' ", DATA_PATH & "\DefCard.mdb")

            ' Field-to-code mapping: diesel debit 8402, diesel credit 8403, the Rad debit pair
            ' 8404, the Rad credit pair 8405.
            Module1.GeneralOleDbCommand01("insert into DefCard" & Brn_NO & " (ftype , Dnum , Name ) Values ('8402' , '" & SqlText(Trim(TxtDeselDbAccNO.Text)) & "' , '" & SqlText(Trim(CmbDeselDbAccName.Text)) & "' ) ", DATA_PATH & "\DefCard.mdb")
            Module1.GeneralOleDbCommand01("insert into DefCard" & Brn_NO & " (ftype , Dnum , Name ) Values ('8403' , '" & SqlText(Trim(TxtDeselCrAccNO.Text)) & "' , '" & SqlText(Trim(CmbDeselCrAccName.Text)) & "' ) ", DATA_PATH & "\DefCard.mdb")
            Module1.GeneralOleDbCommand01("insert into DefCard" & Brn_NO & " (ftype , Dnum , Name ) Values ('8404' , '" & SqlText(Trim(TxtRadDbAccNo.Text)) & "' , '" & SqlText(Trim(CmbRadDbAccName.Text)) & "' ) ", DATA_PATH & "\DefCard.mdb")
            Module1.GeneralOleDbCommand01("insert into DefCard" & Brn_NO & " (ftype , Dnum , Name ) Values ('8405' , '" & SqlText(Trim(TxtRadCrAccNo.Text)) & "' , '" & SqlText(Trim(CmbRadCrAccName.Text)) & "' ) ", DATA_PATH & "\DefCard.mdb")


        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A blank or too-small row count is forced to 5, e.g. "3" or "abc" (Val gives 0) both
        ' become 5.
        If Trim(Txt04.Text) = "" Or Val(Txt04.Text) < 5 Then
            Txt04.Text = 5
        End If
        ' Val of a checked box gives -1, so Math.Abs stores 1 for checked and 0 for unchecked. The
        ' row with FTYPE, BRAN and CODE all '0' holds the shared settings.
        Module1.GeneralOleDbCommand01("Update Wshow Set UserNameTB = " & Math.Abs(Val(Chk301.Checked)) & " ,  ItmVat = " & Math.Abs(Val(Chk303.Checked)) & " ,  TRowsNo = " & Val(Txt04.Text) & " ,  DocSaveChnge = " & Math.Abs(Val(Chk305.Checked)) & " Where FTYPE = '0' And BRAN = '0' And CODE = '0'", DATA_PATH & "\Wshow.Mdb")
        Dim lines As New List(Of String)
        Dim Addlines As New List(Of String)
        Dim Str1Ck As Boolean
        Dim Str2Ck As Boolean
        ' Each key is updated in place at its first matching line, so other lines in Path.Txt and
        ' their order are kept. A key that is not found is added at the end. For example, a file
        ' holding only "Lang=0" with ScreenFit ticked gets Lang rewritten and "ScreenFit=1"
        ' appended.
        lines = ReadLinesFromTxt(Trim(Application.StartupPath & "\Path.Txt"))
        If lines.Count > 0 Then
            For i As Integer = 0 To lines.Count - 1
                If Trim(lines(i)).StartsWith("Lang=") = True Then
                    lines(i) = "Lang=" & Math.Abs(Val(Chk307.Checked))
                    Str1Ck = True
                    Exit For
                End If

            Next
            If Str1Ck = False Then Addlines.Add("Lang=" & Math.Abs(Val(Chk307.Checked)))

            For i As Integer = 0 To lines.Count - 1
                If Trim(lines(i)).StartsWith("ScreenFit=") = True Then
                    lines(i) = "ScreenFit=" & Math.Abs(Val(Chk302.Checked))
                    Str2Ck = True
                    Exit For
                End If

            Next
            If Str2Ck = False Then Addlines.Add("ScreenFit=" & Math.Abs(Val(Chk302.Checked)))
        Else
            Addlines.Add("Lang=" & Math.Abs(Val(Chk307.Checked)))
            Addlines.Add("ScreenFit=" & Math.Abs(Val(Chk302.Checked)))
        End If


        If Addlines.Count > 0 Then
            For i As Integer = 0 To Addlines.Count - 1
                lines.Add(Addlines(i))
            Next
        End If

        ' The whole file is rewritten from the list, including lines that were not changed.
        File.WriteAllLines(Trim(Application.StartupPath & "\Path.Txt"), lines)

        ' No Where clause, so every UpdateInfo row gets the URL, and FilNme gets only its last
        ' part, e.g. "a\b\setup.zip" gives "setup.zip". This file is under OriDATA_PATH, not
        ' DATA_PATH.
        Module1.GeneralOleDbCommand01("Update UpdateInfo Set UrlTitle = '" & SqlText(Trim(TxtUrl.Text)) & "' , FilNme = '" & SqlText(Path.GetFileName(Trim(TxtUrl.Text))) & "'  ", OriDATA_PATH & "\UpdateInfo.Mdb")
        ' Four more checkbox flags and the currency wording texts go to the same shared settings
        ' row, using the same 0/1 conversion as above.
        Module1.GeneralOleDbCommand01("Update Wshow Set Chk308V = " & Math.Abs(Val(Chk308.Checked)) & ",Chk309V = " & Math.Abs(Val(Chk309.Checked)) & ",Chk310V = " & Math.Abs(Val(Chk310.Checked)) & ",Chk311V = " & Math.Abs(Val(Chk311.Checked)) & " , ArOmlaOneS = '" & SqlText(Trim(TxtArOmlaOneS.Text)) & "' , ArOmlaOneG = '" & SqlText(Trim(TxtArOmlaOneG.Text)) & "', EnOmlaOneS = '" & SqlText(Trim(TxtEnOmlaOneS.Text)) & "', EnOmlaOneG = '" & SqlText(Trim(TxtEnOmlaOneG.Text)) & "', ArOmlaPrtS = '" & SqlText(Trim(TxtArOmlaPrtS.Text)) & "', ArOmlaPrtG = '" & SqlText(Trim(TxtArOmlaPrtG.Text)) & "', EnOmlaPrtS = '" & SqlText(Trim(TxtEnOmlaPrtS.Text)) & "', EnOmlaPrtG = '" & SqlText(Trim(TxtEnOmlaPrtG.Text)) & "'  WHere FType = '0' And Bran = '0' And Code = '0'  ", "")
        ' Copying the texts into globals lets the running session use the new wording without
        ' reloading settings.
        GArOmlaOneS = Trim(TxtArOmlaOneS.Text)
        GArOmlaOneG = Trim(TxtArOmlaOneG.Text)
        GEnOmlaOneS = Trim(TxtEnOmlaOneS.Text)
        GEnOmlaOneG = Trim(TxtEnOmlaOneG.Text)
        GArOmlaPrtS = Trim(TxtArOmlaPrtS.Text)
        GEnOmlaPrtS = Trim(TxtEnOmlaPrtS.Text)

        ' After the clamp above the value is at least 5, so DefRowsNo normally takes the saved row
        ' count.
        If Trim(Txt04.Text) <> "" And Val(Txt04.Text) > 4 Then DefRowsNo = CInt(Val(Txt04.Text))
        DocSavChng = Chk305.Checked
        ' The timestamp tells the user the save reached its end without an exception.
        Lbl03Info.Text = "Last saved successfully at " & Date.Now

    End Sub

    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form, the same as Button5_Click.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
