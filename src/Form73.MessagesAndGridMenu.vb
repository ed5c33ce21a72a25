Imports System.Data.OleDb

Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads this screen's messages: the TASK '900' rows of its design table DesDelvVou, in IndxNO
    ''' order, so item n is the n-th message in the user's language.
    ''' </summary>
    Private Sub msges()
        Try
            MSGS73 = GFilListStrngForMsgs(DES_PATH & "\DesDelvVou.MDB", " DesDelvVou", "SELECT PIC , TASK  , DNum , ObjNotes FROM DesDelvVou WHERE TASK= '900' ORDER BY IndxNO ASC", "PIC", "ObjNotes")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Names and marks the grid's column menu (HideUnhideMenu) and the pop-up menu from the
    ''' design table DesDelvVou (G_PrepareDGVPopMenu); Inte_Lang 0 also takes the Arabic captions.
    ''' </summary>
    Private Sub PrepareDGVPopMenu(ByVal Inte_Lang As Byte)
        Try
            G_PrepareDGVPopMenu(DES_PATH, "", "DesDelvVou", HideUnhideMenu, ImageList1, Inte_Lang, PopUpMenu)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the cell editor over the current cell of DGV1 (double-click, or the keys that move
    ''' to a new cell): C1 holding the cell's value, or CmbCurrency for the currency column.
    ''' </summary>
    Private Sub mouse_Dclick_dgv1()
        Try
            If DGV1.CurrentCell Is Nothing Then Exit Sub
            If DGV1.ReadOnly = True Or DGV1.CurrentCell.ReadOnly = True Then Exit Sub
            Dim Ed As Control = C1
            ' Column 11 is the currency: it is chosen from CmbCurrency, every other cell is typed
            ' into C1 (C1_KeyUp writes it back and looks the value up).
            If DGV1.CurrentCell.ColumnIndex = 11 Then Ed = CmbCurrency
            Dim rec As Rectangle = DGV1.GetCellDisplayRectangle(DGV1.CurrentCell.ColumnIndex, DGV1.CurrentCell.RowIndex, False)
            Ed.Location = Ed.Parent.PointToClient(DGV1.PointToScreen(rec.Location))
            Ed.Width = rec.Width
            Ed.Height = rec.Height
            If Ed Is C1 Then
                C1.Text = Convert.ToString(DGV1.CurrentCell.Value)
                C1.SelectionStart = 0
                C1.SelectionLength = Len(C1.Text)
            Else
                Ed.Text = Convert.ToString(DGV1.CurrentCell.Value)
            End If
            Ed.Enabled = True
            Ed.Visible = True
            Ed.BringToFront()
            Ed.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
