' Runs a select query through OleDb into a shared dataset, shows its table in a grid, and reports
' the load time and row count. When the form loads it sets the title by language and may call
' SetWindowPos depending on a numeric code. It then fills the lists, picks a default parameter and
' wires the Escape key to B4_Click. loadData must be called after FILL_LIST, because the field
' list is rebuilt only when it is empty.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports Microsoft
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Partial Public Class Form45
    Inherits System.Windows.Forms.Form


    Private Sub loadData(ByVal SelectString As String, ByVal tableName As String, ByVal DBPathName As String)

        start_time = Now
        ' Pending edits are dropped and old rows cleared, so each load starts from an empty set;
        ' the grid lets go of the table first and takes it again after the Fill, since a table
        ' refilled while bound is not shown again.
        DGrid01.DataSource = Nothing
        accessDataSet.RejectChanges()
        accessDataSet.Clear()

        Dim accessCommand As New OleDbCommand
        Dim da As New OleDbDataAdapter
        accessCommand.CommandText = SelectString

        ' EndInit sits inside the Try after Fill, so it runs only when Fill succeeds.
        accessDataSet.BeginInit()

        accessConnection.ConnectionString = SqlProviderStr

        accessConnection.Open()
        Try
        accessCommand.Connection = accessConnection
        da.SelectCommand = accessCommand
        ' Maps the adapter's default source name "Table" to tableName, so Fill puts the rows into
        ' a table with that name.
        da.TableMappings.AddRange(New System.Data.Common.DataTableMapping() _
       {New System.Data.Common.DataTableMapping("Table", tableName)})
        da.Fill(accessDataSet)
        accessDataSet.EndInit()
        DGrid01.AutoGenerateColumns = True
        ' Tables(0) is taken to be the table just filled, since the dataset was cleared above.
        DGrid01.DataSource = accessDataSet.Tables(0)

        ' The search field list comes from the result's column captions of the first load after
        ' FILL_LIST cleared it; the reloads of each search keep it and its chosen field.
        If CmbFields.Items.Count = 0 Then
            For i As Integer = 0 To (accessDataSet.Tables(0).Columns.Count - 1)
                CmbFields.Items.Add(accessDataSet.Tables(0).Columns(i).Caption)
            Next
        End If
        Finally
        ' With no Catch, a failing Open-free step such as Fill still closes the connection here,
        ' and the exception then goes on to the caller.
        accessConnection.Close()
        End Try


        stop_time = Now

        elapsed_time = stop_time.Subtract(start_time)
        TxtTime.Text = ""
        ' Seconds are shown to two decimals; for example 1.234 s becomes "1.23".
        TxtTime.Text += elapsed_time.TotalSeconds.ToString("0.00")
        ' The time is repainted before the row count is appended, giving a result such as "1.23  -
        ' 57".
        TxtTime.Refresh()
        TxtTime.Text += "  -  " & DGrid01.RowCount
        GetRowNo()
    End Sub

    Private Sub Form45_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
    ''' <summary>
    ''' Handles the form's own KeyDown and also the child controls wired in Form2_Load, so Escape in
    ''' any of them runs B4_Click.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyValue = Keys.Escape Then

                B4_Click(sender, e)
            End If
        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), _
                       "", Err.Number, _
                    Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' LANG 0 selects the Arabic title; any other value gives the English one.
            If LANG = 0 Then
                Me.Text = "بيانــات العمــــلاء"
            Else
                Me.Text = "Customer Data"
            End If


                ' All four branches make the same SetWindowPos call, so these code sets only
                ' decide whether the call is made.
                Select Case Val(form6list)
                Case 401, 402, 4701, 4702, 6, 4201, 8903, 8904, 2003, 9001, 9103, 1201, 1202, 2801, 1301, 1302, _
                    999, 701, 3701, 2801, 3601, 3602, 3603, 3604, 3801, 3802, 3901, 3902, 3803, 3903, 171, _
                    6001, 6004, 6006, 6012, 6007, 6008, 6501, 4405, 6901, 6904, 6906, 6907, 9206, 9207, 7001, _
                    7004, 7006, 7007, 7008, 7101, 7104, 7106, 7107, 7201, 7204, 7206, 7207, 7301, 7304, 7401, _
                    7404, 7406, 7412, 7407, 7501, 7504, 7506, 7507, 7601, 7604, 7606, 7607, 7608, 7701, 7704, _
                    7706, 7707, 7801, 7804, 7806, 7807, 7901, 7904, 1801, 1804, 8401, 8408, 8409, 8402, 8403, 8404, _
                    8405, 8006, 8106, 2206, 2207, 706, 5206, 5404, 5401, 5406
                    SetWindowPos(Me.Handle.ToInt32, -1, 0, 0, 0, 0, 3)

                Case 3201
                    SetWindowPos(Me.Handle.ToInt32, -1, 0, 0, 0, 0, 3)

                Case 6009, 6909, 7609, 7709, 4030, 4040
                    SetWindowPos(Me.Handle.ToInt32, -1, 0, 0, 0, 0, 3)

                Case 7009, 7109, 7409, 7509, 4031, 4041

                    SetWindowPos(Me.Handle.ToInt32, -1, 0, 0, 0, 0, 3)


            End Select


            ' Runs before the parameter selection below, so the selection uses whatever items
            ' FILL_LIST leaves in cBoxParamets.
            FILL_LIST()


            RdPartOfWord.Checked = True

            ' Index 0 is the default. The Select below may change it to 1, and codes it does not
            ' list keep 0.
            If cBoxParamets.Items.Count > 0 Then
                cBoxParamets.SelectedIndex = 0
            End If

            Me.MinimizeBox = False
            Me.MaximizeBox = False


            ' Some codes, such as 9301 and 8102, appear only in this Select. They get a parameter
            ' index but no SetWindowPos call.
            Select Case Val(form6list)
                Case 401, 4701, 3801, 3901, 171, 6001, 6901, 6501, 4405, 7001, 7101, 7201, 7301, 7401, 7501, 7601, 7701, 7801, 7901, 1801, 5401
                    If cBoxParamets.Items.Count > 0 Then
                        cBoxParamets.SelectedIndex = 0
                    End If
                Case 402, 4702, 6004, 6904, 7004, 7104, 7204, 7304, 7404, 7504, 7604, 7704, 7804, 7904, 1804, 9301, 9302, 8102, 8407, 4807, 5404
                    If cBoxParamets.Items.Count > 0 Then

                        cBoxParamets.SelectedIndex = 1

                    End If
                Case 8903, 8904, 2003, 9001, 9103, 1201, 1202, 2801, 1301, 1302, 3802, 3902, 3803, 3903, 6006, 6012, 6007, 6008, 3701, 6906, _
                    6907, 9206, 9207, 7006, 7007, 7008, 7106, 7107, 7206, 7207, 7406, 7412, 7407, 7506, 7507, 7606, 7607, 7608, 7706, 7707, 7806, 7807, 8006, 8106, _
                    2206, 2207, 706, 3601, 3602, 3603, 3604, 5206, 5406
                    If cBoxParamets.Items.Count > 0 Then
                        cBoxParamets.SelectedIndex = 1
                    End If

                Case 6009, 6909, 7609, 7709, 4030, 4040
                    If cBoxParamets.Items.Count > 0 Then
                        cBoxParamets.SelectedIndex = 0
                    End If

                Case 7009, 7109, 7409, 7509, 4031, 4041

                    If cBoxParamets.Items.Count > 0 Then
                        cBoxParamets.SelectedIndex = 0
                    End If


            End Select
            Dim Sys_KeyString$


            Sys_KeyString$ = ""
            ' Only the direct children of GroupBoxes that sit directly on the form are hooked.
            ' Controls nested deeper, and controls placed directly on the form, are not hooked
            ' here.
            For Each c As Control In Me.Controls
                If (TypeOf c Is GroupBox) Then
                    For Each c1 As Control In c.Controls
                        AddHandler c1.KeyDown, AddressOf Form1_KeyDown
                    Next
                End If
            Next

        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), _
                       "", Err.Number, _
                    Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))

        End Try

    End Sub

End Class
