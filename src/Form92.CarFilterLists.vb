Imports System.Data.OleDb

Partial Public Class Form92
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the car lists of the first page, whose choices filter the cars report (DefCars of the
    ''' branch): the kinds, models, makers, colours, ownership and registration kinds the stored
    ''' cars use, each once, in order.
    ''' </summary>
    Private Sub FILL_LIST()
        Try
            Dim da As New OleDbDataAdapter("SELECT * FROM DefCars" & Trim(Brn_NO), New OleDbConnection(SqlProviderStr))
            Dim dt As New DataTable("CarsTbl")
            da.Fill(dt)
            da.Dispose()
            Dim Lists() As ComboBox = {CmbCarType, CmbCarModel, CmbCarFactory, CmbcarColor, CmbOwnerType, CmbRegType}
            Dim Fields() As String = {"CarType", "CarModel", "CarFactory", "CarColor", "OwnerType", "RegType"}
            For I As Integer = 0 To Lists.Length - 1
                Lists(I).Items.Clear()
                If Not dt.Columns.Contains(Fields(I)) Then Continue For
                Dim Vals As New List(Of String)
                For Each R As DataRow In dt.Rows
                    Dim V As String = Trim(R.Item(Fields(I)).ToString)
                    If V <> "" And Not Vals.Contains(V) Then Vals.Add(V)
                Next
                Vals.Sort()
                Lists(I).Items.AddRange(Vals.ToArray())
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
