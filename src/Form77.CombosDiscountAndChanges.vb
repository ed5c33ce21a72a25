' Handles the lookup combos, discount fields, focus handling and change tracking of Form77, an MDI
' child form with an item grid DGV1. Choosing an account, cost center or salesman fills a number
' label from a lookup, and F2 on those combos or the search buttons opens a search window. Editing
' the discount value recalculates the net discount, the total and TxtDiscTot, then calls TOT_DBCR,
' which also runs on every grid cell change. CheckChange hooks text boxes and grid edits to set
' SmethngChnged77 in new or edit mode, and ChangeCase77 reads that flag before a mode switch.
' DesFileCreat walks the form's controls and writes one layout row per control to a database
' table.
Imports System.Data.OleDb


Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F2 on any of the three combos runs the matching search button's handler, passing the key
    ''' event through; any other key leaves the combo untouched.
    ''' </summary>
    Private Sub CmbSalesAcc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbVendorName.KeyDown, CmbCostCenter.KeyDown, CmbPurAcc.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.F2 Then
                ' sender is typed Object, so .name is resolved late-bound at run time and compared
                ' with the control's design name.
                If Trim(sender.name) = "CmbVendorName" Then
                    BtnCustSearch_Click(sender, e)
                ElseIf Trim(sender.name) = "CmbPurAcc" Then
                    BtnSalesSearch_Click(sender, e)
                ElseIf Trim(sender.name) = "CmbCostCenter" Then
                    BtnCCSearch_Click(sender, e)
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


    ''' <summary>
    ''' Raised when the purchase account combo selection changes; the label receives the number
    ''' GET_ACCNO returns for the chosen name.
    ''' </summary>
    Private Sub CmbSalesAcc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPurAcc.SelectedIndexChanged
        Try
            ' The label is cleared first so that a blank name, or a lookup that throws, leaves no
            ' number from the previous choice.
            LblPurAccNo.Text = ""
            If Trim(CmbPurAcc.Text) = "" Then Exit Sub
            LblPurAccNo.Text = GET_ACCNO(Trim(CmbPurAcc.Text), 0)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged
        Try
            ' Same clear-then-lookup order as the account combo, using GET_CostNO for the cost
            ' center name.
            LblCostCenterNo.Text = ""
            If Trim(CmbCostCenter.Text) = "" Then Exit Sub
            LblCostCenterNo.Text = GET_CostNO(Trim(CmbCostCenter.Text), 0)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CmbSalesMan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSalesMan.SelectedIndexChanged
        Try
            LblSalesManNo.Text = ""
            If Trim(CmbSalesMan.Text) = "" Then Exit Sub

            ' Reads DNum from the branch's DefCard table for the row with Ftype '001' and this
            ' name. Apostrophes are doubled so a name like O'Neil stays inside the SQL string
            ' literal.
            LblSalesManNo.Text = GetGeneralString("", "defcard" & Brn_NO & " ", "Select ftype , name , Dnum From DefCard" & Brn_NO & " Where Ftype = '001' And Name = '" & Replace(Trim(CmbSalesMan.Text), "'", "''") & "' ", "DNum")
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnCustSearch_Click(sender As Object, e As EventArgs) Handles BtnCustSearch.Click
        Try
            ' form15list is set on both branches; when StockSearchType is 1 nothing else is done
            ' here.
            form15list = 7706
            If StockSearchType = 1 Then
            Else
                ' The other branch clears Form45's search box, gives it focus and shows it while
                ' MDIParent1 and this form's MDI parent are disabled.
                form6list = 7706
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
                ' The parent is disabled only when a search window is shown.
                Me.MdiParent.Enabled = False
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSalesSearch_Click(sender As Object, e As EventArgs) Handles BtnSalesSearch.Click
        Try
            ' Same flow as the vendor search but with 7707, used for the purchase account combo.
            form15list = 7707
            If StockSearchType = 1 Then
            Else
                form6list = 7707
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
                Me.MdiParent.Enabled = False
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnCCSearch_Click(sender As Object, e As EventArgs) Handles BtnCCSearch.Click
        Try
            ' The cost center search uses Form27 instead of Form45 and has no StockSearchType
            ' branch.
            form27list = 7704
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Records the layout of every control on MyTrgetForm, one INSERT per control into MyTblName,
    ''' using the shared ContsLst list as the work list.
    ''' </summary>
    Public Sub DesFileCreat(ByVal MyTrgetForm As Form, ByVal MyFileName As String, ByVal MyTblName As String)

        ' ContsLst is shared with the GetSubControl methods, so it is cleared before each walk to
        ' avoid writing controls from an earlier call twice.
        ContsLst.Clear()

        ' Each control is added before its children, so ContsLst holds parents ahead of the
        ' controls they contain.
        For i As Integer = 0 To MyTrgetForm.Controls.Count - 1
            ContsLst.Add(MyTrgetForm.Controls(i))
            If MyTrgetForm.Controls(i).HasChildren = True Then
                ' The walk is four levels deep in total: form children here, then GetSubControl02,
                ' 03 and 04. Controls nested deeper than that are never listed or saved.
                GetSubControl02(MyTrgetForm.Controls(i))
            End If
        Next

        For i As Integer = 0 To ContsLst.Count - 1
            ' Values in order: task '101', name, left, width, height, top, text with apostrophes
            ' doubled, visible, enabled, RightToLeft, and the known-color values of the back and
            ' fore colors. Only the name, text and colors are quoted.
            datafrom = "  '101' , '" & ContsLst(i).Name & "' , " & ContsLst(i).Left & " , " & ContsLst(i).Width & " , " _
            & ContsLst(i).Height & "  , " & ContsLst(i).Top &
              " , '" & Replace(ContsLst(i).Text, "'", "''") & "' , " & ContsLst(i).Visible & "" &
              " ," & ContsLst(i).Enabled & " , " & ContsLst(i).RightToLeft & ",   " &
              "'" & ContsLst(i).BackColor.ToKnownColor & "' ,   '" & ContsLst(i).ForeColor.ToKnownColor & "' "
            ' Column names must stay in the same order as the values above, since the INSERT pairs
            ' them by position.
            dataInto = "  TASK  , FIELD                      ,                LEFTA     ,  WIDTH                    ," &
                "      HEIGHT                  ,    XTOP                 ,   HEADA                   ,  Dis                         , " &
                "ENABLE                     , RTLA                           , BAKCOLOR                                 , FORCOLOR                        "
            ' AddControl opens and closes its own connection, so a form with 40 controls opens 40
            ' connections.
            AddControl(DES_PATH, MyFileName, MyTblName, datafrom, dataInto)
        Next

    End Sub

    ''' <summary>
    ''' Second level of the walk: adds each child of Obj02 and descends one more level for children
    ''' that have their own.
    ''' </summary>
    Public Sub GetSubControl02(ByVal Obj02 As Control)

        For i As Integer = 0 To Obj02.Controls.Count - 1
            ContsLst.Add(Obj02.Controls(i))
            If Obj02.Controls(i).HasChildren = True Then
                GetSubControl03(Obj02.Controls(i))
            End If
        Next

    End Sub
    Public Sub GetSubControl03(ByVal Obj03 As Control)

        For i As Integer = 0 To Obj03.Controls.Count - 1
            ContsLst.Add(Obj03.Controls(i))
            If Obj03.Controls(i).HasChildren = True Then
                GetSubControl04(Obj03.Controls(i))
            End If
        Next

    End Sub
    ''' <summary>
    ''' Fourth and last level: children are added without looking inside them.
    ''' </summary>
    Public Sub GetSubControl04(ByVal Obj04 As Control)

        For i As Integer = 0 To Obj04.Controls.Count - 1
            ContsLst.Add(Obj04.Controls(i))
        Next

    End Sub

    ''' <summary>
    ''' Builds and runs one INSERT from the column list and value list; the connection comes from
    ''' SqlProviderStr.
    ''' </summary>
    Private Sub AddControl(ByVal Path As String, ByVal FileName As String, ByVal TblName As String, ByVal DataFrom As String, ByVal DataInto As String)

        Dim connection As New OleDbConnection

        connection = New System.Data.OleDb.OleDbConnection(SqlProviderStr)

        connection.Open()
        Dim sql As String = "INSERT INTO " & TblName & " (" & DataInto & ") values (" & DataFrom & ") "

        Dim comm As New OleDbCommand


        ' The Finally block disposes the command and closes the connection even when the INSERT
        ' fails; the exception itself still reaches the caller, as there is no Catch.
        Try
            comm = New OleDbCommand(sql, connection)
            comm.ExecuteNonQuery()
        Finally
            comm.Dispose()

            connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' When DGV1 or C1 gets focus, TabStop is turned off for the form's top-level controls and for
    ''' the children of group boxes and flow panels, so Tab finds no other stop on the form.
    ''' </summary>
    Private Sub DGV1_GotFocus(sender As Object, e As EventArgs) Handles DGV1.GotFocus, C1.GotFocus
        Try
            For Each Ctrl As Control In Me.Controls
                Ctrl.TabStop = False
                If TypeOf Ctrl Is GroupBox Or TypeOf Ctrl Is FlowLayoutPanel Then
                    For Each ctl As Control In Ctrl.Controls
                        ctl.TabStop = False
                    Next
                End If
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' On leaving the grid, TabStop is restored for top-level controls and for group box children
    ''' except buttons. Children of a FlowLayoutPanel are not touched here and keep TabStop False.
    ''' </summary>
    Private Sub DGV1_LostFocus(sender As Object, e As EventArgs) Handles DGV1.LostFocus, C1.LostFocus
        Try
            For Each Ctrl As Control In Me.Controls
                Ctrl.TabStop = True
                If TypeOf Ctrl Is GroupBox Then
                    For Each ctl As Control In Ctrl.Controls
                        If TypeOf ctl Is Button Then
                            ctl.TabStop = False
                        Else
                            ctl.TabStop = True
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


    Private Sub TxtAmntTot_TextChanged(sender As Object, e As EventArgs) Handles TxtAmntTot.TextChanged
        Try
            ' During an import (ImpoerdataCase) empty fields are left as they are.
            If ImpoerdataCase = True Then Exit Sub
            ' Writing "0" raises TextChanged once more; on that pass the text is no longer empty,
            ' so there is no further recursion.
            If Trim(TxtAmntTot.Text) = "" Then TxtAmntTot.Text = 0
            If Trim(TxtInvCost.Text) = "" Then TxtInvCost.Text = 0
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the discount value field recalculates the discount, then adds the item discounts:
    ''' net 20 plus item total 5 gives TxtDiscTot 25.
    ''' </summary>
    Private Sub TxtDiscVar_lostFocus(sender As Object, e As EventArgs) Handles TxtDiscVar.LostFocus
        Try
            CalcDiscountAmount()

            ' CalcDiscountAmount returns early during an import, so these fields may still be
            ' empty here; they default to 0 so Double.Parse does not throw.
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0

            TxtDiscTot.Text = Double.Parse(TxtDiscNet.Text) + Double.Parse(TxtItmTotDisc.Text)
            TOT_DBCR()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Derives TxtDiscNet from the discount value and type, then TxtAmntTot as the amount before
    ''' discount minus TxtDiscNet, rounded to DECIMAL_NO places.
    ''' </summary>
    Private Sub CalcDiscountAmount()
        Try
            If ImpoerdataCase = True Then Exit Sub

            If Trim(TxtDiscVar.Text) = "" Then TxtDiscVar.Text = 0.0
            If Trim(LblAmontBDisc.Text) = "" Then LblAmontBDisc.Text = 0.0

            ' Index 0 treats the value as a percent: amount 200 with value 10 gives a net discount
            ' of 200 * 10 / 100 = 20 and a total of 180.
            If CmbDiscType.SelectedIndex = 0 Then

                If Trim(TxtDiscVar.Text) <> "" Then
                    TxtDiscNet.Text = CDbl(LblAmontBDisc.Text) * CDbl(TxtDiscVar.Text) / 100
                Else
                    TxtDiscNet.Text = 0
                End If
            ElseIf CmbDiscType.SelectedIndex = 1 Then
                TxtDiscNet.Text = FormatNumber(TxtDiscVar.Text, DECIMAL_NO, TriState.True, TriState.False, TriState.True)
            End If
            TxtAmntTot.Text = FormatNumber(CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text), DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Reruns the full discount recalculation whenever the discount type changes, so percent and
    ''' fixed amount switch without retyping the value.
    ''' </summary>
    Private Sub CmbDiscType_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try
            TxtDiscVar_lostFocus(sender, e)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Only top-level text boxes and grids are watched, and the cell edits of the item grid DGV1
    ''' (inside GRB8). Other controls inside containers, check boxes and radio buttons never set the
    ''' change flag. Each call adds another handler.
    ''' </summary>
    Private Sub CheckChange()
        ' Only controls directly on the form are visited; check boxes, radio buttons and other
        ' types fall through without a handler.
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is CheckBox Then
            ElseIf TypeOf ctl Is RadioButton Then
            ElseIf TypeOf ctl Is TextBox Then
                AddHandler DirectCast(ctl, TextBox).TextChanged, AddressOf SomethingChanged
            ElseIf TypeOf ctl Is DataGridView Then
                AddHandler DirectCast(ctl, DataGridView).TextChanged, AddressOf SomethingChanged
            Else
            End If

        Next
        AddHandler DGV1.CellValueChanged, AddressOf SomethingChanged
    End Sub

    Private Sub SomethingChanged()
        ' Edits count only while BTN_STAT is 1 or 2; in any other state the flag is left
        ' unchanged.
        If BTN_STAT = 1 Or BTN_STAT = 2 Then SmethngChnged77 = True
    End Sub

    ''' <summary>
    ''' Returns True unless saving on change is on (DocSavChng), something has changed, and the user
    ''' answers No, which MsgBox returns as 7.
    ''' </summary>
    Private Function ChangeCase77()

        ChangeCase77 = True
        If DocSavChng = True Then
            If SmethngChnged77 = True Then
                Dim MSG_RES As Integer
                MSG_RES = MsgBox(MSGS77(33) & vbNewLine & MSGS77(34), vbYesNo, MSGS77(0))
                If MSG_RES = 7 Then
                    ' On No, the button of the current mode is checked again, so the form stays in
                    ' new, edit or review mode for BTN_STAT 1, 2 or 3.
                    ChangeCase77 = False
                    If BTN_STAT = 1 Then
                        BtnNew.Checked = True
                    ElseIf BTN_STAT = 2 Then
                        BtnEdit.Checked = True
                    ElseIf BTN_STAT = 3 Then
                        BtnReview.Checked = True
                    End If
                End If
            End If
        End If

    End Function

    Private Sub DGV1_RowValidating(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DGV1.RowValidating
        ' Writes the grid's row count into the first cell of the last row: with 5 rows, the last
        ' row's cell 0 becomes 5. Setting that value raises CellValueChanged, which runs TOT_DBCR.
        DGV1.Rows(DGV1.RowCount - 1).Cells(0).Value = DGV1.RowCount
    End Sub

    ''' <summary>
    ''' Each cell edit in the item grid calls TOT_DBCR, so it runs once per changed cell.
    ''' </summary>
    Private Sub DGV1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellValueChanged
        Try
            TOT_DBCR()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
