' Filters a list of records as the user types, by adding a condition on the chosen field to the
' base statement GSelectStatment and reloading it through loadData. The numeric code in form6list
' decides which branch file and table is queried. Both are named from Brn_NO under DATA_PATH, and
' the same code groups repeat in each Select Case, so they must change together. Radio buttons
' pick prefix, exact or substring matching, and CmbFields names the column. Enter, the arrow keys
' and a grid double-click hand off to B3_Click and the navigation buttons.
Imports System.Data.OleDb
Partial Public Class Form45
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every change to the box, so each keystroke sends a new query rather than filtering
    ''' rows already loaded.
    ''' </summary>
    Private Sub searchTxt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchTxt.TextChanged
        Dim counter As Integer
        Dim SearchString As String
        Try
            counter = 0
            ' An empty box reloads the base statement with no extra condition and shows it in the
            ' label.
            If searchTxt.Text = "" Then
                lblSelectString.Text = GSelectStatment
                ' Val reads the leading number of form6list; text with no leading digits gives 0,
                ' which matches no case, so nothing is reloaded.
                Select Case Val(form6list)
                    Case 401, 402, 4701, 4702, 4201, 8903, 8904, 2003, 9001, 9103, 1201, 1202, 2801, 1301, 1302, 999, 701, 3701, 2801, 3601, 3602, 3603, 3604, 3801, 3802, 3803, 3901, 3902, 3903, 171, 6006, 6012, 6007, 6008, 6906, 6907, 9206, 9207, 7006, 7007, 7008, 7106, 7107, 7206, 7207, 7406, 7412, 7407, 7506, 7507, 7606, 7608, 7607, 7706, 7707, 7806, 7807, 8401, 8408, 8409, 8402, 8403, 8404, 8405, 8006, 8106, 2206, 2207, 706, 5206, 5406
                        loadData(GSelectStatment, "COD" & Brn_NO, DATA_PATH & "\COD" & Brn_NO & ".Mdb")
                    Case 3201
                        loadData(GSelectStatment, "CCCOD" & Brn_NO, DATA_PATH & "\CCCOD" & Brn_NO & ".Mdb")
                    Case 6001, 6004, 6901, 6904, 6501, 4405, 7001, 7004, 7101, 7104, 7201, 7204, 7301, 7304, 7401, 7404, 7501, 7504, 7601, 7604, 7701, 7704, 7801, 7804, 7901, 7904, 1801, 1804, 9301, 9302, 8102, 8407, 4807, 5404, 5401
                        loadData(GSelectStatment, "Itms" & Brn_NO, DATA_PATH & "\Itms" & Brn_NO & ".Mdb")
                    ' This group and the next both load the VatPrep table for the branch.
                    Case 6009, 6909, 7609, 7709, 4030, 4040
                        loadData(GSelectStatment, "VatPrep" & Brn_NO, DATA_PATH & "\VatPrep" & Brn_NO & ".Mdb")
                    Case 7009, 7109, 7409, 7509, 4031, 4041
                        loadData(GSelectStatment, "VatPrep" & Brn_NO, DATA_PATH & "\VatPrep" & Brn_NO & ".Mdb")
                End Select
                Exit Sub
            End If

            Select Case Val(form6list)
                Case 401, 402, 4701, 4702, 4201, 8903, 8904, 2003, 9001, 9103, 1201, 1202, 2801, 1301, 1302, 999, 701, 3701, 2801, 3601, 3602, 3603, 3604, 3801, 3802, 3803, 3901, 3902, 3903, 171, 6006, 6012, 6007, 6008, 6906, 6907, 9206, 9207, 7006, 7007, 7008, 7106, 7107, 7206, 7207, 7406, 7412, 7407, 7506, 7507, 7606, 7607, 7608, 7706, 7707, 7806, 7807, 8401, 8408, 8409, 8402, 8403, 8404, 8405, 8006, 8106, 2206, 2207, 706, 5206, 5406
                    Dim codTable As DataTable = accessDataSet.Tables("COD" & Brn_NO)
                Case 3201
                    Dim ccCodTable As DataTable = accessDataSet.Tables("CCCOD" & Brn_NO)
                Case 6001, 6004, 6901, 6904, 6501, 4405, 7001, 7004, 7101, 7104, 7201, 7204, 7301, 7304, 7401, 7404, 7501, 7504, 7601, 7604, 7701, 7704, 7801, 7804, 7901, 7904, 1801, 1804, 9301, 9302, 8102, 8407, 4807, 5404, 5401
                    Dim itemsTable As DataTable = accessDataSet.Tables("Itms" & Brn_NO)
                Case 6009, 6909, 7609, 7709, 4030, 4040
                    Dim vatTable As DataTable = accessDataSet.Tables("VatPrep" & Brn_NO)
                Case 7009, 7109, 7409, 7509, 4031, 4041
                    Dim vatTable As DataTable = accessDataSet.Tables("VatPrep" & Brn_NO)
            End Select

            ' FindStringExact returns -1 when the text matches no list item, so a partly typed or
            ' free-typed column name never reaches the statement.
            If CmbFields.FindStringExact(Trim(CmbFields.Text)) < 0 Then
                Exit Sub
            End If

            ' Filters are appended with And, so the base statement must already end in a
            ' condition.
            If RdFromFirst.Checked Then
                ' Prefix and substring modes both use Like and differ only in the wildcards added
                ' below; whole-word mode compares with =.
                SearchString = GSelectStatment & " And " & Trim(CmbFields.Text) & " Like "
            ElseIf RdWholWord.Checked Then
                SearchString = GSelectStatment & " And " & Trim(CmbFields.Text) & " = "
            ElseIf RdPartOfWord.Checked Then
                SearchString = GSelectStatment & " And " & Trim(CmbFields.Text) & " Like "
            End If

            Try
                If RdFromFirst.Checked Then
                    ' Single quotes are doubled so the text stays one SQL literal; for example,
                    ' typing ab'c with field Name gives GSelectStatment & " And Name Like
                    ' 'ab''c%'".
                    SearchString = SearchString & " '" & searchTxt.Text.Replace("'", "''") & "%'"
                ElseIf RdWholWord.Checked Then
                    ' Exact match: no wildcard, so only rows whose field equals the whole text are
                    ' returned.
                    SearchString = SearchString & " '" & searchTxt.Text.Replace("'", "''") & "'"
                ElseIf RdPartOfWord.Checked Then
                    ' Wildcards on both sides match the text anywhere in the field.
                    SearchString = SearchString & " '%" & searchTxt.Text.Replace("'", "''") & "%'"
                End If

                ' The same code groups as the empty-box branch, now loading the filtered statement
                ' into the same table names.
                Select Case Val(form6list)
                    Case 401, 402, 4701, 4702, 4201, 8903, 8904, 2003, 9001, 9103, 1201, 1202, 2801, 1301, 1302, 999, 701, 3701, 2801, 3601, 3602, 3603, 3604, 3801, 3802, 3803, 3901, 3902, 3903, 171, 6006, 6012, 6007, 6008, 6906, 6907, 9206, 9207, 7006, 7007, 7008, 7106, 7107, 7206, 7207, 7406, 7412, 7407, 7506, 7507, 7606, 7607, 7608, 7706, 7707, 7806, 7807, 8401, 8408, 8409, 8402, 8403, 8404, 8405, 8006, 8106, 2206, 2207, 706, 5206, 5406
                        loadData(SearchString, "COD" & Brn_NO, DATA_PATH & "\COD" & Brn_NO & ".Mdb")
                    Case 3201
                        loadData(SearchString, "CCCOD" & Brn_NO, DATA_PATH & "\CCCOD" & Brn_NO & ".Mdb")
                    Case 6001, 6004, 6901, 6904, 6501, 4405, 7001, 7004, 7101, 7104, 7201, 7204, 7301, 7304, 7401, 7404, 7501, 7504, 7601, 7604, 7701, 7704, 7801, 7804, 7901, 7904, 1801, 1804, 9301, 9302, 8102, 8407, 4807, 5404, 5401
                        loadData(SearchString, "Itms" & Brn_NO, DATA_PATH & "\Itms" & Brn_NO & ".Mdb")
                    Case 6009, 6909, 7609, 7709, 4030, 4040
                        loadData(SearchString, "VatPrep" & Brn_NO, DATA_PATH & "\VatPrep" & Brn_NO & ".Mdb")
                    Case 7009, 7109, 7409, 7509, 4031, 4041
                        loadData(SearchString, "VatPrep" & Brn_NO, DATA_PATH & "\VatPrep" & Brn_NO & ".Mdb")
                End Select
                ' Updated only after loadData returns, so the label shows the last statement that
                ' loaded without an exception.
                lblSelectString.Text = "Select Command = " & SearchString
            Catch
            End Try
            accessConnection.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Empty handler shared by all three radio buttons; a new match mode takes effect only on the
    ''' next text change.
    ''' </summary>
    Private Sub RdFromFirst_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdPartOfWord.CheckedChanged, RdFromFirst.CheckedChanged, RdWholWord.CheckedChanged
    End Sub
    ''' <summary>
    ''' Lets the search box drive the form: Enter acts like B3_Click, and Down and Up step through
    ''' records with the navigation buttons.
    ''' </summary>
    Private Sub searchTxt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles searchTxt.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Call B3_Click(sender, e)
            ElseIf e.KeyCode = Keys.Down Then
                btnNavNext_Click(sender, e)
            ElseIf e.KeyCode = Keys.Up Then
                btnNavPrev_Click(sender, e)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' A double-click on a grid cell does the same as Enter in the search box.
    ''' </summary>
    Private Sub DGrid01_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGrid01.CellContentDoubleClick
        Try
            Call B3_Click(sender, e)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
