Partial Public Class Form93
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The screen's messages (the TASK '900' rows of its design table DesItmCard, in IndxNO
    ''' order, as the other screens load theirs) and the lists SAVEE requires: the item types
    ''' (ItmType 0 a stock item, 1 a service, as the stock and cost routines read it) and the cost
    ''' ways (ItmCostWay is the chosen index), and the point-of-sale groups for the first category
    ''' (DefCard FType '4702', as Form10 lists them), and the label designs that Print uses
    ''' (DsnLst type 'BRC', as Form84 lists them).
    ''' </summary>
    Private Sub Form93_Lists_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            MSGS93 = GFilListStrngForMsgs(DES_PATH & "\DesItmCard.MDB", " DesItmCard", "SELECT PIC , TASK  , DNum , ObjNotes FROM DesItmCard WHERE TASK= '900' ORDER BY IndxNO ASC", "PIC", "ObjNotes")
            CmbType.Items.Clear()
            CmbCostWay.Items.Clear()
            If LANG = 0 Then
                CmbType.Items.AddRange(New Object() {"صنف مخزني", "صنف خدمي"})
                CmbCostWay.Items.AddRange(New Object() {"متوسط سعر الشراء", "اخر سعر شراء"})
            Else
                CmbType.Items.AddRange(New Object() {"Stock item", "Service item"})
                CmbCostWay.Items.AddRange(New Object() {"Average purchase price", "Last purchase price"})
            End If
            FILL_cmbbox01("", "Select * From DefCard" & Brn_NO & " Where FType = '4702' Order By ID", If(LANG = 1, "Address", "Name"), CmbCategory1)
            GFILL_cmbbox(DATA_PATH & "\DsnLst.mdb", "Select * from DsnLst Where DesType = 'BRC' order by DesNum ASC ", "DesName", CmbBrcList)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
