' Shows a tree of account nodes in TrV1 and loads the record of the selected node from the
' branch's Archives table into the form's fields, photo and barcode. A click on BtnTree toggles
' the whole tree between expanded and collapsed through expnd_stat, then NODE_DATA clears every
' field with CLEARALL and refills it from the first matching row. The level label LEVLE carries
' state between methods: NODE_DATA and DETECT_LEVEL write it, and Chkindivd_Click reads it to
' decide whether to force the general checkbox. Nearly every method catches its own exceptions and
' passes the message, form title plus method name, error number and the tail of the stack trace to
' ERROR_CODE.
Imports Microsoft
Imports System
Imports System.Drawing.Printing
Imports System.Drawing.Color
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Windows
Imports System.Windows.Forms
Imports System.Math
Imports System.Security
Imports System.Collections.Generic
Imports Microsoft.Win32


Partial Public Class Form51
    Inherits System.Windows.Forms.Form

    ' Gets all the nodes in the treeview and returns the list of nodes.

    Protected Function GetAllNodes() As List(Of TreeNode)
        ' Walks every root of TrV1 and gathers nodes in depth-first pre-order. For roots A and E,
        ' where A has children B and C and B has child D, the list is A, B, D, C, E. If an
        ' exception is logged, the function returns Nothing rather than a partial list.
        Try
            ' Create an empty list to hold the result.
            Dim result As New List(Of TreeNode)()

            ' Add the TreeView's nodes and their descendants.
            For i As Integer = 0 To TrV1.Nodes.Count - 1
                ' The overload with two arguments appends into the same list, so all roots share
                ' one result.
                GetAllNodes(TrV1.Nodes.Item(i), result)
            Next

            ' Return the result.
            Return result
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Function

    ' Recursive routine to add a node and its descendants to result.

    Protected Sub GetAllNodes(ByVal subRoot As TreeNode, ByVal allNodes As List(Of TreeNode))
        ' Each node is added before its children, which gives the pre-order.
        Try
            ' Stop if there's no root node.
            If subRoot Is Nothing Then Return

            ' Add the node.
            allNodes.Add(subRoot)

            ' Recursively add its children.
            For i As Integer = 0 To subRoot.Nodes.Count - 1
                ' The recursion depth equals the depth of the tree.
                GetAllNodes(subRoot.Nodes.Item(i), allNodes)
            Next
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Toggle driven by expnd_stat: 0 expands all nodes and stores 1, and 1 collapses all nodes and
    ''' stores 0. Any other value does nothing.
    ''' </summary>
    Private Sub expand()
        Try
            If expnd_stat = 0 Then
                expand_all()
                expnd_stat = 1
            ElseIf expnd_stat = 1 Then
                disexpand_all()
                expnd_stat = 0
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub expand_all()
        Try
            Me.TrV1.ExpandAll()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ' Collapse all
    Private Sub disexpand_all()
        Try
            Me.TrV1.CollapseAll()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: PROCES_CAMCEL runs first, then the tree is toggled, then the selected node's
    ''' details are reloaded.
    ''' </summary>
    Private Sub BtnTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTree.Click
        Try
            PROCES_CAMCEL()
            expand()
            NODE_DATA()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Fills only the account name and number from the selected node. The parent fields are cleared
    ''' and left blank. With no selection, the property access throws and is logged.
    ''' </summary>
    Private Sub NODE_DATAPRIGINA()
        Try
            Txtaccno.Text = ""
            Txtaccar.Text = ""
            Txtparaccno.Text = ""
            Txtparaccname.Text = ""
            Txtaccar.Text = Me.TrV1.SelectedNode.Text
            Txtaccno.Text = Me.TrV1.SelectedNode.Name
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub


    ''' <summary>
    ''' Both objects are created up front so the Finally block can dispose them even if the
    ''' connection string or Open fails.
    ''' </summary>
    Private Sub NODE_DATA()
        Dim SqlConn As New System.Data.OleDb.OleDbConnection
        Dim SqlComm As New OleDbDataAdapter
        Try
            ' Clearing first matters because the later steps mostly write a field only when its
            ' column is non-empty, so values from the previously shown account would otherwise
            ' remain.
            CLEARALL()
            Dim CurrentNode As TreeNode = TrV1.SelectedNode
            ' With no selected node, only the account number is blanked and the method leaves; the
            ' Finally block still disposes both objects.
            If CurrentNode Is Nothing Then Txtaccno.Text = "" : Exit Sub

            Txtaccar.Text = Me.TrV1.SelectedNode.Text
            Txtaccno.Text = Me.TrV1.SelectedNode.Name
            Dim PARNODE As Integer = 0
            LEVLE.Text = ""

            SqlConn = New OleDb.OleDbConnection(SqlProviderStr)

            SqlConn.Open()

            ' The table name is built from Brn_NO, so each branch reads its own table. The "?"
            ' placeholder is positional in OleDb, so the parameter name added below is not used
            ' for matching.
            SqlComm = New OleDbDataAdapter("SELECT * from Archives" & Brn_NO & " WHERE DCODE1 = ? ", SqlConn)
            SqlComm.SelectCommand.Parameters.AddWithValue("DCODE1", Me.TrV1.SelectedNode.Name)

            Dim Dset As New DataTable

            Dim SqlCmd As New OleDbCommand
            Dset = New DataTable("Cust25107bl")
            SqlComm.Fill(Dset)


            ' Only the first row is used. When no row matches, the fields keep the cleared values
            ' except name and number, which come from the tree node.
            If Dset.Rows.Count > 0 Then

                ' DSECONDRY True marks the account as general, which hides the detail panel FLP2
                ' and the photo. False marks it as individual, which shows them.
                If Dset.Rows(0)("DSECONDRY") = True Then
                    Chkgeneral.Checked = True
                    Chkindivd.Checked = False
                ElseIf Dset.Rows(0)("DSECONDRY") = False Then
                    Chkindivd.Checked = True
                    Chkgeneral.Checked = False
                End If
                LEVLE.Text = Dset.Rows(0)("DLEVEL")


                If Chkgeneral.Checked = True Then
                    FLP2.Visible = False
                    Pic1.Visible = False
                ElseIf Chkindivd.Checked = True Then
                    FLP2.Visible = True
                    Pic1.Visible = True
                End If


                ' Level 1 accounts get no parent fields. At level 2 or deeper, the parent's number
                ' and name are taken from the tree node's parent, not from the database.
                If Dset.Rows(0)("DLEVEL") = 1 Then


                ElseIf Dset.Rows(0)("DLEVEL") >= 2 Then
                    Txtparaccno.Text = Me.TrV1.SelectedNode.Parent.Name
                    Txtparaccname.Text = Me.TrV1.SelectedNode.Parent.Text
                End If

                If Trim(Dset.Rows(0)("DName2").ToString()) <> "" Then
                    Txtaccen.Text = Trim(Dset.Rows(0)("DName2").ToString())
                End If
                If Trim(Dset.Rows(0)("DName").ToString()) <> "" Then
                    Txtaccar.Text = Trim(Dset.Rows(0)("DName").ToString())
                End If
                If Trim(Dset.Rows(0)("DADDRESS").ToString()) <> "" Then
                    TxtAdress1.Text = Trim(Dset.Rows(0)("DADDRESS").ToString())
                End If
                If Trim(Dset.Rows(0)("DADDRESS2").ToString()) <> "" Then
                    TxtAdress2.Text = Trim(Dset.Rows(0)("DADDRESS2").ToString())
                End If
                If Trim(Dset.Rows(0)("DPHONE").ToString()) <> "" Then
                    TxtTel.Text = Trim(Dset.Rows(0)("DPHONE").ToString())
                End If
                If Trim(Dset.Rows(0)("DPHONE2").ToString()) <> "" Then
                    TxtFax.Text = Trim(Dset.Rows(0)("DPHONE2").ToString())
                End If
                If Trim(Dset.Rows(0)("DTELX").ToString()) <> "" Then
                    TxtMobile.Text = Trim(Dset.Rows(0)("DTELX").ToString())
                End If
                If Trim(Dset.Rows(0)("DTELOTHER").ToString()) <> "" Then
                    TxtOther.Text = Trim(Dset.Rows(0)("DTELOTHER").ToString())
                End If
                If Trim(Dset.Rows(0)("DEMPLOYEE").ToString()) <> "" Then
                    TxtEmp.Text = Trim(Dset.Rows(0)("DEMPLOYEE").ToString())
                End If

                ' Unlike most fields, the sales combo and the value date are set explicitly on
                ' both branches. A missing date therefore replaces the current time that CLEARALL
                ' put there with an empty string.
                If Trim(Dset.Rows(0)("DSLAES").ToString()) <> "" Then
                    CombSales.Text = Trim(Dset.Rows(0)("DSLAES").ToString())
                Else
                    CombSales.Text = ""
                End If
                If Trim(Dset.Rows(0)("email").ToString()) <> "" Then
                    TxtEmail.Text = Trim(Dset.Rows(0)("email").ToString())
                End If
                If Trim(Dset.Rows(0)("DVALUEDATE").ToString()) <> "" Then
                    TxtAccDate.Text = FormatDateTime(Dset.Rows(0)("DVALUEDATE"), DateFormat.ShortDate)
                Else
                    TxtAccDate.Text = ""
                End If


                ' Val makes any non-zero number check the box, so "1" or "2" checks it and "0" or
                ' non-numeric text clears it.
                If Trim(Dset.Rows(0)("dstop").ToString()) <> "" Then
                    ChkAccStop.Checked = Not (Val(Dset.Rows(0)("dstop")) = 0)
                Else
                    ' The formatted zero string converts implicitly to False, so the box is left
                    ' unchecked.
                    ChkAccStop.Checked = FormatNumber(0, DECIMAL_NO)
                End If


                If Trim(Dset.Rows(0)("Accshow_Rem").ToString()) <> "" Then
                    ChkAccNotes.Checked = Not (Val(Dset.Rows(0)("Accshow_Rem")) = 0)
                Else
                    ChkAccNotes.Checked = FormatNumber(0, DECIMAL_NO)


                End If
                If Trim(Dset.Rows(0)("Acc_Rem").ToString()) <> "" Then
                    TxtAccNotes.Text = Trim(Dset.Rows(0)("Acc_Rem").ToString())
                End If
                If Trim(Dset.Rows(0)("DStop_Rem").ToString()) <> "" Then
                    TxtAccStop.Text = Trim(Dset.Rows(0)("DStop_Rem").ToString())
                End If

                ' Dir returns an empty string for a missing file, so the stored photo is loaded
                ' only when the path is non-empty and the file exists. Otherwise a placeholder
                ' from PHOTO_PATH is shown if that file exists.
                If Trim(Dset.Rows(0)("PhotoPath").ToString()) <> "" And Dir(Trim(Dset.Rows(0)("PhotoPath").ToString())) <> "" Then
                    Pic1.Image = Image.FromFile(Trim(Dset.Rows(0)("PhotoPath").ToString()))
                    LnkPhoto.Text = Trim(Dset.Rows(0)("PhotoPath").ToString())
                Else
                    If Dir(PHOTO_PATH & "\" & "PhotoNotAvailable.JpG") <> "" Then
                        Pic1.Image = Image.FromFile(PHOTO_PATH & "\" & "PhotoNotAvailable.JpG")
                    End If
                    LnkPhoto.Text = ""
                End If
            End If
            ' Resources are released before LOCKED runs. The Finally block disposes the adapter
            ' and connection again, and Dispose tolerates repeated calls.
            Dset.Clear()
            SqlComm.Dispose() : SqlConn.Close()

            LOCKED()
            ' The barcode is rendered from the final account number text with the "A" argument,
            ' and set as the background image. CLEARALL clears only the Image property, not the
            ' background.
            PicBarCode.BackgroundImage = Code128(Trim(Txtaccno.Text), "A")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        Finally
            SqlComm.Dispose() : SqlConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Has no Try block, so exceptions reach the caller. The picture is emptied first, so it stays
    ''' empty when no photo is found.
    ''' </summary>
    Private Sub ImportPhotos(ByVal PhotoName As String)

        Pic1.Image = Nothing
        Dim ItmBS As New BindingSource

        Dim dataadapter As OleDbDataAdapter
        Dim ds As DataSet
        Dim tables As DataTableCollection

        ' Create the connection
        Dim connection As New OleDbConnection
        ' Reads a Jet 4.0 MDB file per branch under DATA_PATH instead of using SqlProviderStr.
        connection.ConnectionString = "PROVIDER = MICROSOFT.JET.OLEDB.4.0 ; DATA SOURCE =" & DATA_PATH & "\Archives" & Brn_NO & ".MDB"
        ds = New DataSet
        tables = ds.Tables


        ' DSECONDRY = 0 limits the lookup to individual accounts, so general accounts never get a
        ' photo here.
        dataadapter = New OleDbDataAdapter(" Select * from Archives" & Brn_NO & " Where Dcode1 = ? And DSECONDRY = 0  ", connection)
        ' A Nothing name is replaced by an empty string, so the parameter always has a value.
        dataadapter.SelectCommand.Parameters.AddWithValue("Dcode1", If(PhotoName, ""))
        ' Fill opens the closed connection itself and closes it again afterwards.
        dataadapter.Fill(ds, "itms")

        If ds.Tables(0).Rows.Count > 0 Then
            If Trim(ds.Tables(0).Rows(0)("PhotoPath").ToString()) <> "" Then
                If Dir(Trim(ds.Tables(0).Rows(0)("PhotoPath").ToString())) <> "" Then

                    Pic1.Image = Image.FromFile(Trim(ds.Tables(0).Rows(0)("PhotoPath").ToString()))
                End If
            End If
        End If

        ds.Clear()

        dataadapter.Dispose()

        connection.Close()

    End Sub
    ''' <summary>
    ''' Sets LEVLE to 1 only when the stored level is 1. For any other level the label stays blank,
    ''' so Val(LEVLE.Text) gives 0 in Chkindivd_Click.
    ''' </summary>
    Private Sub DETECT_LEVEL()
        Dim SqlConn As New System.Data.OleDb.OleDbConnection
        Dim SqlComm As New OleDbDataAdapter
        Try
            Dim PARNODE As Integer = 0
            LEVLE.Text = ""

            SqlConn = New OleDb.OleDbConnection(SqlProviderStr)

            SqlConn.Open()

            Dim Dset As New DataTable

            SqlComm = New OleDbDataAdapter("SELECT DLEVEL from Archives" & Brn_NO & " WHERE DCODE1 = ? ", SqlConn)
            SqlComm.SelectCommand.Parameters.AddWithValue("DCODE1", Me.TrV1.SelectedNode.Name)

            Dset = New DataTable("Cust25108bl")
            SqlComm.Fill(Dset)

            If Dset.Rows.Count > 0 Then

                If Dset.Rows(0)("DLEVEL") = 1 Then
                    LEVLE.Text = 1
                End If
            Else
                ' When no row exists the method shows a message and exits early; the Finally block
                ' still disposes the adapter and connection.
                MsgBox("المستوي غير محدد")
                Exit Sub
            End If
            Dset.Clear()

            SqlComm.Dispose() : SqlConn.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        Finally
            SqlComm.Dispose() : SqlConn.Dispose()
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' At level 1 an attempt to choose individual is undone by re-checking general. Because a blank
    ''' LEVLE gives Val 0, no warning is shown when the level is unknown.
    ''' </summary>
    Private Sub Chkindivd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Val(LEVLE.Text) = 1 Then
                MsgBox(" حالة الحساب عام في المستوي الثاني", MsgBoxStyle.Critical, "رسالة تنبيه..Alert Message")
                Chkgeneral.Checked = True
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Resets every detail field. The value date gets the current time, and the two opening-balance
    ''' fields get zero formatted with DECIMAL_NO decimals, for example "0.00" when DECIMAL_NO is 2.
    ''' </summary>
    Private Sub CLEARALL()
        Try
            Txtaccar.Text = ""
            Txtaccen.Text = ""
            Txtparaccno.Text = ""
            Txtparaccname.Text = ""
            TxtAdress1.Text = ""
            TxtAdress2.Text = ""
            TxtTel.Text = ""
            TxtFax.Text = ""
            TxtMobile.Text = ""
            TxtOther.Text = ""
            TxtEmp.Text = ""
            TxtEmail.Text = ""
            CombSales.Text = ""
            TxtAccDate.Text = Now
            ChkAccStop.Checked = False
            ChkAccNotes.Checked = False
            TxtAccStop.Text = ""
            TxtAccNotes.Text = ""

            TxtOpBCr.Text = FormatNumber(0, DECIMAL_NO)
            TxtOpBDb.Text = FormatNumber(0, DECIMAL_NO)

            ' Image.FromFile keeps its source file open until the image is disposed. The old image
            ' is detached first and then disposed, so the picture box never holds a disposed
            ' image.
            Dim OldImage As Image = Pic1.Image
            Pic1.Image = Nothing
            If OldImage IsNot Nothing Then OldImage.Dispose()

            LnkPhoto.Text = ""
            PicBarCode.Image = Nothing

        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Shared handler for both checkboxes on both Click and CheckedChanged. General takes
    ''' precedence when both are checked, and when neither is checked the visibility is left as it
    ''' was. It repeats the visibility rule in NODE_DATA.
    ''' </summary>
    Private Sub Chkindivd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chkindivd.CheckedChanged, Chkindivd.Click, Chkgeneral.CheckedChanged, Chkgeneral.Click
        If Chkgeneral.Checked = True Then
            FLP2.Visible = False
            Pic1.Visible = False
        ElseIf Chkindivd.Checked = True Then
            FLP2.Visible = True
            Pic1.Visible = True
        End If

    End Sub

End Class
