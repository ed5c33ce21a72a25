' Holds the Form78 handlers that turn vendor, purchase-account, cost-center and salesman names
' into their numbers, open the search screens, keep the discount totals in step and record edits.
' Each name combo passes its trimmed text to a lookup helper, and the result goes into the
' matching number box or label. F2 on a combo goes to the same click handler as its search button;
' that handler stores a list code in shared state before showing Form45 or Form27 and disabling
' the MDI parent. The discount path runs CalcDiscountAmount when TxtDiscVar loses focus or the
' discount type changes, then adds the item discount into TxtDiscTot. DesFileCreat flattens the
' control tree into the shared ContsLst and inserts one row per control through AddControl.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ADODB

Partial Public Class Form78
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the vendor number first, so an exception in GET_ACCNO leaves the box blank instead of
    ''' showing the previous vendor's number. Unlike the other combo handlers, it calls the lookup
    ''' even when the name is empty.
    ''' </summary>
    Private Sub CmbCustName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbVendorName.SelectedIndexChanged
        Try
            TxtVendorNo.Text = ""
            TxtVendorNo.Text = GET_ACCNO(Trim(CmbVendorName.Text), 0)


        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all three combos and dispatches on the sender's Name, so renaming a combo
    ''' in the designer stops its F2 shortcut. The KeyEventArgs is passed on as the click handler's
    ''' EventArgs.
    ''' </summary>
    Private Sub CmbSalesAcc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyDown, CmbPurAcc.KeyDown, CmbVendorName.KeyDown
        Try
            If e.KeyCode = Keys.F2 Then
                If Trim(sender.name) = "CmbVendorName" Then
                    Call BtnCustSearch_Click(sender, e)
                ElseIf Trim(sender.name) = "CmbPurAcc" Then
                    Call BtnSalesSearch_Click(sender, e)
                ElseIf Trim(sender.name) = "CmbCostCenter" Then
                    Call BtnCCSearch_Click(sender, e)
                End If
            End If
        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbSalesAcc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPurAcc.SelectedIndexChanged
        Try

            LblPurAccNo.Text = ""
            ' Exits after clearing the label, so GET_ACCNO is never asked for an empty name. The
            ' cost-center and salesman handlers below follow the same pattern.
            If Trim(CmbPurAcc.Text) = "" Then Exit Sub

            LblPurAccNo.Text = GET_ACCNO(Trim(CmbPurAcc.Text), 0)

        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged
        Try

            LblCostCenterNo.Text = ""

            If Trim(CmbCostCenter.Text) = "" Then Exit Sub

            LblCostCenterNo.Text = GET_CostNO(Trim(CmbCostCenter.Text), 0)

        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbSalesMan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSalesMan.SelectedIndexChanged
        Try

            LblSalesManNo.Text = ""
            If Trim(CmbSalesMan.Text) = "" Then Exit Sub

            ' The table name is DefCard with Brn_NO appended, so each branch reads its own table.
            ' Rows are limited to Ftype '001', and DNum is the column returned. Doubling single
            ' quotes keeps a name that contains an apostrophe from ending the SQL literal early.
            LblSalesManNo.Text = GetGeneralString("", "defcard" & Brn_NO & " ", "Select ftype , name , Dnum From DefCard" & Brn_NO & " Where Ftype = '001' And Name = '" & Replace(Trim(CmbSalesMan.Text), "'", "''") & "' ", "DNum")

        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''------------------------------------------------------------------SEARCH_FUNCTION-------------------------------------

    Private Sub BtnCustSearch_Click(sender As System.Object, e As System.EventArgs) Handles BtnCustSearch.Click
        Try

            'Code to call SELECTION SCREEN
            form15list = 7806
            If StockSearchType = 1 Then
            Else

                ' 7806 marks the vendor search in shared state before Form45 opens. The
                ' purchase-account search uses 7807 the same way, so each caller needs its own
                ' code.
                form6list = 7806

                ' Clearing and focusing the search box before Show makes Form45 open with an empty
                ' filter.
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()

                ' Disabling the MDI parent keeps the user in the search window while it is open.
                MDIParent1.Enabled = False
                Form45.Show()

            End If
            If StockSearchType <> 1 Then Me.MdiParent.Enabled = False

        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the vendor search but with code 7807. It is reached from BtnSalesSearch or from
    ''' F2 on CmbPurAcc.
    ''' </summary>
    Private Sub BtnSalesSearch_Click(sender As System.Object, e As System.EventArgs) Handles BtnSalesSearch.Click
        Try
            'Code to call SELECTION SCREEN
            form15list = 7807
            If StockSearchType = 1 Then
            Else

                form6list = 7807

                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()

                MDIParent1.Enabled = False
                Form45.Show()

            End If
            If StockSearchType <> 1 Then Me.MdiParent.Enabled = False

        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnCCSearch_Click(sender As System.Object, e As System.EventArgs) Handles BtnCCSearch.Click
        Try
            ' The cost-center search has no StockSearchType branch. It always sets form27list to
            ' 7804, shows Form27 and disables the MDI parent.
            form27list = 7804

            Form27.Show()

            Me.MdiParent.Enabled = False
        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Writes a layout row for every control collected from MyTrgetForm into table MyTblName, one
    ''' INSERT per control. Each row records the name, position, size, caption, visibility, enabled
    ''' state, RightToLeft and colors.
    ''' </summary>
    Sub DesFileCreat(ByVal MyTrgetForm As Form, ByVal MyFileName As String, ByVal MyTblName As String)
        ' ContsLst is shared with the GetSubControl helpers, so it is cleared first to keep rows
        ' from an earlier call out of this run.
        ContsLst.Clear()
        For FormCont = 0 To MyTrgetForm.Controls.Count() - 1
            ContsLst.Add(MyTrgetForm.Controls(FormCont))
            ' Each parent is added before its children, so rows come out in depth-first order. The
            ' form's own controls are level one, and the helpers reach down to level four.
            If MyTrgetForm.Controls(FormCont).HasChildren Then
                GetSubControl02(MyTrgetForm.Controls(FormCont))
            End If
        Next

        For FormCont = 0 To ContsLst.Count() - 1
        Next

        For A = 0 To ContsLst.Count() - 1
            ' Every row gets TASK '101'. Name and Text have their quotes doubled, Left, Width,
            ' Height and Top are inserted as unquoted numbers, and the colors go in quoted as
            ' their KnownColor values.
            datafrom = "  '101' , '" & Replace(ContsLst(A).Name, "'", "''") & "' , " & ContsLst(A).Left & " , " & ContsLst(A).Width & " , " & ContsLst(A).Height & "  , " & ContsLst(A).Top & " , '" & Replace(ContsLst(A).Text, "'", "''") & "' , " & ContsLst(A).Visible & " ," & ContsLst(A).Enabled & " , " & ContsLst(A).RightToLeft & ",   '" & ContsLst(A).BackColor.ToKnownColor & "' ,   '" & ContsLst(A).ForeColor.ToKnownColor & "' "
            ' The columns here must stay in the same order as the values in datafrom, so adding a
            ' field means changing both strings together.
            dataInto = "  TASK  , FIELD                      ,                LEFTA     ,  WIDTH                    ,      HEIGHT                  ,    XTOP                 ,   HEADA                   ,  Dis                         , ENABLE                     , RTLA                           , BAKCOLOR                                 , FORCOLOR                        "
            ' Each call opens and closes its own connection, so a form with 40 controls makes 40
            ' separate round trips.
            Call AddControl(DES_PATH, MyFileName, MyTblName, datafrom, dataInto)
        Next
    End Sub

    Sub GetSubControl02(ByVal Obj02 As Control)
        For FormCont02 = 0 To Obj02.Controls.Count() - 1
            ContsLst.Add(Obj02.Controls(FormCont02))
            If Obj02.Controls(FormCont02).HasChildren Then
                GetSubControl03(Obj02.Controls(FormCont02))
            End If
        Next
    End Sub

    Sub GetSubControl03(ByVal Obj03 As Control)
        For FormCont01 = 0 To Obj03.Controls.Count() - 1
            ContsLst.Add(Obj03.Controls(FormCont01))
            If Obj03.Controls(FormCont01).HasChildren Then
                GetSubControl04(Obj03.Controls(FormCont01))
            End If
        Next
    End Sub

    ''' <summary>
    ''' This is the deepest level. Children added here are not searched further, so controls nested
    ''' below four levels never reach ContsLst.
    ''' </summary>
    Sub GetSubControl04(ByVal Obj04 As Control)
        For FormCont03 = 0 To Obj04.Controls.Count() - 1
            ContsLst.Add(Obj04.Controls(FormCont03))
        Next
    End Sub

    ''' <summary>
    ''' Opens a new OleDb connection from SqlProviderStr and runs one INSERT built from TblName and
    ''' the two lists. It disposes the command and closes the connection in Finally, even when
    ''' ExecuteNonQuery throws.
    ''' </summary>
    Private Sub AddControl(ByVal Path As String, ByVal FileName As String, ByVal TblName As String, ByVal DataFrom As String, ByVal DataInto As String)
        Dim MIConn As New OleDbConnection
        MIConn = New OleDbConnection(SqlProviderStr)

        MIConn.Open()

        Dim READCMD As String
        READCMD = "INSERT INTO " & TblName & " (" & DataInto & ") values (" & DataFrom & ") "

        Dim READCOMMAND As New OleDbCommand()
        Try
            READCOMMAND = New OleDbCommand(READCMD, MIConn)

            READCOMMAND.ExecuteNonQuery()
        Finally
            READCOMMAND.Dispose()

            MIConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' While DGV1 or C1 has focus, every top-level control and the direct children of GroupBox and
    ''' FlowLayoutPanel containers are taken out of the tab order.
    ''' </summary>
    Private Sub DGV1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.GotFocus, DGV1.GotFocus
        Try
            For Each ctrl As Control In Me.Controls
                ctrl.TabStop = False

                If TypeOf ctrl Is GroupBox Or TypeOf ctrl Is FlowLayoutPanel Then
                    For Each ctrlSub As Control In ctrl.Controls
                        ctrlSub.TabStop = False
                    Next
                End If

            Next

        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Restores tab stops on leaving. Only GroupBox children are restored, and their Buttons are
    ''' set to False; FlowLayoutPanel children keep the False set on focus.
    ''' </summary>
    Private Sub DGV1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.LostFocus, DGV1.LostFocus

        Try
            For Each ctrl As Control In Me.Controls
                ctrl.TabStop = True

                If TypeOf ctrl Is GroupBox Then
                    For Each ctrlSub As Control In ctrl.Controls
                        If TypeOf ctrlSub Is Button Then
                            ctrlSub.TabStop = False
                        Else
                            ctrlSub.TabStop = True
                        End If
                    Next
                End If
            Next
        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Skipped while ImpoerdataCase is set; otherwise an empty total or cost box gets 0. If this
    ''' handler is attached to TxtAmntTot, setting its Text raises TextChanged again, but the second
    ''' pass finds "0" and stops.
    ''' </summary>
    Private Sub TxtAmntTot_TextChanged(sender As Object, e As System.EventArgs)
        Try
            If ImpoerdataCase = True Then Exit Sub
            If Trim(TxtAmntTot.Text) = "" Then TxtAmntTot.Text = 0
            If Trim(TxtInvCost.Text) = "" Then TxtInvCost.Text = 0

        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the net discount, then sets TxtDiscTot to net discount plus item discount. For
    ''' example, 15 and 5 give 20, formatted to DECIMAL_NO places. Empty boxes are set to 0 first so
    ''' Double.Parse has a number to read.
    ''' </summary>
    Private Sub TxtDiscVar_lostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscVar.LostFocus
        Try
            CalcDiscountAmount()
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0
            TxtDiscTot.Text = FormatNumber(Double.Parse(TxtDiscNet.Text) + Double.Parse(TxtItmTotDisc.Text), DECIMAL_NO)

        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' At CmbDiscType index 0, TxtDiscVar is a percent of LblAmontBDisc; at index 1 it is a fixed
    ''' amount; any other index leaves TxtDiscNet unchanged. Example: amount 200 and 10 at index 0
    ''' gives 200*10/100 = 20 and a total of 180; at index 1 the discount is 10 and the total 190.
    ''' </summary>
    Private Sub CalcDiscountAmount()
        Try
            If ImpoerdataCase = True Then Exit Sub
            ' Empty inputs become "0" so the CDbl conversions below have a number to read.
            If Trim(TxtDiscVar.Text) = "" Then TxtDiscVar.Text = 0.0
            If Trim(LblAmontBDisc.Text) = "" Then LblAmontBDisc.Text = 0.0

            If CmbDiscType.SelectedIndex = 0 Then
                If Trim(TxtDiscVar.Text) <> "" Then
                    ' The percent result is not rounded here, so TxtDiscNet can carry more digits
                    ' than DECIMAL_NO. Only TxtAmntTot is formatted.
                    TxtDiscNet.Text = CDbl(LblAmontBDisc.Text) * CDbl(TxtDiscVar.Text) / 100
                Else
                    TxtDiscNet.Text = 0
                End If
            ElseIf CmbDiscType.SelectedIndex = 1 Then
                ' Grouping is on, so a large amount such as 1000 shows with a thousands separator.
                ' CDbl on the line below still reads it under the current culture.
                TxtDiscNet.Text = FormatNumber(TxtDiscVar.Text, DECIMAL_NO, TriState.True, TriState.False, TriState.True)
            End If
            TxtAmntTot.Text = FormatNumber(CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text), DECIMAL_NO)

        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbDiscType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbDiscType.SelectedIndexChanged
        Try
            ' Reuses the lost-focus path, so switching between percent and fixed amount reprices
            ' the discount and all totals at once.
            TxtDiscVar_lostFocus(sender, e)
        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellValueChanged

        Try
            ' Any cell edit in DGV1 recomputes the totals through TOT_DBCR.
            TOT_DBCR()
        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub
    ''' <summary>
    ''' Only top-level TextBox and DataGridView controls are watched, and the cell edits of the item
    ''' grid DGV1 (inside GRB8). Check boxes, radio buttons and other nested controls do not set the
    ''' change flag.
    ''' </summary>
    Private Sub CheckChange()
        For Each ctrl As Control In Me.Controls

            If TypeOf ctrl Is CheckBox Then
            ElseIf TypeOf ctrl Is RadioButton Then
            ElseIf TypeOf ctrl Is TextBox Then
                ' AddHandler adds a new subscription on every call, so running CheckChange twice
                ' makes SomethingChanged fire twice per edit. The flag ends up the same either
                ' way.
                AddHandler DirectCast(ctrl, TextBox).TextChanged, AddressOf SomethingChanged
            ElseIf TypeOf ctrl Is DataGridView Then
                AddHandler DirectCast(ctrl, DataGridView).TextChanged, AddressOf SomethingChanged
            Else
            End If
        Next
        AddHandler DGV1.CellValueChanged, AddressOf SomethingChanged
    End Sub

    ''' <summary>
    ''' Takes no parameters, which VB's relaxed delegates allow for both TextChanged and
    ''' CellValueChanged. Edits are recorded only while BTN_STAT is 1 or 2, and nothing in this
    ''' method clears the flag.
    ''' </summary>
    Private Sub SomethingChanged()

        If BTN_STAT = 1 Or BTN_STAT = 2 Then
            SmethngChnged78 = True
        End If
    End Sub

End Class
