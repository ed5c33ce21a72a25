Imports System.Data.OleDb

Partial Public Class Form45
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the list the calling screen asked for (form6list), with the column order B3 copies
    ''' back: accounts (code, name, English name, mobile, address), cost centres, items (number,
    ''' three names, unit, code, price in column 6) or the tax classes. The statement is kept in
    ''' GSelectStatment, which searchTxt reloads when the search is cleared, and the columns are
    ''' offered as search parameters. The accounts' and cost centres' statements end in their
    ''' condition, as searchTxt appends its "And field Like ..." to them.
    ''' </summary>
    Private Sub FILL_LIST()
        Try
            cBoxParamets.Items.Clear()
            CmbFields.Items.Clear()
            Select Case Val(form6list)
                Case 401, 402, 4701, 4702, 4201, 8903, 8904, 2003, 9001, 9103, 1201, 1202, 2801, 1301, 1302, 999, 701, 3701, 3601, 3602, 3603, 3604, 3801, 3802, 3803, 3901, 3902, 3903, 171, 6006, 6012, 6007, 6008, 6906, 6907, 9206, 9207, 7006, 7007, 7008, 7106, 7107, 7206, 7207, 7406, 7412, 7407, 7506, 7507, 7606, 7608, 7607, 7706, 7707, 7806, 7807, 8401, 8408, 8409, 8402, 8403, 8404, 8405, 8006, 8106, 2206, 2207, 706, 5206, 5406
                    GSelectStatment = "SELECT DCODE1 , DNAME , DNAME2 , DPAGER , DADDRESS FROM COD" & Brn_NO & " WHERE DSECONDRY = 0"
                    loadData(GSelectStatment, "COD" & Brn_NO, DATA_PATH & "\COD" & Brn_NO & ".Mdb")
                Case 3201
                    GSelectStatment = "SELECT DCODE1 , DNAME , DNAME2 FROM costCOD WHERE DSECONDRY = 0"
                    loadData(GSelectStatment, "CCCOD" & Brn_NO, DATA_PATH & "\CCCOD" & Brn_NO & ".Mdb")
                Case 6001, 6004, 6901, 6904, 6501, 4405, 7001, 7004, 7101, 7104, 7201, 7204, 7301, 7304, 7401, 7404, 7501, 7504, 7601, 7604, 7701, 7704, 7801, 7804, 7901, 7904, 1801, 1804, 9301, 9302, 8102, 8407, 4807, 5404, 5401
                    GSelectStatment = "SELECT ITMNO , ITMNAME1 , ITMNAME2 , ITMNAME3 , ITMUNIT1 , ITMCODE1 , ISPRICEA FROM Itms" & Brn_NO & " ORDER BY DNUM"
                    loadData(GSelectStatment, "Itms" & Brn_NO, DATA_PATH & "\Itms" & Brn_NO & ".Mdb")
                Case 6009, 6909, 7609, 7709, 4030, 4040, 7009, 7109, 7409, 7509, 4031, 4041
                    GSelectStatment = "SELECT * FROM VatPrep" & Brn_NO
                    loadData(GSelectStatment, "VatPrep" & Brn_NO, DATA_PATH & "\VatPrep" & Brn_NO & ".Mdb")
            End Select
            For I As Integer = 0 To CmbFields.Items.Count - 1
                cBoxParamets.Items.Add(CmbFields.Items(I))
            Next
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
