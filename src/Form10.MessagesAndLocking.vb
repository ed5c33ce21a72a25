Imports System.Data.OleDb

Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads this screen's messages: the TASK '900' rows of its design table DesSalPOS, in IndxNO
    ''' order, so item n is the n-th message in the user's language.
    ''' </summary>
    Private Sub msges()
        Try
            MSGS10 = GFilListStrngForMsgs(DES_PATH & "\DesSalPOS.MDB", " DesSalPOS", "SELECT PIC , TASK  , DNum , ObjNotes FROM DesSalPOS WHERE TASK= '900' ORDER BY IndxNO ASC", "PIC", "ObjNotes")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Names and marks the grid's column menu (HideUnhideMenu) and the pop-up menu from the
    ''' design table DesSalPOS (G_PrepareDGVPopMenu); Inte_Lang 0 also takes the Arabic captions.
    ''' </summary>
    Private Sub PrepareDGVPopMenu(ByVal Inte_Lang As Byte)
        Try
            G_PrepareDGVPopMenu(DES_PATH, "", "DesSalPOS", HideUnhideMenu, ImageList1, Inte_Lang, PopUpMenu)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Read-only view of a stored sale: number, list, grid and cost cannot be changed.
    ''' </summary>
    Private Sub LOCK_OBJECTS()
        Try
            If TXTNO.ReadOnly = False Then TXTNO.ReadOnly = True
            If CombNo.Enabled = True Then CombNo.Enabled = False
            If DGV1.Enabled = True Then DGV1.Enabled = False
            TxtInvCost.ReadOnly = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The invoice discount: CmbDiscType 0 takes TxtDiscVar as a percentage of the amount before
    ''' discount, 1 as an amount. The net total is that amount less the discount.
    ''' </summary>
    Private Sub CalcDiscountAmount()
        Try
            If Trim(TxtDiscVar.Text) = "" Then TxtDiscVar.Text = 0.0
            If Trim(LblAmontBDisc.Text) = "" Then LblAmontBDisc.Text = 0.0
            If CmbDiscType.SelectedIndex = 0 Then
                TxtDiscNet.Text = FormatNumber(LblAmontBDisc.Text * TxtDiscVar.Text / 100, DECIMAL_NO)
            ElseIf CmbDiscType.SelectedIndex = 1 Then
                TxtDiscNet.Text = FormatNumber(TxtDiscVar.Text, DECIMAL_NO)
            End If
            TxtAmntTot.Text = FormatNumber(LblAmontBDisc.Text - TxtDiscNet.Text, DECIMAL_NO)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
