Partial Public Class Form92
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the car lists of the first page, whose choices filter the cars report (DefCars of the
    ''' branch): the kinds, models, makers, colours, ownership and registration kinds the stored
    ''' cars use, each once.
    ''' </summary>
    Private Sub FILL_LIST()
        Dim Lists() As ComboBox = {CmbCarType, CmbCarModel, CmbCarFactory, CmbcarColor, CmbOwnerType, CmbRegType}
        Dim Fields() As String = {"CarType", "CarModel", "CarFactory", "CarColor", "OwnerType", "RegType"}
        For I As Integer = 0 To Lists.Length - 1
            Try
                FILL_cmbbox01("", "SELECT DISTINCT " & Fields(I) & " FROM DefCars" & Trim(Brn_NO) & " WHERE " & Fields(I) & " <> '' ORDER BY " & Fields(I), Fields(I), Lists(I))
            Catch ex As Exception
                Dim st As New StackTrace(ex, True)
                ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            End Try
        Next
    End Sub

End Class
