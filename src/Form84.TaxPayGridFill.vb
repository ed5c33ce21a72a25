' Fills two grids from database tables whose names are the base name followed by Brn_NO: DGV1 from
' VatPrep and DGV801 from PayPrep. Brn_NO must therefore be set before either fill runs. Each fill
' reads through a data adapter into a DataTable, copies the values into grid cells, then clears
' the table and disposes the adapter. Any exception is passed to ERROR_CODE with the form title,
' the method name and the tail of the stack trace. Closing the form returns to the home page.
Imports System.Data.OleDb
Partial Public Class Form84
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers in this class attach to the print document's and preview dialog's
    ''' events through Handles clauses.
    ''' </summary>
    Private WithEvents DocToPrint01 As New System.Drawing.Printing.PrintDocument
    Private WithEvents PPD As New System.Windows.Forms.PrintPreviewDialog

    Private Sub Form84_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Call HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err().Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err().Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Rows are added to DGV1 without clearing it first, so each call appends to what the grid
    ''' already shows.
    ''' </summary>
    Private Sub FillDgv1()
        Try

            Dim CON As New OleDbConnection
            Dim DRS As New OleDbDataAdapter
            Dim DA As New DataTable

            CON = New OleDbConnection(SqlProviderStr)

            ' With Brn_NO equal to 3, the query reads from VatPrep3.
            DRS = New OleDbDataAdapter("SELECT * FROM VatPrep" & Brn_NO, CON)
            DA = New DataTable("CustTbl")

            ' Fill opens the closed connection itself and closes it again afterwards.
            DRS.Fill(DA)
            If DA.Rows.Count > 0 Then

                For I As Integer = 0 To DA.Rows.Count - 1
                    ' A row is shown only when both VatArName and VatAccno are non-blank. VB's And
                    ' evaluates both sides.
                    If Trim(DA.Rows(I)("VatArName").ToString) <> "" And Trim(DA.Rows(I)("VatAccno").ToString) <> "" Then
                        ' The nine values are passed in the grid's column order. VatPer goes in as
                        ' the raw field value, so it keeps its database type.
                        DGV1.Rows.Add(DA.Rows(I)("VatArName").ToString, DA.Rows(I)("VatEnName").ToString, DA.Rows(I)("VatAccno").ToString, DA.Rows(I)("VatAccName").ToString, DA.Rows(I)("VatPer"), DA.Rows(I)("Vatnotes").ToString, DA.Rows(I)("VatTypeName").ToString, DA.Rows(I)("VatClassName").ToString, DA.Rows(I)("VatClass").ToString)
                    End If
                Next
            End If
            DA.Clear()
            DRS.Dispose()
            CON.Close()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err().Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err().Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub FillDgv08()
        Try
            ' The data source is unbound before RowCount is set, because RowCount cannot be
            ' changed on a data-bound grid. Setting it to 1 discards the rows from the previous
            ' fill.
            DGV801.DataSource = Nothing
            DGV801.RowCount = 1
            Dim CON As New OleDbConnection
            Dim DRS As New OleDbDataAdapter
            Dim DA As New DataTable
            CON = New OleDbConnection(SqlProviderStr)
            ' Ordering by ID keeps the grid rows in a stable sequence from one reload to the next.
            DRS = New OleDbDataAdapter("SELECT * FROM PayPrep" & Brn_NO & " order by ID ASC ", CON)
            DA = New DataTable("CustTbl")
            DRS.Fill(DA)
            If DA.Rows.Count > 0 Then
                DGV801.RowCount = DA.Rows.Count

                For I As Integer = 0 To DA.Rows.Count - 1
                    ' A record with a blank PayArName keeps its grid row, but that row stays empty
                    ' instead of being removed.
                    If Trim(DA.Rows(I)("PayArName").ToString) <> "" Then

                        If Trim(DA.Rows(I)("PayArName").ToString) <> "" Then
                            ' Each cell is written only when its field is non-blank. A DBNull
                            ' field gives "" from ToString, so null values leave the cell empty.
                            DGV801.Rows(I).Cells(0).Value = DA.Rows(I)("PayArName").ToString()
                        End If
                        If Trim(DA.Rows(I)("PayEnName").ToString) <> "" Then
                            DGV801.Rows(I).Cells(1).Value = DA.Rows(I)("PayEnName").ToString()
                        End If
                        If Trim(DA.Rows(I)("PayAccno").ToString) <> "" Then
                            DGV801.Rows(I).Cells(2).Value = DA.Rows(I)("PayAccno").ToString()
                        End If
                        If Trim(DA.Rows(I)("PayAccName").ToString) <> "" Then
                            DGV801.Rows(I).Cells(3).Value = DA.Rows(I)("PayAccName").ToString()
                        End If
                        If Trim(DA.Rows(I)("PayPer").ToString) <> "" Then
                            ' PayPer, PayMaxAmnt, VatPer and ID are assigned as raw values rather
                            ' than strings, so they keep their database types.
                            DGV801.Rows(I).Cells(4).Value = DA.Rows(I)("PayPer")
                        End If

                        If Trim(DA.Rows(I)("CommAccno").ToString) <> "" Then
                            DGV801.Rows(I).Cells(5).Value = DA.Rows(I)("CommAccno").ToString()
                        End If
                        If Trim(DA.Rows(I)("CommAccName").ToString) <> "" Then
                            DGV801.Rows(I).Cells(6).Value = DA.Rows(I)("CommAccName").ToString()
                        End If
                        If Trim(DA.Rows(I)("PayMaxAmnt").ToString) <> "" Then
                            DGV801.Rows(I).Cells(7).Value = DA.Rows(I)("PayMaxAmnt")
                        End If
                        If Trim(DA.Rows(I)("PayTypeName").ToString) <> "" Then
                            DGV801.Rows(I).Cells(8).Value = DA.Rows(I)("PayTypeName").ToString()
                        End If
                        If Trim(DA.Rows(I)("Paynotes").ToString) <> "" Then
                            DGV801.Rows(I).Cells(9).Value = DA.Rows(I)("Paynotes").ToString()
                        End If

                        If Trim(DA.Rows(I)("VatClass").ToString) <> "" Then
                            DGV801.Rows(I).Cells(10).Value = DA.Rows(I)("VatClass").ToString()
                        End If
                        If Trim(DA.Rows(I)("VatClassName").ToString) <> "" Then
                            DGV801.Rows(I).Cells(11).Value = DA.Rows(I)("VatClassName").ToString()
                        End If
                        If Trim(DA.Rows(I)("VatAccno").ToString) <> "" Then
                            DGV801.Rows(I).Cells(12).Value = DA.Rows(I)("VatAccno").ToString()
                        End If
                        If Trim(DA.Rows(I)("VatAccName").ToString) <> "" Then
                            DGV801.Rows(I).Cells(13).Value = DA.Rows(I)("VatAccName").ToString()
                        End If
                        If Trim(DA.Rows(I)("VatPer").ToString) <> "" Then
                            DGV801.Rows(I).Cells(14).Value = DA.Rows(I)("VatPer")
                        End If
                        If Trim(DA.Rows(I)("ID").ToString) <> "" Then
                            ' Column 15 holds the record's ID, keeping the PayPrep key with each
                            ' grid row.
                            DGV801.Rows(I).Cells(15).Value = DA.Rows(I)("ID")
                        End If

                    End If
                Next
            End If
            DA.Clear()
            DRS.Dispose()
            CON.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err().Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err().Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
