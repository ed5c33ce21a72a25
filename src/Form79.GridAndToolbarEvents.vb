' Drives Form79's toolbar and its line grid DGV1. Toolbar handlers step through saved documents in
' CombNo, style and permission-lock the mode buttons, prompt on exit when there are unsaved
' changes, and open Form27 with a list code for search and import. Keys pressed in DGV1 seed the
' C1 or CmbCurrency overlay; Up/Down or Enter writes it back to the current cell, runs that
' column's lookup and recalculates through CalAmount, CurrCharge and TOT_DBCR. BTN_STAT holds the
' mode (1 new, 2 edit, 3 review), Brn_NO suffixes branch table names, and QS_ROWNO/QS_COLNO keep
' the grid position when a lookup misses and Form27 opens.
Imports System.Reflection
Imports MoveResizeControl
Imports System.Math
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Resources
Imports System
Imports System.Data.SqlClient
Imports ADODB
Imports System.Drawing.Text
Imports System.Reflection.BindingFlags
Imports Zen.Barcode
Imports System.Data.Sql
Imports System.IO
Imports System.Drawing.Bitmap
Imports System.Type
Imports System.Windows.Forms

Partial Public Class Form79
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps CombNo forward one entry. Changing SelectedIndex raises CombNo_SelectedIndexChanged,
    ''' which clears the form and loads that document unless the form is in new mode. For example,
    ''' with 5 items and index 2 the index becomes 3.
    ''' </summary>
    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        Try
            ' Stops on an empty list or at the last entry. With 5 items, index 4 gives 4 >= 4 and
            ' nothing happens. An index of -1 passes this test, so the next line must run after
            ' it.
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex >= CombNo.Items.Count - 1 Then Exit Sub
            ' With nothing selected (-1), the first entry is picked instead of stepping to 0 from
            ' -1. The Exit Sub keeps the increment below from moving on to entry 1.
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = 0 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex + 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Steps CombNo back one entry, with the same load-on-change effect as BDN_Click. It does
    ''' nothing on an empty list or at entry 0.
    ''' </summary>
    Private Sub BUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUP.Click
        Try
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex = 0 Then Exit Sub
            ' With nothing selected, jumps to the last entry. With 5 items, -1 becomes 4.
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = CombNo.Items.Count - 1 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex - 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens Form27 for cost-center selection under list code 7904. The code is placed in the
    ''' shared form27list before Form27 is shown. VB names are case-insensitive, so form27list and
    ''' Form27list are one variable.
    ''' </summary>
    Private Sub BtnCCSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCCSearch.Click
        Try
            form27list = 7904
            Form27.Show()
            ' Form27 is shown modelessly with Show, so disabling the MDI parent is what keeps the
            ' user out of the other windows while it is open.
            MdiParent.Enabled = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' One handler styles all six mode radio buttons. The checked button becomes bold 12pt white on
    ''' olive, and an unchecked one becomes regular 10pt black on light blue. When checking one
    ''' button unchecks another, both raise this event, so both get restyled.
    ''' </summary>
    Private Sub BtnNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.CheckedChanged, BtnSave.CheckedChanged, BtnReview.CheckedChanged, BtnEdit.CheckedChanged, BtnDelete.CheckedChanged, Btnprint.CheckedChanged
        Try
            Dim rb As System.Windows.Forms.RadioButton
            rb = CType(sender, RadioButton)
            If rb.Checked = True Then
                rb.ForeColor = Color.White
                rb.Font = New Font(rb.Font.Name, 12, FontStyle.Bold)
                rb.BackColor = Color.Olive
            ElseIf rb.Checked = False Then
                rb.ForeColor = Color.Black
                rb.Font = New Font(rb.Font.Name, 10, FontStyle.Regular)
                rb.BackColor = Color.LightBlue
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' Enforces the per-user permission flags V79New through V79Prt. Whenever a toolbar button's
    ''' Enabled changes and its flag is False, the button is forced back to disabled. Re-disabling
    ''' raises EnabledChanged once more, but that second pass sets Enabled to the value it already
    ''' has, so no further event follows and the recursion ends.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(sender As System.Object, e As EventArgs) Handles BtnNew.EnabledChanged, BtnEdit.EnabledChanged, BtnDelete.EnabledChanged, BtnReview.EnabledChanged, BtnSave.EnabledChanged, Btnprint.EnabledChanged
        Try
            ' sender is late-bound here (sender.name), so the Case labels must match the control
            ' names exactly, including the lowercase p in Btnprint, under the default binary
            ' Option Compare.
            Dim whichBut = Trim(sender.name)
            Select Case whichBut
                Case "BtnNew"
                    If V79New = False Then BtnNew.Enabled = False
                Case "BtnEdit"
                    If V79Edit = False Then BtnEdit.Enabled = False
                Case "BtnDelete"
                    If V79Del = False Then BtnDelete.Enabled = False
                Case "BtnReview" 'اظهر
                    If V79Rev = False Then BtnReview.Enabled = False
                Case "BtnSave"
                    If V79Sav = False Then BtnSave.Enabled = False
                Case "Btnprint"
                    If V79Prt = False Then Btnprint.Enabled = False
            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the caller may leave the current document and False when the user wants to
    ''' stay. It asks nothing and returns True when DocSavChng or SmethngChnged79 is False. The
    ''' return type is Object because no As clause is given.
    ''' </summary>
    Private Function ChangeCase79()
        ChangeCase79 = True
        If Not DocSavChng Then Exit Function
        If Not SmethngChnged79 Then Exit Function
        Dim intResponse As Integer
        ' Answering Yes keeps the True set on entry. Only No changes the result.
        intResponse = MsgBox(MSGS79(24) & vbNewLine & MSGS79(25), MsgBoxStyle.YesNo, MSGS79(0))
        If intResponse = vbNo Then
            ChangeCase79 = False
            ' On No, the mode button matching BTN_STAT is checked again, which also reapplies its
            ' checked styling through BtnNew_CheckedChanged.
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

    ''' <summary>
    ''' Only new mode (1) and edit mode (2) go through the unsaved-changes prompt; every other mode
    ''' closes at once. Me.Close raises FormClosed, which runs Form73_FormClosed below.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Try
            If BTN_STAT = 1 Or BTN_STAT = 2 Then
                Dim TOREXIT As Boolean = ChangeCase79()
                If TOREXIT = True Then Me.Close()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens Form27 under list code 7911, passing this form's trimmed Tag through Form2701list. The
    ''' same Tag value filters FTYPE when documents are read in IMPORTDATA.
    ''' </summary>
    Private Sub BtnImpData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImpData.Click
        Try

            Form27list = 7911
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVEE(0)
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is bound to BtnSearch.Click through its Handles clause, so
    ''' renaming the method keeps the binding.
    ''' </summary>
    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click

        Try
            ' Search and import both open Form27 and differ only by the list code, 7910 here and
            ' 7911 for import.
            Form27list = 7910
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Each time BtnSearch's visibility changes, BtnImpData is set to the opposite, so only one of
    ''' the two Form27 entry points shows from this handler.
    ''' </summary>
    Private Sub BtnSearch_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.VisibleChanged
        Try
            If BtnSearch.Visible Then BtnImpData.Visible = False
            If Not BtnSearch.Visible Then BtnImpData.Visible = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' While DGV1 or C1 has focus, TabStop is cleared on every top-level control and on the direct
    ''' children of each GroupBox and FlowLayoutPanel, so Tab has no other control to move focus to.
    ''' Controls nested deeper than one container level are not visited. DGV1_LostFocus sets the
    ''' flags back.
    ''' </summary>
    Private Sub DGV1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.GotFocus, C1.GotFocus
        Try
            For Each ctrl As Control In Me.Controls

                ctrl.TabStop = False
                If TypeOf (ctrl) Is GroupBox Or TypeOf (ctrl) Is FlowLayoutPanel Then

                    For Each ctrl1 As Control In ctrl.Controls
                        ctrl1.TabStop = False
                    Next
                End If
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the unit typed in column 5 of the current row against the item's five unit slots in
    ''' itms. It writes the unit name to column 5 and its factor to column 26 (blank factor gives
    ''' 1). The function sets ItmNoForUnits as a side effect and returns no value.
    ''' </summary>
    Public Function UnitInfo(ByVal ItmNo As String, ByVal UnitName As String)

        Try
            ItmNoForUnits = ""
            ' Column 1 must hold an item number, or nothing is looked up and ItmNoForUnits stays
            ' empty. A Nothing cell value makes ToString throw, and the Catch below reports it
            ' through ERROR_CODE.
            If Not Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString) = "" Then

                ItmNoForUnits = Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString)
                If Not Trim(UnitName) = "" Then
                    Dim SqlConnection1 As New OleDb.OleDbConnection
                    SqlConnection1 = New OleDb.OleDbConnection(SqlProviderStr)
                    ' Using disposes the connection on every Exit Function path inside the block,
                    ' as well as on the normal end.
                    Using SqlConnection1
                    SqlConnection1.Open()
                    ''البحث عن  I 
                    Dim DataAdapter1 As New OleDb.OleDbDataAdapter
                    Dim DataTable1 As New DataTable
                    ' Brn_NO is concatenated into the table name, so each branch reads its own
                    ' itms table. The item number goes in as a positional OleDb parameter, and
                    ' only the first row by Dnum is used when several match.
                    DataAdapter1 = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", SqlConnection1)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", ItmNo)
                    DataTable1 = New DataTable("Cust27302bl")
                    DataAdapter1.Fill(DataTable1)

                    If DataTable1.Rows.Count > 0 Then

                        ' A number from 1 to 5 in column 5 selects that unit slot directly. Val of
                        ' a name such as "Box" is 0, so names fall to the Else branch below.
                        ' Val("3kg") is 3, so that text selects slot 3.
                        If Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) > 0 And Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) <= 5 Then
                            ' Worked example: cell 5 holds "2", ItmUNIT2 is "Box" and ItmUnitF2 is
                            ' 12, with DECIMAL_NO = 2. The result is cell 5 = "Box" and cell 26 =
                            ' FormatNumber(12, 2) = "12.00". A blank slot name clears cell 5 and
                            ' sets the factor to 1.
                            If Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 1 Then

                                If Not Trim(DataTable1.Rows(0).Item("ItmUNIT1").ToString) = "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT1").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF1").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                SqlConnection1.Close()
                                Exit Function

                            ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 2 Then
                                If Not Trim(DataTable1.Rows(0).Item("ItmUNIT2").ToString) = "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT2").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF2").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF2"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                SqlConnection1.Close()
                                Exit Function

                            ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 3 Then
                                If Not Trim(DataTable1.Rows(0).Item("ItmUNIT3").ToString) = "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT3").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF3").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF3"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                SqlConnection1.Close()
                                Exit Function

                            ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 4 Then
                                If Not Trim(DataTable1.Rows(0).Item("ItmUNIT4").ToString) = "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT4").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF4").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF4"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                SqlConnection1.Close()
                                Exit Function

                            ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 5 Then
                                If Not Trim(DataTable1.Rows(0).Item("ItmUNIT5").ToString) = "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT5").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF5").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF5"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                SqlConnection1.Close()
                                Exit Function
                            End If

                        Else 'العمود
                            ' Here a name is matched by substring in slot order 1 to 5, and the
                            ' first slot that contains UnitName wins. For example, with UnitName
                            ' "Bo" and slots "Piece" and "Box", slot 1 fails and slot 2 gives
                            ' "Box". String.Contains is case-sensitive, so "bo" would not match
                            ' "Box".
                            If Not Trim(DataTable1.Rows(0).Item("ItmUNIT1").ToString) = "" Then
                                If Trim(DataTable1.Rows(0).Item("ItmUNIT1").ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT1").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF1").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If


                                    SqlConnection1.Close()
                                    Exit Function
                                End If
                            End If
                            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            If Not Trim(DataTable1.Rows(0).Item("ItmUNIT2").ToString) = "" Then
                                If Trim(DataTable1.Rows(0).Item("ItmUNIT2").ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT2").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF2").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF2"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If


                                    SqlConnection1.Close()
                                    Exit Function
                                End If
                            End If
                            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            If Not Trim(DataTable1.Rows(0).Item("ItmUNIT3").ToString) = "" Then
                                If Trim(DataTable1.Rows(0).Item("ItmUNIT3").ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT3").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF3").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF3"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If


                                    SqlConnection1.Close()
                                    Exit Function
                                End If
                            End If
                            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            If Not Trim(DataTable1.Rows(0).Item("ItmUNIT4").ToString) = "" Then
                                If Trim(DataTable1.Rows(0).Item("ItmUNIT4").ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT4").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF4").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF4"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If


                                    SqlConnection1.Close()
                                    Exit Function
                                End If
                            End If
                            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            If Not Trim(DataTable1.Rows(0).Item("ItmUNIT5").ToString) = "" Then
                                If Trim(DataTable1.Rows(0).Item("ItmUNIT5").ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT5").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF5").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF5"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If
                                    SqlConnection1.Close()
                                    Exit Function
                                End If
                            End If


                        End If

                    Else 'اذا كان  J
                    End If

                    ' Reached when the first query found no item, when no slot contained the name,
                    ' or when column 5 held a number in range that is not 1 to 5. Val("2.5") is
                    ' 2.5, which passes the range test but matches none of the slot branches. The
                    ' first table is cleared before the second query.
                    DataTable1.Clear()
                    DataAdapter1.Dispose()
                    ''''''''''''''''''''''''
                    ''''''''''''''''''''''''
                    ''''''''''''''''''''''''
                    DataAdapter1 = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? And (ItmUNIT1 = ? or ItmUNIT2 = ?  or ItmUNIT3 = ? or ItmUNIT4 = ? or ItmUNIT5 = ?) ORDER BY Dnum ASC", SqlConnection1)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", ItmNo)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", UnitName)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", UnitName)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", UnitName)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", UnitName)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", UnitName)
                    DataTable1 = New DataTable("Cust27302bl")
                    DataAdapter1.Fill(DataTable1)

                    ' When this exact-match query returns a row, the cells are left as they are.
                    ' Only a miss opens the selection list.
                    If DataTable1.Rows.Count > 0 Then

                    Else
                        ' The current row and column go into shared QS_ROWNO and QS_COLNO before
                        ' C1 is hidden and Form27 takes over, so the grid position outlives this
                        ' call.
                        QS_ROWNO = DGV1.CurrentRow.Index
                        QS_COLNO = DGV1.CurrentCell.ColumnIndex
                        C1.Text = ""
                        C1.Visible = False
                        ''ضافة الاسناد
                        form27list = 7902
                        Form27.Show()
                        Me.MdiParent.Enabled = False
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    End If

                    DataTable1.Clear()
                    DataAdapter1.Dispose()

                    SqlConnection1.Close()
                    Exit Function
                    End Using
                End If

            End If
            Exit Function
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
            Exit Function

        End Try

    End Function

    ''' <summary>
    ''' Resolves the cost-center name typed for column 10 against the branch cod table, considering
    ''' only rows with DSECONDRY = 0 and taking the first by dcode1. A miss opens Form27 with the
    ''' list code the caller passes in (7903 from both callers in this file) and blanks column 10.
    ''' </summary>
    Public Function CostName_info(ByVal CostName As String, ByVal Costform27list As Integer)

        Try

            If Not Trim(CostName) = "" Then

                Dim SqlConnection1 As New OleDb.OleDbConnection
                SqlConnection1 = New OleDb.OleDbConnection(SqlProviderStr)
                Using SqlConnection1
                SqlConnection1.Open()
                ''البحث عن  I 
                Dim DataAdapter1 As New OleDb.OleDbDataAdapter
                Dim DataTable1 As New DataTable
                ' The name is passed as a parameter, so a name containing a single quote needs no
                ' escaping here. The string-built lookups in the cost-center and salesman combo
                ' handlers double the quotes instead.
                DataAdapter1 = New OleDb.OleDbDataAdapter("SELECT * FROM cod" & Brn_NO & " WHERE " & _
                            "dNAME = ? AND DSECONDRY = 0 ORDER BY dcode1", SqlConnection1)
                DataAdapter1.SelectCommand.Parameters.AddWithValue("?", CostName)
                DataTable1 = New DataTable("Cust27303bl")
                DataAdapter1.Fill(DataTable1)

                If DataTable1.Rows.Count > 0 Then

                    If Not Trim(DataTable1.Rows(0).Item("dNAME").ToString) = "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(10).Value = DataTable1.Rows(0).Item("dname").ToString
                    End If
                Else
                    QS_ROWNO = DGV1.CurrentRow.Index
                    QS_COLNO = DGV1.CurrentCell.ColumnIndex
                    ' Unlike UnitInfo, this path hides C1 but leaves C1.Text unchanged.
                    C1.Visible = False
                    ''ضافة الاسناد
                    form27list = Costform27list
                    Form27.Show()
                    Me.MdiParent.Enabled = False
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(10).Value = ""
                End If

                DataTable1.Clear()
                DataAdapter1.Dispose()

                SqlConnection1.Close()
                Exit Function
                End Using

            End If
            Exit Function
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
            Exit Function

        End Try

    End Function

    ''' <summary>
    ''' Commits C1 on key release. Tab discards its text. Up or Down writes it into the current cell
    ''' and runs that column's lookup. F3 fills C1 from the same column one row up. TOT_DBCR runs at
    ''' the end on every path, except a Tab exit or an exception.
    ''' </summary>
    Private Sub C1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1.KeyUp
        Try


            If (e.KeyCode = Keys.Tab) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            ElseIf (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
                ' The value must be in the cell before the lookups run, because they read the
                ' row's cells. For example, typing "2" in column 5 puts "2" in cell 5, and
                ' UnitInfo then reads Val = 2 and chooses unit slot 2.
                DGV1.CurrentCell.Value = C1.Text
                If DGV1.CurrentCell.ColumnIndex = 1 And Trim(C1.Text) <> "" Then
                    Itm_No(C1.Text)
                End If
                If DGV1.CurrentCell.ColumnIndex = 3 And Trim(C1.Text) <> "" Then
                    ItmName_info(C1.Text)
                End If
                If DGV1.CurrentCell.ColumnIndex = 10 And Trim(C1.Text) <> "" Then
                    CostName_info(C1.Text, 7903)

                End If
                ' Trim of a Nothing cell value returns an empty string in VB, so a row with no
                ' item number simply skips the unit lookup.
                If DGV1.CurrentCell.ColumnIndex = 5 And Trim(C1.Text) <> "" And Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value) <> "" Then
                    UnitInfo(Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value), C1.Text)
                End If

                DGV1.Select()
                C1.Visible = False
                C1.Enabled = False
                ' Amounts are recalculated for every committed column. The charge recalculation
                ' runs only for columns 6 to 9, 12 and 13.
                CalAmount(DGV1.CurrentRow.Index)
                If DGV1.CurrentCell.ColumnIndex = 6 Or DGV1.CurrentCell.ColumnIndex = 7 Or DGV1.CurrentCell.ColumnIndex = 8 Or DGV1.CurrentCell.ColumnIndex = 9 Or DGV1.CurrentCell.ColumnIndex = 12 _
                Or DGV1.CurrentCell.ColumnIndex = 13 Then
                    CurrCharge(DGV1.CurrentRow.Index)
                End If
                DGV1.Select()
            ElseIf e.KeyCode = Keys.F3 Then
                ' Row 0 has no row above it, so F3 there leaves C1 unchanged.
                If DGV1.CurrentRow.Index > 0 Then
                    C1.Text = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(DGV1.CurrentCell.ColumnIndex).Value
                End If
                If DGV1.CurrentCell.ColumnIndex = 1 Or DGV1.CurrentCell.ColumnIndex = 2 Then
                    TOT_DBCR()
                End If

            End If
            TOT_DBCR()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Chooses a sales account through Form45 under code 7807. With StockSearchType = 1, only
    ''' form15list is set and no window is disabled. Any other value resets Form45's search box,
    ''' disables MDIParent1 and then Me.MdiParent, and shows Form45. It has no Handles clause; in
    ''' this file it is called from CmbSalesAcc_KeyDown.
    ''' </summary>
    Private Sub BtnSalesSearch_Click(sender As System.Object, e As System.EventArgs)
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

    ''' <summary>
    ''' Same flow as BtnSalesSearch_Click, with code 7806 for the customer list. In this file it is
    ''' called from CmbSalesAcc_KeyDown.
    ''' </summary>
    Private Sub BtnCustSearch_Click(sender As System.Object, e As System.EventArgs)
        Try

            'Code to call SELECTION SCREEN
            form15list = 7806
            If StockSearchType = 1 Then
            Else

                form6list = 7806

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

    ''' <summary>
    ''' On F2, the choice of list depends on the sender's name. Through its Handles clause this
    ''' handler is attached to CmbCostCenter.KeyDown, so there the sender is CmbCostCenter and the
    ''' cost-center list opens. The other branches match only if the handler receives senders with
    ''' those names.
    ''' </summary>
    Private Sub CmbSalesAcc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyDown
        Try
            If e.KeyCode = Keys.F2 Then
                If Trim(sender.name) = "CmbCustName" Then
                    Call BtnCustSearch_Click(sender, e)
                ElseIf Trim(sender.name) = "CmbSalesAcc" Then
                    Call BtnSalesSearch_Click(sender, e)
                ElseIf Trim(sender.name) = "CmbCostCenter" Then
                    Call BtnCCSearch_Click(sender, e)
                End If
            End If
        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>The chosen vendor's account number, as the purchase screens look it up (Form74).</summary>
    Private Sub CmbCustName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCustName.SelectedIndexChanged
        Try
            ' The box is emptied first, so if GET_ACCNO throws, the Catch leaves it blank rather
            ' than showing the previous vendor's number.
            TxtCustNo.Text = ""
            TxtCustNo.Text = GET_ACCNO(Trim(CmbCustName.Text), 0)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged
        Try
            ' The label is cleared before the lookup, so a blank or unmatched name never leaves an
            ' old number showing. Single quotes in the name are doubled, for example O'Neil
            ' becomes O''Neil, because the name is embedded in the SQL text.
            LblCostCenterNo.Text = ""
            If Trim(CmbCostCenter.Text) = "" Then Exit Sub
            LblCostCenterNo.Text = GetGeneralString("", "CCCod", "Select dcode1 , Dname from Cod" & Brn_NO & " Where DName = '" & Replace(Trim(CmbCostCenter.Text), "'", "''") & "' ", "Dcode1")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enter commits CmbCurrency.Text to the current cell, runs any lookup for the column based on
    ''' C1.Text, then moves to the next editable cell and opens it with mouse_Dclick_dgv1. Down
    ''' arrives through CmbCurrency_DownArrow. Esc hides the combo without storing anything.
    ''' </summary>
    Private Sub CmbCurrency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCurrency.KeyPress

        Try

            Dim SelectedColumn As Integer
            Dim Selectedrow As Integer
            Dim i As Integer
            If e.KeyChar = Convert.ToChar(Keys.Return) Then

                DGV1.CurrentCell.Value = CmbCurrency.Text
                CmbCurrency.Visible = False

                SelectedColumn = DGV1.CurrentCell.ColumnIndex
                Selectedrow = DGV1.CurrentRow.Index
                ''''''''''''''''''''''''''''''''''''
                ''ضافة الاسناد
                If SelectedColumn = 3 And Not Trim(C1.Text) = "" Then
                    Itm_No(C1.Text)
                End If
                ''''''''''''''''''''''''''''''''''''
                If SelectedColumn = 4 And Not Trim(C1.Text) = "" Then
                    ItmName_info(C1.Text)
                End If
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''' ''ضافة الاسناد COST CENTER
                If SelectedColumn = 10 And Not Trim(C1.Text) = "" Then
                    CostName_info(C1.Text, 7903)
                End If
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''''''''''''''''''''''''''''''''''''
                ''ضافة الاسناد
                If DGV1.CurrentCell.ColumnIndex = 11 Then
                End If
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''
                i = 1
                ' Searches right for the next cell that is neither read-only nor hidden, wrapping
                ' to the next row. Example with 14 columns, starting at 11 with columns 12 and 13
                ' read-only: i = 1 and 2 fail, and i = 3 reaches 14 = ColumnCount, so the search
                ' moves to column 1 of the next row. Column 0 is never a target, because i
                ' restarts at 1.
                Do
                    If (SelectedColumn + i) = DGV1.ColumnCount Then
                        ' When the wrap happens on the last row, a row is added. Each column's
                        ' value is then copied from the current row into the row above, and the
                        ' current row is blanked.
                        If DGV1.CurrentRow.Index = DGV1.RowCount - 1 Then
                            DGV1.Rows.Add()
                            For n As Integer = 0 To DGV1.ColumnCount - 1
                                DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(n).Value = DGV1.Rows(DGV1.CurrentRow.Index).Cells(n).Value
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(n).Value = ""
                            Next
                        End If
                        SelectedColumn = 0
                        i = 1
                        Selectedrow = Selectedrow + 1
                    End If

                    If DGV1.Rows(Selectedrow).Cells(SelectedColumn + i).ReadOnly = False And _
                        DGV1.Rows(Selectedrow).Cells(SelectedColumn + i).Visible = True Then
                        DGV1.Rows(Selectedrow).Cells(SelectedColumn + i).Selected = True
                        Exit Do
                    End If

                    i += 1

                Loop
                mouse_Dclick_dgv1()
                ''''''''''''''''''''''''''''''''''''''''''
            ElseIf e.KeyChar = Convert.ToChar(40) AndAlso sender Is Nothing Then
                ' The down arrow arrives only from CmbCurrency_DownArrow, which passes no sender.
                CmbCurrency.Visible = False

                ' Keys.Down is 40, so the character sent by CmbCurrency_DownArrow matches here. On
                ' the last row a new row is added without storing the combo text. On any other row
                ' the text is stored in the cell.
                If DGV1.CurrentRow.Index = DGV1.Rows.Count - 1 Then
                    DGV1.Rows.Add()
                Else
                    DGV1.CurrentCell.Value = CmbCurrency.Text
                End If
                DGV1.Select()
                DGV1.Refresh()

            ElseIf e.KeyChar = Convert.ToChar(27) Then
                CmbCurrency.Visible = False
                CmbCurrency.Enabled = False
                DGV1.Select()
                DGV1.Refresh()
            End If

        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Marks Down as handled before routing it into the key-press logic with no sender. That
    ''' missing sender is what the down-arrow branch there tests for.
    ''' </summary>
    Private Sub CmbCurrency_DownArrow(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCurrency.KeyDown
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            CmbCurrency_KeyPress(Nothing, New System.Windows.Forms.KeyPressEventArgs(Convert.ToChar(Keys.Down)))
        End If
    End Sub

    ''' <summary>
    ''' A new currency writes its rate from GetChangePrice into column 12 of the current row, then
    ''' recalculates that row's charge. With no current row, the access throws and is reported by
    ''' the Catch.
    ''' </summary>
    Private Sub CmbCurrency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCurrency.SelectedIndexChanged
        Try
            DGV1.CurrentRow.Cells(12).Value = GetChangePrice(Trim(CmbCurrency.Text))

            CurrCharge(DGV1.CurrentRow.Index)

        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub CmbSalesMan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSalesMan.SelectedIndexChanged
        Try
            LblSalesManNo.Text = ""
            If Trim(CmbSalesMan.Text) = "" Then Exit Sub
            ' Salesman numbers come from DefCard rows with Ftype '001', matched by exact name, and
            ' the DNum column is returned. Quotes are doubled as in the cost-center lookup.
            LblSalesManNo.Text = GetGeneralString("", "defcard", "Select ftype , name , Dnum From DefCard" & Brn_NO & " Where Ftype = '001' And Name = '" & Replace(Trim(CmbSalesMan.Text), "'", "''") & "' ", "DNum")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Lets only digits, Backspace (8) and '.' through to TXTNO and CombNo. Any other character is
    ''' turned into Chr(0) and marked handled. Enter is filtered here too, but KeyDown fires before
    ''' KeyPress, so CombNo_KeyDown still sees Enter and loads the document.
    ''' </summary>
    Private Sub TXTNO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TXTNO.KeyPress, CombNo.KeyPress
        Try
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Dim S As String = Chr(KeyAscii)

            If ((S < "0" Or S > "9")) And S <> Chr(8) And S <> "." Then
                KeyAscii = 0
            End If

            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        Try
            ' The same routine is used after Enter in CmbCurrency_KeyPress and when a typing key
            ' reaches DGV1_KeyDown.
            mouse_Dclick_dgv1()
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellValueChanged
        Try
            ' Fires for programmatic writes as well, such as the unit and cost-center lookups, so
            ' totals follow every cell change.
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Hides both overlay editors and clears C1. Text typed in C1 but not yet committed by Up/Down
    ''' is discarded.
    ''' </summary>
    Private Sub DGV1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.Click

        Try
            If C1.Visible = True Then
                C1.Visible = False
            End If
            If CmbCurrency.Visible = True Then
                CmbCurrency.Visible = False
            End If
            If C1.Enabled = True Then
                C1.Enabled = False
            End If
            C1.Text = ""
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        Try
            ' Records which row opened the grid's own editing control.
            m_EditingRow = DGV1.CurrentRow.Index
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        Try
            If (DGV1.CurrentCell Is Nothing) Then Return
            ' Ctrl+Tab discards the overlay text and hides C1 without writing to the cell.
            If (e.Control And e.KeyCode = Keys.Tab) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            End If
            Dim ColCol As DataGridViewColumnCollection = DGV1.Columns
            Dim FristCol As DataGridViewColumn = ColCol.GetFirstColumn(DataGridViewElementStates.Visible)
            Dim LastCol As DataGridViewColumn = ColCol.GetLastColumn(DataGridViewElementStates.Visible, DataGridViewElementStates.None)
            Dim MRes As Integer
            ' Ctrl+Delete asks for confirmation in the current LANG, using OK/Cancel buttons, and
            ' MsgBoxResult.Ok is 1. The placeholder new row is blanked instead of removed. Any
            ' other row is removed.
            If e.Control And e.KeyCode = Keys.Delete Then
                If LANG = 0 Then MRes = MsgBox("هل تريد بالتاكيد الغاء السطر الحالي - " & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & "اضغط نعم للاستمرار او اضغط لا لالغاء العملية", MsgBoxStyle.OkCancel, "رسالة تاكيد")
                If LANG = 1 Then MRes = MsgBox("Are you sure you want to cancel the current line? - " & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & "Click Yes to continue or Press No to cancel the operation", MsgBoxStyle.OkCancel, "confirmation message")
                If MRes = 1 Then
                    If DGV1.CurrentRow.IsNewRow Then
                        For X1 As Integer = 0 To DGV1.ColumnCount - 1
                            DGV1.Rows(DGV1.RowCount - 1).Cells(X1).Value = ""
                        Next
                    Else
                        If Not DGV1.CurrentRow.IsNewRow Then
                            DGV1.Rows.Remove(DGV1.CurrentRow)
                        End If
                    End If
                    ' Renumbers column 0 from 1 when it is visible. For example, deleting the
                    ' second of four rows leaves numbers 1, 2 and 3.
                    If DGV1.Columns(0).Visible = True Then
                        For I = 0 To DGV1.RowCount - 1
                            DGV1.Rows(I).Cells(0).Value = I + 1
                        Next
                    End If
                    TOT_DBCR()
                End If
                Exit Sub
            ElseIf Not e.KeyCode > 48 AndAlso Not e.KeyCode < 57 Then
            ElseIf Not e.KeyCode > 96 AndAlso Not e.KeyCode < 105 Then
            ElseIf e.KeyCode = Keys.Back Then
            ElseIf Not e.KeyCode = Keys.Left And Not e.KeyCode = Keys.Down And Not e.KeyCode = Keys.Right And Not e.KeyCode = Keys.Up And Not e.KeyCode = Keys.End And Not e.KeyCode = Keys.Home And Not e.KeyCode = Keys.PageDown And Not e.KeyCode = Keys.PageUp And Not e.KeyCode = Keys.F3 And Not e.KeyCode = Keys.F4 And Not e.KeyCode = Keys.ControlKey And Not e.KeyCode = Keys.Delete And Not e.KeyCode = Keys.Escape Then
                ' Reached by keys outside the navigation and function keys listed above. It moves
                ' to the first visible column of the next row when on the last column, then opens
                ' the editor through mouse_Dclick_dgv1. Setting Handled on KeyDown does not
                ' suppress KeyPress, so DGV1_KeyPress then seeds C1 with the typed character.
                Dim columnCount As Integer = DGV1.ColumnCount
                Dim rowCount As Integer = DGV1.RowCount
                Dim currCell As DataGridViewCell = DGV1.CurrentCell
                If currCell.ColumnIndex = columnCount - 1 Then
                    If currCell.RowIndex < rowCount - 1 Then DGV1.CurrentCell = DGV1(FristCol.Index, currCell.RowIndex + 1)
                Else
                    DGV1.CurrentCell = DGV1(currCell.ColumnIndex, currCell.RowIndex)
                End If
                e.Handled = True
                mouse_Dclick_dgv1()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Seeds the overlay editor from keys typed in the grid. Column 11 sends the user to
    ''' CmbCurrency. Other columns put the typed character into C1, or, on Enter or Backspace, keep
    ''' C1's text and select all of it.
    ''' </summary>
    Private Sub DGV1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV1.KeyPress
        Try
            If (e.KeyChar = Convert.ToChar(Keys.Tab)) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            End If
            If e.KeyChar = Convert.ToChar(Keys.Enter) Or e.KeyChar = Convert.ToChar(Keys.Back) Then
                If (DGV1.CurrentCell.ColumnIndex = 11) Then
                Else
                    C1.Text = (C1.Text)
                    C1.SelectionLength = Strings.Len(C1.Text)
                End If
            Else
                If Not e.KeyChar = Convert.ToChar(Keys.Enter) Then
                    If (DGV1.CurrentCell.ColumnIndex = 11) Then
                        CmbCurrency.Select()
                    Else
                        ' C1 is restarted with just the typed character, for example "7", and the
                        ' caret is placed after it so further typing appends.
                        C1.Text = e.KeyChar
                        C1.SelectionStart = Strings.Len(C1.Text) + Strings.Len(e.KeyChar)
                    End If
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Restores TabStop on top-level controls and on GroupBox children, except buttons inside a
    ''' GroupBox. Children of a FlowLayoutPanel are not visited here, so they keep the value
    ''' DGV1_GotFocus gave them.
    ''' </summary>
    Private Sub DGV1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.LostFocus
        Try
            For Each ctrl As Control In Me.Controls
                ctrl.TabStop = True
                If TypeOf (ctrl) Is GroupBox Then
                    For Each ctrl1 As Control In ctrl.Controls
                        If TypeOf (ctrl1) Is Button Then
                            ctrl1.TabStop = False
                        Else
                            ctrl1.TabStop = True
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV1.RowValidating
        ' Writes the row count into column 0 of the last row. With 5 rows, the last row shows 5.
        DGV1.Rows(DGV1.RowCount - 1).Cells(0).Value = DGV1.RowCount
    End Sub

    Private Sub DGV1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV1.Scroll
        Try
            ' On scroll, C1 is hidden and disabled and focus goes back to the grid.
            C1.Visible = False
            C1.Enabled = False
            DGV1.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form73_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try
            ' Closes FORM, FORMT and FORMC, then calls HomePageShow. If any Close throws, the
            ' later steps, including HomePageShow, are skipped and the error is reported.
            FORM.Close()
            FORMT.Close()
            FORMC.Close()
            HomePageShow()
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form60_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            Dim ht As System.Windows.Forms.DataGridView.HitTestInfo = Me.DGV1.HitTest(e.X, e.Y)
            ' Right-clicking the form clears the grid selection and shows PopUpMenu. MousePosition
            ' is in screen coordinates, while e.X and e.Y are relative to the form.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.DGV1.ClearSelection()
                PopUpMenu.Show(MousePosition)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim a As Boolean
    End Sub

    Private Sub MskFDATE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.GotFocus
        Try

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub MskFDATE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.LostFocus
        Try
            ' An entry that fails IsDate, such as a mask with blank digits, shows a bilingual
            ' message and puts focus back in the date box.
            If Not IsDate(MskFDATE.Text) Then
                MsgBox("خطا بصيغة التاريخ" & vbCrLf & " Error in date format ", MsgBoxStyle.Critical, "رساله تنبيه .. Alarm Message")
                MskFDATE.Select()
                Exit Sub
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TXTNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.GotFocus
        Try
            ' Selects the whole number on entry, so typing replaces it. An empty box is left
            ' alone.
            If Trim(TXTNO.Text) <> "" Then
                TXTNO.SelectionStart = 0
                TXTNO.SelectionLength = TXTNO.TextLength
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TxtAmntTot_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmntTot.TextChanged
        Try
            ' Skipped while ImpoerdataCase is set. Otherwise blank totals are replaced by 0.
            ' Setting the text to 0 raises TextChanged once more, and since "0" is not blank, that
            ' second pass changes nothing.
            If ImpoerdataCase = True Then Exit Sub
            If Trim(TxtAmntTot.Text) = "" Then TxtAmntTot.Text = 0
            If Trim(TxtInvCost.Text) = "" Then TxtInvCost.Text = 0
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
