Imports System.Data.OleDb

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A click on the form itself drops the selection: no control is marked for moving and
    ''' resizing and Txt2 no longer names one. The delete buttons call it after taking a control
    ''' off the page.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseDown
        Try
            If worker IsNot Nothing Then worker.deselectAll()
            Txt2.Text = ""
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Places one data field (kind "01", found by its caption LblA) on the page GRB1 as a box
    ''' with the position, colours and font stored in its design row, named by its ObjName so
    ''' SaveDes writes it back. EventCase 0 (chosen from a list) also takes it out of that list,
    ''' as Insert_Object02 and 03 do; InsertAll passes 1.
    ''' </summary>
    Private Sub Insert_Object(ByVal DgvAll As DataGridView, ByVal FName As String, ByVal EventCase As Integer, ByVal DbName As String, ByVal TblName As String)
        Dim TabStyle As System.Drawing.FontStyle = System.Drawing.FontStyle.Regular
        Dim TabFType As String = "Times New Roman"
        Dim TabFsize As Single = 10
        Try
            Dim Conn As New OleDbConnection(Module1.SqlProviderStr)
            Dim da As New OleDbDataAdapter("SELECT LblA , pleft , ptop , pwidth , pheight , BColor , fontname , FontSize , FontColor , FontStyle , FontTAlighn , ObjName FROM " & TblName & " WHERE skind = '01' And LblA = ? ", Conn)
            da.SelectCommand.Parameters.AddWithValue("?", FName)
            Dim Dt As New DataTable("CustTbl")
            da.Fill(Dt)
            da.Dispose() : Conn.Close()
            If Dt.Rows.Count = 0 Then Exit Sub
            Dim R As DataRow = Dt.Rows(0)
            Dim Fld As New TextBox()
            Fld.Text = FName
            If Trim(R.Item("ObjName").ToString) <> "" Then Fld.Name = Trim(R.Item("ObjName").ToString)
            If Trim(R.Item("Pleft").ToString) <> "" Then Fld.Left = R.Item("Pleft")
            If Trim(R.Item("Ptop").ToString) <> "" Then Fld.Top = R.Item("Ptop")
            If Val(R.Item("PWidth").ToString) > 0 Then Fld.Width = R.Item("PWidth")
            If Val(R.Item("Pheight").ToString) > 0 Then Fld.Height = R.Item("Pheight")
            If Val(R.Item("BColor").ToString) <> 0 Then Fld.BackColor = Drawing.Color.FromArgb(R.Item("BColor"))
            If Trim(R.Item("FontName").ToString) <> "" Then TabFType = R.Item("FontName").ToString()
            If Trim(R.Item("Fontstyle").ToString) <> "" Then TabStyle = CInt(R.Item("Fontstyle"))
            If Val(R.Item("Fontsize").ToString) > 0 Then TabFsize = R.Item("Fontsize")
            Fld.Font = New Font(TabFType, TabFsize, TabStyle)
            If Trim(R.Item("FontTAlighn").ToString) <> "" Then Fld.TextAlign = Val(R.Item("FontTAlighn"))
            If Trim(R.Item("FontColor").ToString) <> "" Then Fld.ForeColor = Drawing.Color.FromArgb(R.Item("FontColor"))
            Fld.BorderStyle = BorderStyle.FixedSingle
            Fld.Multiline = True
            GRB1.Controls.Add(Fld)
            Fld.BringToFront()
            worker.boundControls.Add(New controlHandler.boundControl(GRB1, Fld))
            worker.bindControls()
            If EventCase = 0 And DgvAll.CurrentRow IsNot Nothing Then DgvAll.Rows.RemoveAt(DgvAll.CurrentRow.Index)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Puts every element the design shows (SDis on) on the page: InsertAll over the field list.
    ''' </summary>
    Private Sub Insert_All_Object(ByVal DbName As String, ByVal TblName As String)
        InsertAll(DGV1, DbName, TblName)
    End Sub

    ''' <summary>
    ''' Lists the data fields (kind "01") of the design table that are not on the page yet
    ''' (SDis off): fields whose ObjName has "2" as fourth character go to DGV2, the rest to DGV1,
    ''' the lists the delete button returns them to.
    ''' </summary>
    Private Sub Load_Des_Tble(ByVal TFile As String, ByVal TTbl As String)
        Try
            DGV1.Rows.Clear()
            DGV2.Rows.Clear()
            Dim Conn As New OleDbConnection(Module1.SqlProviderStr)
            Dim da As New OleDbDataAdapter("SELECT LblA , ObjName FROM " & TTbl & " WHERE skind = '01' And SDis = 0 ORDER BY DNum", Conn)
            Dim Dt As New DataTable("CustTbl")
            da.Fill(Dt)
            da.Dispose() : Conn.Close()
            For I As Integer = 0 To Dt.Rows.Count - 1
                If Trim(Dt.Rows(I).Item("LblA").ToString) = "" Then Continue For
                If Mid(Trim(Dt.Rows(I).Item("ObjName").ToString), 4, 1) = "2" Then
                    DGV2.Rows.Add(Dt.Rows(I).Item("LblA").ToString)
                Else
                    DGV1.Rows.Add(Dt.Rows(I).Item("LblA").ToString)
                End If
            Next
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
