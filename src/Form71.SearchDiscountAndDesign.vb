' Code behind part of Form71 that turns combo box choices into codes shown in labels, opens search
' windows, recomputes discounts and totals, and tracks unsaved edits. The search buttons set
' shared list codes before showing a search window, and disable the MDI parent while that window
' is open. A design path collects the form's controls to a depth of four levels into ContsLst and
' inserts one database row per control through AddControl. CheckChange wires text boxes, grids and
' DGV1 to SomethingChanged, which raises SmethngChnged71; ChangeCase71 reads that flag before work
' is dropped. The re-design menu item hands this form to Form85 and binds its controls for moving
' and resizing.
Imports MoveResizeControl

Partial Public Class Form71
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the label before anything else, so an empty choice or a failed lookup leaves it blank
    ''' instead of showing the previous account number.
    ''' </summary>
    Private Sub CmbSalesAcc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSalesAcc.SelectedIndexChanged
        Try
            LblSalesAccNo.Text = ""
            If Trim(CmbSalesAcc.Text) = "" Then Exit Sub
            LblSalesAccNo.Text = GET_ACCNO(Trim(CmbSalesAcc.Text), 0)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged
        Try
            LblCostCenterNo.Text = ""
            If Trim(CmbCostCenter.Text) = "" Then Exit Sub
            ' Looks up the cost center by name in this branch's Cod table and returns its Dcode1;
            ' single quotes are doubled so a name such as O'Neil stays inside the SQL literal.
            LblCostCenterNo.Text = GetGeneralString("", "CCCod", "Select dcode1 , Dname from Cod" & Brn_NO & " Where DName = '" & Replace(Trim(CmbCostCenter.Text), "'", "''") & "' ", "Dcode1")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CmbSalesMan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSalesMan.SelectedIndexChanged
        Try
            LblSalesManNo.Text = ""
            If Trim(CmbSalesMan.Text) = "" Then Exit Sub
            ' Only DefCard rows with Ftype '001' are searched, matched on name, and DNum is
            ' returned; quotes are doubled as in the cost center lookup.
            LblSalesManNo.Text = GetGeneralString("", "defcard", "Select ftype , name , Dnum From DefCard" & Brn_NO & " Where Ftype = '001' And Name = '" & Replace(Trim(CmbSalesMan.Text), "'", "''") & "' ", "DNum")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnCustSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCustSearch.Click
        Try
            ' form15list is set in both search modes, but form6list and the Form45 window are set
            ' only when StockSearchType is not 1.
            form15list = 7106
            If StockSearchType = 1 Then
            Else
                form6list = 7106
                ' The search box is emptied and focused before the window is shown, so each search
                ' starts blank.
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
            End If
            ' The parent stays disabled after this handler returns only when a search window was opened.
            If StockSearchType <> 1 Then MdiParent.Enabled = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub BtnSalesSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSalesSearch.Click
        Try
            ' Same flow as the customer search, with 7107 as the list code.
            form15list = 7107
            If StockSearchType = 1 Then
            Else
                form6list = 7107
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
            End If
            If StockSearchType <> 1 Then MdiParent.Enabled = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub BtnCCSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCCSearch.Click
        Try
            ' Unlike the other two searches, this one always shows Form27 and always disables the
            ' parent.
            form27list = 7104
            Form27.Show()
            MdiParent.Enabled = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Stores one row per control of MyTrgetForm in the design table; ContsLst is cleared first, so
    ''' repeated calls do not insert rows twice for the same control.
    ''' </summary>
    Sub DesFileCreat(ByVal MyTrgetForm As Form, ByVal MyFileName As String, ByVal MyTblName As String)
        Dim J As Integer

        ContsLst.Clear()
        ' Walks the top level here and three more levels through GetSubControl02 to 04; controls
        ' nested deeper than four levels are not collected.
        For J = 0 To MyTrgetForm.Controls.Count - 1 Step 1
            ContsLst.Add(MyTrgetForm.Controls.Item(J))
            If MyTrgetForm.Controls.Item(J).HasChildren = True Then
                GetSubControl02(MyTrgetForm.Controls.Item(J))
            End If
        Next J
        For J = 0 To ContsLst.Count - 1 Step 1
        Next J

        For J = 0 To ContsLst.Count - 1 Step 1
            ' Value order must match the column list below: task '101', name, left, width, height,
            ' top, text with quotes doubled, visible, enabled, right-to-left, back color and fore
            ' color as known colors.
            datafrom = "  '101' , '" & ContsLst.Item(J).Name & "' , " & ContsLst.Item(J).Left & " , " & ContsLst.Item(J).Width & " , " & ContsLst.Item(J).Height & "  , " & ContsLst.Item(J).Top & " , '" & Replace(ContsLst.Item(J).Text, "'", "''") & "' , " & ContsLst.Item(J).Visible & " ," & ContsLst.Item(J).Enabled & " , " & ContsLst.Item(J).RightToLeft & ",   '" & ContsLst.Item(J).BackColor.ToKnownColor & "' ,   '" & ContsLst.Item(J).ForeColor.ToKnownColor & "' "
            ' Columns pair with the values by position, so XTOP receives Top, HEADA the text, Dis
            ' the Visible flag and RTLA the RightToLeft setting.
            dataInto = "  TASK  , FIELD                      ,                LEFTA     ,  WIDTH                    ,      HEIGHT                  ,    XTOP                 ,   HEADA                   ,  Dis                         , ENABLE                     , RTLA                           , BAKCOLOR                                 , FORCOLOR                        "
            ' Each control is one INSERT on its own connection; an exception from AddControl ends
            ' the loop, and rows already inserted stay.
            AddControl(DES_PATH, MyFileName, MyTblName, datafrom, dataInto)
        Next J
    End Sub
    ''' <summary>
    ''' Each child is added before its own children, so ContsLst holds each parent ahead of its
    ''' descendants.
    ''' </summary>
    Sub GetSubControl02(ByVal Obj02 As Control)
        Dim I As Integer
        For I = 0 To Obj02.Controls.Count - 1 Step 1
            ContsLst.Add(Obj02.Controls(I))
            If Obj02.Controls(I).HasChildren = True Then
                GetSubControl03(Obj02.Controls.Item(I))
            End If
        Next I
    End Sub
    Sub GetSubControl03(ByVal Obj03 As Control)
        Dim I As Integer
        For I = 0 To Obj03.Controls.Count - 1 Step 1
            ContsLst.Add(Obj03.Controls(I))
            If Obj03.Controls(I).HasChildren = True Then
                GetSubControl04(Obj03.Controls.Item(I))
            End If
        Next I
    End Sub
    ''' <summary>
    ''' Deepest level collected: children are added, but their own children are not visited.
    ''' </summary>
    Sub GetSubControl04(ByVal Obj04 As Control)
        Dim I As Integer
        For I = 0 To Obj04.Controls.Count - 1 Step 1
            ContsLst.Add(Obj04.Controls(I))
        Next I
    End Sub

    Private Sub AddControl(ByVal Path As String, ByVal FileName As String, ByVal TblName As String, ByVal DataFrom As String, ByVal DataInto As String)
        Dim MyConnection As New OleDb.OleDbConnection

        MyConnection = New OleDb.OleDbConnection(SqlProviderStr)
        MyConnection.Open()

        ' Builds the INSERT from the table name and the two comma lists as passed, with no changes
        ' to them.
        Dim sqlStr As String = "INSERT INTO " & TblName & " (" & DataInto & ") values (" & DataFrom & ") "
        Dim Cmd03 As New System.Data.OleDb.OleDbCommand
        ' Finally disposes the command and closes the connection even when the insert fails; the
        ' exception still reaches the caller, since there is no Catch.
        Try
            Cmd03 = New System.Data.OleDb.OleDbCommand(sqlStr, MyConnection)
            Cmd03.ExecuteNonQuery()
        Finally
            Cmd03.Dispose()
            MyConnection.Close()
        End Try
    End Sub
    '' Design 
    Private Sub DGV1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.GotFocus, DGV1.GotFocus
        Try
            ' While DGV1 or C1 has focus, top-level controls and the direct children of group
            ' boxes and flow layout panels leave the tab order; LostFocus puts them back.
            For Each objContrl As Control In Me.Controls
                objContrl.TabStop = False
                If TypeOf (objContrl) Is GroupBox Or TypeOf (objContrl) Is FlowLayoutPanel Then
                    For Each subobj As Control In objContrl.Controls
                        subobj.TabStop = False
                    Next
                End If
            Next
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Tab order is restored for top-level controls and the children of group boxes and flow
    ''' layout panels. Buttons inside them stay out of it.
    ''' </summary>
    Private Sub DGV1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.LostFocus, DGV1.LostFocus
        Try
            For Each objContrl As Control In Me.Controls
                ' Top-level buttons get their tab stop back here; only buttons inside containers
                ' are kept out.
                objContrl.TabStop = True
                If TypeOf (objContrl) Is GroupBox Or TypeOf (objContrl) Is FlowLayoutPanel Then
                    For Each subobj As Control In objContrl.Controls
                        If TypeOf (subobj) Is Button Then
                            subobj.TabStop = False
                        Else
                            subobj.TabStop = True
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub TxtAmntTot_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmntTot.TextChanged
        Try
            ' Skipped while ImpoerdataCase is set. A blank total or invoice cost becomes 0, so
            ' later numeric code has a value; that assignment raises this event again once, and
            ' the second pass finds the text filled.
            If ImpoerdataCase = True Then Exit Sub
            If Trim(TxtAmntTot.Text) = "" Then TxtAmntTot.Text = 0
            If Trim(TxtInvCost.Text) = "" Then TxtInvCost.Text = 0
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TxtDiscVar_lostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscVar.LostFocus
        Try
            ' CalcDiscountAmount runs first so TxtDiscNet is current; blanks then become 0, the
            ' invoice discount is added to the item discount (10 and 5.5 give 15.5), and TOT_DBCR
            ' re-totals from the result.
            CalcDiscountAmount()
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0
            TxtDiscTot.Text = Double.Parse(TxtDiscNet.Text) + Double.Parse(TxtItmTotDisc.Text)
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CalcDiscountAmount()
        Try
            ' Returns without changes while data is being imported, leaving the imported values
            ' untouched.
            If ImpoerdataCase = True Then Exit Sub
            If Trim(TxtDiscVar.Text) = "" Then TxtDiscVar.Text = 0.0
            If Trim(LblAmontBDisc.Text) = "" Then LblAmontBDisc.Text = 0.0
            ' Index 0 treats the value as a percent of the amount before discount (1000 at 5 gives
            ' 50); index 1 uses it as a fixed amount; any other index leaves TxtDiscNet as it was.
            If CmbDiscType.SelectedIndex = 0 Then
                ' Multiplying the two texts relies on Visual Basic converting the strings to
                ' numbers, so text that is not numeric raises an error and goes to the handler.
                If Trim(TxtDiscVar.Text) <> "" Then TxtDiscNet.Text = LblAmontBDisc.Text * TxtDiscVar.Text / 100 Else TxtDiscNet.Text = 0
            ElseIf CmbDiscType.SelectedIndex = 1 Then
                ' Formats to DECIMAL_NO places with a leading zero, no parentheses for negatives,
                ' and digit grouping.
                TxtDiscNet.Text = FormatNumber(TxtDiscVar.Text, DECIMAL_NO, vbTrue, vbFalse, vbTrue)
            End If
            ' Amount after discount, for example 1000 - 50 = 950; setting it raises
            ' TxtAmntTot_TextChanged.
            TxtAmntTot.Text = FormatNumber(LblAmontBDisc.Text - TxtDiscNet.Text, DECIMAL_NO)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CmbDiscType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' A change of discount type recomputes exactly as leaving the discount value box does.
            TxtDiscVar_lostFocus(sender, e)

        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub DGV1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellValueChanged
        Try
            ' Any cell edit recomputes the debit and credit totals.
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    '''''''''''''''' Check Change 
    Private Sub CheckChange()
        ' Only top-level text boxes and grids get a handler; check boxes, radio buttons and
        ' everything else get none. The parameterless SomethingChanged can be attached through
        ' Visual Basic's relaxed delegate conversion.
        For Each objControl As Control In Me.Controls
            If TypeOf (objControl) Is CheckBox Then
            ElseIf TypeOf (objControl) Is RadioButton Then
            ElseIf TypeOf (objControl) Is TextBox Then
                AddHandler DirectCast(objControl, TextBox).TextChanged, AddressOf SomethingChanged
            ElseIf TypeOf (objControl) Is DataGridView Then
                AddHandler DirectCast(objControl, DataGridView).TextChanged, AddressOf SomethingChanged
            Else

            End If
        Next
        ' The item grid sits in a group box, out of the loop's reach, and its cell edits do not
        ' raise TextChanged, so they are watched here.
        AddHandler DGV1.CellValueChanged, AddressOf SomethingChanged
    End Sub
    Private Sub SomethingChanged()
        ' The flag is raised only when BTN_STAT is 1 or 2, the states ChangeCase71 ties to BtnNew
        ' and BtnEdit; in other states edits are not tracked.
        If BTN_STAT = 1 Or BTN_STAT = 2 Then SmethngChnged71 = True
    End Sub
    ''' <summary>
    ''' Returns True to let the caller go on. It asks only when DocSavChng and SmethngChnged71 are
    ''' both set. On No it returns False and re-checks the button of the current BTN_STAT, so the
    ''' toolbar shows the mode the user stays in. This method does not clear the flag.
    ''' </summary>
    Private Function ChangeCase71()
        ChangeCase71 = True
        If Not DocSavChng Then Exit Function
        If Not SmethngChnged71 Then Exit Function
        Dim intResponse As Integer
        intResponse = MsgBox(MSGS71(24) & vbNewLine & MSGS71(25), MsgBoxStyle.YesNo, MSGS71(0))
        If intResponse = vbNo Then
            ChangeCase71 = False
            If BTN_STAT = 1 Then
                BtnNew.Checked = True
            ElseIf BTN_STAT = 2 Then
                BtnEdit.Checked = True
            ElseIf BTN_STAT = 3 Then
                BtnReview.Checked = True
            End If
            Exit Function
        End If
    End Function

#Region "Form Sizing"
    Private Sub DGV1_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV1.RowValidating
        ' Writes the row count into the first cell of the last row, so with 4 rows that row shows
        ' 4; earlier rows keep their numbers.
        DGV1.Rows(DGV1.RowCount - 1).Cells(0).Value = DGV1.RowCount
    End Sub

    ''''''''''''''''''''''' DESIGN 
    Private Sub ReDesWindowTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReDesWindow71TSM.Click
        ' The list is rebuilt from the form on every use, so controls added since the last use are
        ' included.
        oList71.Clear()
        oList71 = FindAllChildren(Me)
        Form85.BringToFront()
        ' Form85 gets this form's name and the design file and table names, and stays on top while
        ' controls are moved.
        Form85.TopMost = True
        Form85.TxtTFormName.Text = Me.Name
        Form85.TxtDsnFile.Text = "DesSalReCr"
        Form85.TxtDsnTbl.Text = "DesSalReCr"

        Form85.Show()
        ' The controls are bound and given the handlers below only the first time this item is
        ' used; they stay bound until the window closes.
        Dim Bound71 As Boolean = worker.boundControls.Count > 0
        For Each myObj In oList71
            ' Every listed control is enabled, including ones that were disabled, so each can be
            ' picked and dragged in design mode.
            myObj.Enabled = True
            If Bound71 Then Continue For

            ' The seven toolbar buttons are not bound, so they keep working while the design
            ' window is open.
            If Not (Trim(myObj.Name) = "BtnNew" Or Trim(myObj.Name) = "BtnEdit" Or Trim(myObj.Name) = "BtnDelete" Or Trim(myObj.Name) = "BtnReview" Or Trim(myObj.Name) = "BtnSave" Or Trim(myObj.Name) = "Btnprint" Or Trim(myObj.Name) = "BtnExit") Then
                ' Labels and check boxes get a ResizeableControl; all other controls are bound to
                ' worker together with their parent.
                If TypeOf (myObj) Is Label Or TypeOf (myObj) Is CheckBox Then
                    rc71 = New ResizeableControl(myObj)
                Else
                    worker.boundControls.Add(New controlHandler.boundControl(myObj.Parent, myObj))
                End If
            End If
        Next
        ' Runs on every use, including when the controls are already bound.
        worker.bindControls()

        ' Adding the handlers only once means each click, move or resize calls Form2_Paint once,
        ' however often the menu item is used.
        If Bound71 Then Exit Sub
        For Me03 = 0 To oList71.Count - 1
            ' The handlers go on every control in oList71, toolbar buttons included, not only on
            ' the bound ones.
            AddHandler oList71.Item(Me03).Click, AddressOf Form2_Paint
            AddHandler oList71.Item(Me03).Move, AddressOf Form2_Paint
            AddHandler oList71.Item(Me03).Resize, AddressOf Form2_Paint
        Next Me03
    End Sub
#End Region
End Class
