' Handles a data-entry window's lookups, discount totals, grid focus, change tracking and layout
' design mode. Choosing a cost center or salesman fills the matching number label, and the search
' buttons record a code in shared variables before opening a search window. The discount fields
' flow through CalcDiscountAmount into the net, discount and grand totals, which end in TOT_DBCR.
' Text boxes and the item grid set the shared SmethngChnged75 flag, and ChangeCase75 uses it to
' ask before leaving a new or edit session. The design code flattens the control tree to save each
' control's layout as a table row, or makes controls movable and resizable.
Imports System.Data.OleDb
Imports MoveResizeControl
Imports System.IO
Imports System.IO.StringReader
Imports System.ComponentModel


Partial Public Class Form75
    Inherits System.Windows.Forms.Form


#Region "Global Declaration  "

#End Region

#Region "Combobox"

    ''' <summary>
    ''' Clears the number label first, so a blank or failed lookup never leaves the previous cost
    ''' center's number showing.
    ''' </summary>
    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged
        Try
            LblCostCenterNo.Text = ""

            If Trim(CmbCostCenter.Text) = "" Then Exit Sub
            LblCostCenterNo.Text = GET_CostNO(Trim(CmbCostCenter.Text), 0)
        Catch ex As Exception
            ' Every handler in this window reports errors the same way: the message, "window
            ' title:method name", the error number, and the trimmed text after the last letter "e"
            ' in the exception's stack trace.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), , Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - (New System.Diagnostics.StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbSalesMan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSalesMan.SelectedIndexChanged
        Try
            LblSalesManNo.Text = ""
            If Trim(CmbSalesMan.Text) = "" Then Exit Sub
            ' The lookup reads DNum from the branch-specific DefCard table, whose name ends in
            ' Brn_NO, for the row with Ftype '001' whose Name equals the chosen text. Single
            ' quotes in the name are doubled so the SQL literal stays closed.
            LblSalesManNo.Text = GetGeneralString("", "defcard" & Brn_NO & " ", "Select ftype , name , Dnum From DefCard" & Brn_NO & " Where Ftype = " & Chr(39) & "001" & Chr(39) & " And Name" & " = " & Chr(39) & Replace(Trim(CmbSalesMan.Text), "'", "''") & Chr(39) & " ", "DNum")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), , Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - (New System.Diagnostics.StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub


#End Region

#Region "Search Button "

    ''' <summary>
    ''' Each search button writes its own code into the shared list variables, and the search window
    ''' that opens reads them. Here form15list is set whatever the search type.
    ''' </summary>
    Private Sub BtnCustSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCustSearch.Click
        Try
            form15list = 7506
            '-------------NEW SEARCH METHOD ------------------
            If StockSearchType = 1 Then
            Else
                ' When StockSearchType is not 1, Form45 opens with an empty, focused search box,
                ' and both MDIParent1 and this window's MDI parent are disabled. With type 1 only
                ' form15list is set and nothing else happens.
                form6list = 7506
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
            End If
            If StockSearchType <> 1 Then Me.MdiParent.Enabled = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), , Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - (New System.Diagnostics.StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSalesSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSalesSearch.Click
        Try
            form15list = 7507
            '-------------NEW SEARCH METHOD ------------------
            If StockSearchType = 1 Then
            Else
                form6list = 7507
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
            End If
            If StockSearchType <> 1 Then Me.MdiParent.Enabled = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), , Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - (New System.Diagnostics.StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnCCSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCCSearch.Click
        Try
            ' Opens Form27 and disables the MDI parent in every case; there is no search-type
            ' branch here.
            form27list = 7504
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), , Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - (New System.Diagnostics.StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub

#End Region

#Region "Add Control to table"
    ''' <summary>
    ''' Saves one row per control into MyTblName, with TASK fixed at '101', for every control the
    ''' flattening step collects. A failed insert throws out of this method, so the rows written
    ''' before it remain in the table.
    ''' </summary>
    Sub DesFileCreat(ByVal MyTrgetForm As Form, ByVal MyFileName As String, ByVal MyTblName As String)
        ' ContsLst is shared state, cleared here so that repeated runs do not write duplicate
        ' rows.
        ContsLst.Clear()
        Dim MyInt As Integer
        ' Collects controls down to four levels below the form (form, then GetSubControl02, 03 and
        ' 04). Children of a fourth-level control are not collected.
        For MyInt = 0 To MyTrgetForm.Controls.Count - 1
            ContsLst.Add(MyTrgetForm.Controls(MyInt))
            If MyTrgetForm.Controls(MyInt).HasChildren Then
                GetSubControl02((MyTrgetForm.Controls(MyInt)))
            End If
        Next MyInt

        For MyInt = 0 To ContsLst.Count - 1
        Next


        For MyInt = 0 To ContsLst.Count - 1
            ' Values must keep the order of the column list in dataInto: name, left, width,
            ' height, top, text with quotes doubled, Visible, Enabled, RightToLeft, then the
            ' KnownColor values of the back and fore colours.
            datafrom = "  '101' , '" & ContsLst(MyInt).Name & "' , " & ContsLst(MyInt).Left & " , " & ContsLst(MyInt).Width & " , " & ContsLst(MyInt).Height & "  , " & ContsLst(MyInt).Top & " , '" & Replace(ContsLst(MyInt).Text, "'", "''") & "' , " & ContsLst(MyInt).Visible & " ," & ContsLst(MyInt).Enabled & " , " & ContsLst(MyInt).RightToLeft & ",   '" & ContsLst(MyInt).BackColor.ToKnownColor & "' ,   '" & ContsLst(MyInt).ForeColor.ToKnownColor & "' "
            dataInto = "  TASK  , FIELD                      ,                LEFTA     ,  WIDTH                    ,      HEIGHT                  ,    XTOP                 ,   HEADA                   ,  Dis                         , ENABLE                     , RTLA                           , BAKCOLOR                                 , FORCOLOR                        "
            AddControl(DES_PATH, MyFileName, MyTblName, datafrom, dataInto)
        Next


    End Sub
    Sub GetSubControl02(ByVal Obj02 As Control)
        Dim MyInt As Integer
        For MyInt = 0 To Obj02.Controls.Count - 1
            ContsLst.Add(Obj02.Controls(MyInt))
            If Obj02.Controls(MyInt).HasChildren Then
                GetSubControl03(Obj02.Controls(MyInt))
            End If
        Next MyInt
    End Sub
    Sub GetSubControl03(ByVal Obj03 As Control)
        Dim MyInt As Integer
        For MyInt = 0 To Obj03.Controls.Count - 1
            ContsLst.Add(Obj03.Controls(MyInt))
            If Obj03.Controls(MyInt).HasChildren Then
                GetSubControl04((Obj03.Controls(MyInt)))
            End If
        Next MyInt
    End Sub
    Sub GetSubControl04(ByVal Obj04 As Control)
        Dim MyInt As Integer
        For MyInt = 0 To Obj04.Controls.Count - 1
            ContsLst.Add(Obj04.Controls(MyInt))
        Next MyInt
    End Sub
    ''' <summary>
    ''' Opens a new connection from SqlProviderStr for each row and builds the INSERT by plain
    ''' string joining. Finally disposes the command and closes the connection even when the insert
    ''' fails, but the exception still reaches the caller.
    ''' </summary>
    Private Sub AddControl(ByVal Path As String, ByVal FileName As String, ByVal TblName As String, ByVal DataFrom As String, ByVal DataInto As String)
        Dim cnADO As New OleDbConnection
        cnADO = New OleDbConnection(SqlProviderStr)
        Dim cmdToExecute As OleDbCommand = New OleDbCommand
        Try
            cnADO.Open()
            Dim strSQL As String = "INSERT INTO " & TblName & " (" & DataInto & ") values (" & DataFrom & ") "
            cmdToExecute = New OleDbCommand(strSQL, cnADO)
            cmdToExecute.ExecuteNonQuery()
        Finally
            cmdToExecute.Dispose()
            cnADO.Close()
        End Try
    End Sub
#End Region

#Region "GRID CONTROL FOCUS"
    ''' <summary>
    ''' While the grid has focus, TabStop is turned off on the form's direct children and on the
    ''' children of any GroupBox or FlowLayoutPanel. With those stops removed, Tab does not carry
    ''' focus out to those controls.
    ''' </summary>
    Private Sub DGV1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.GotFocus, DGV1.GotFocus
        Try
            For Each Control As Control In Me.Controls
                Control.TabStop = False
                If TypeOf Control Is GroupBox Or TypeOf Control Is FlowLayoutPanel Then
                    For Each ctrl As Control In Control.Controls
                        ctrl.TabStop = False
                    Next
                End If
            Next
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), , Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - (New System.Diagnostics.StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Restores TabStop on direct children and on GroupBox children, except buttons. Controls
    ''' inside a FlowLayoutPanel keep the TabStop = False set on focus.
    ''' </summary>
    Private Sub DGV1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.LostFocus, DGV1.LostFocus
        Try
            For Each Control As Control In Me.Controls
                Control.TabStop = True
                If TypeOf Control Is GroupBox Then
                    For Each ctrl As Control In Control.Controls
                        If TypeOf ctrl Is Button Then
                            ctrl.TabStop = False
                        Else
                            ctrl.TabStop = True
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), , Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - (New System.Diagnostics.StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try

    End Sub

#End Region

#Region "Textchanged"

    Private Sub TxtAmntTot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAmntTot.TextChanged
        Try
            ' During an import (ImpoerdataCase) the field is left as it arrives. Otherwise,
            ' writing "0" into an empty box raises TextChanged again, but that second pass finds
            ' text and stops.
            If ImpoerdataCase Then Exit Sub
            If Trim(TxtAmntTot.Text) = "" Then TxtAmntTot.Text = 0
            If Trim(TxtInvCost.Text) = "" Then TxtInvCost.Text = 0
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), , Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - (New System.Diagnostics.StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TxtDiscVar_lostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscVar.LostFocus
        Try
            Call CalcDiscountAmount()
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0
            ' The total discount is the invoice-level discount plus the item discounts, for
            ' example 20 + 5 = 25. It is computed only after CalcDiscountAmount has refreshed
            ' TxtDiscNet, so this order must be kept before TOT_DBCR runs.
            TxtDiscTot.Text = Double.Parse(TxtDiscNet.Text) + Double.Parse(TxtItmTotDisc.Text)
            Call TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), , Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - (New System.Diagnostics.StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub


    ''' <summary>
    ''' Computes the discount from the amount before discount. With index 0 it is a percentage: 200
    ''' at 10 gives 20 and a total of 180. With index 1 the entered amount is used directly. Any
    ''' other index leaves TxtDiscNet as it was.
    ''' </summary>
    Private Sub CalcDiscountAmount()
        Try
            If ImpoerdataCase Then Exit Sub
            ' Blanks become 0 so that the CDbl conversions below cannot fail on empty text.
            If Trim(TxtDiscVar.Text) = "" Then TxtDiscVar.Text = CDbl(0)
            If Trim(LblAmontBDisc.Text) = "" Then LblAmontBDisc.Text = CDbl(0)
            If CmbDiscType.SelectedIndex = 0 Then
                If Trim(TxtDiscVar.Text) <> "" Then TxtDiscNet.Text = CDbl(LblAmontBDisc.Text) * CDbl(TxtDiscVar.Text) / 100 Else TxtDiscNet.Text = 0
            ElseIf CmbDiscType.SelectedIndex = 1 Then
                ' Formatted with DECIMAL_NO decimals, a leading zero, no parentheses and digit
                ' grouping, so 1500 can appear as "1,500.00". CDbl and Double.Parse later read it
                ' back under the current culture.
                TxtDiscNet.Text = FormatNumber(TxtDiscVar.Text, DECIMAL_NO, TriState.True, TriState.False, TriState.True)
            End If
            ' Writing TxtAmntTot raises TxtAmntTot_TextChanged, which only replaces blanks with
            ' zero.
            TxtAmntTot.Text = FormatNumber(CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text), DECIMAL_NO)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), , Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - (New System.Diagnostics.StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CmbDiscType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' A change of discount type reuses the lost-focus path, so the net, the totals and
            ' TOT_DBCR are all recalculated with the new type.
            TxtDiscVar_lostFocus(sender, e)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), , Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - (New System.Diagnostics.StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub DGV1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellValueChanged
        Try
            ' Every grid cell edit recomputes the totals through TOT_DBCR.
            Call TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), , Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - (New System.Diagnostics.StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region

#Region "Change case"


    ''' <summary>
    ''' Only direct children of the form get the handler, not controls inside group boxes or panels;
    ''' the item grid DGV1, inside GRB8, is added by name. Each call adds the handler again.
    ''' </summary>
    Private Sub CheckChange()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is CheckBox Then
            ElseIf TypeOf ctrl Is RadioButton Then
            ElseIf TypeOf ctrl Is TextBox Then
                AddHandler DirectCast(ctrl, TextBox).TextChanged, AddressOf SomethingChanged
            ElseIf TypeOf ctrl Is DataGridView Then
                AddHandler DirectCast(ctrl, DataGridView).CellValueChanged, AddressOf SomethingChanged
            Else
            End If
        Next
        AddHandler DGV1.CellValueChanged, AddressOf SomethingChanged
    End Sub
    ''' <summary>
    ''' The parameterless sub is accepted as an event handler through VB's relaxed delegate
    ''' conversion. The flag is set only while BTN_STAT is 1 or 2, and nothing here resets it.
    ''' </summary>
    Private Sub SomethingChanged()
        If BTN_STAT = 1 Or BTN_STAT = 2 Then
            SmethngChnged75 = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True unless saving prompts are on (DocSavChng), something changed, and the user
    ''' answers No. In that case it checks the mode button that matches BTN_STAT again and returns
    ''' False, so the caller can stay in the current mode.
    ''' </summary>
    Private Function ChangeCase75()
        ChangeCase75 = True

        If DocSavChng Then
            If SmethngChnged75 = True Then
                If MsgBox(MSGS75(22) & vbNewLine & MSGS75(23), vbYesNo, MSGS75(1)) = vbNo Then
                    ChangeCase75 = False
                    If BTN_STAT = 1 Then
                        BtnNew.Checked = True
                    ElseIf BTN_STAT = 2 Then
                        BtnEdit.Checked = True
                    ElseIf BTN_STAT = 3 Then
                        BtnReview.Checked = True
                    End If
                End If
            End If
        Else
        End If

        Return ChangeCase75
    End Function
#End Region

    Private Sub DGV1_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV1.RowValidating
        ' Whichever row is validating, the value goes into the first cell of the last row. With 5
        ' rows that cell gets 5.
        DGV1.Rows(DGV1.RowCount - 1).Cells(0).Value = DGV1.RowCount
    End Sub
#Region "Designer FileCreation"

    Private Sub ReDesWindowTSM_Click(sender As System.Object, e As System.EventArgs) Handles ReDesWindow75TSM.Click
        ' oList75 is refilled from every child of this window on each use, so the enabling and
        ' handler loops below cover all current controls.
        oList75.Clear()
        oList75 = FindAllChildren(Me)
        Form85.BringToFront()
        Form85.TopMost = True
        Form85.TxtTFormName.Text = Me.Name
        ' The design file and table names are fixed to "DesPurCredit" for this window.
        Form85.TxtDsnFile.Text = "DesPurCredit"
        Form85.TxtDsnTbl.Text = "DesPurCredit"
        Form85.Show()

        ' The controls are bound only the first time this item is used; they stay bound until the
        ' window closes.
        Dim Bound75 As Boolean = worker.boundControls.Count > 0
        For K As Integer = 0 To oList75.Count - 1
            ' Every control is enabled in design mode, including those disabled in normal use, so
            ' that they can take clicks, moves and resizes.
            oList75(K).Enabled = True
            If Bound75 Then Continue For
            ' The seven toolbar buttons (new, edit, delete, review, save, print, exit) are never
            ' made movable.
            If Not (Trim(oList75(K).Name) = "BtnNew" Or Trim(oList75(K).Name) = "BtnEdit" Or Trim(oList75(K).Name) = "BtnDelete" Or Trim(oList75(K).Name) = "BtnReview" Or Trim(oList75(K).Name) = "BtnSave" Or Trim(oList75(K).Name) = "Btnprint" Or Trim(oList75(K).Name) = "BtnExit") Then
                If TypeOf oList75(K) Is Label Or TypeOf oList75(K) Is CheckBox Then
                    ' Labels and check boxes get a ResizeableControl. rc75 holds only the last one
                    ' created.
                    rc75 = New ResizeableControl(oList75(K))
                Else
                    ' Every other control is registered with the worker together with its parent,
                    ' and bindControls then runs on each use.
                    worker.boundControls.Add(New controlHandler.boundControl(oList75(K).Parent, oList75(K)))
                End If
            End If
        Next
        worker.bindControls()
        ' Any earlier Click, Move and Resize handlers are removed before they are attached
        ' again.
        For K As Integer = 0 To oList75.Count - 1
            RemoveHandler oList75(K).Click, AddressOf Form2_Paint
            RemoveHandler oList75(K).Move, AddressOf Form2_Paint
            RemoveHandler oList75(K).Resize, AddressOf Form2_Paint
            ' Click, Move and Resize all run Form2_Paint, so each move or resize goes through the
            ' same handler.
            AddHandler oList75(K).Click, AddressOf Form2_Paint
            AddHandler oList75(K).Move, AddressOf Form2_Paint
            AddHandler oList75(K).Resize, AddressOf Form2_Paint
        Next
    End Sub

#End Region

End Class
