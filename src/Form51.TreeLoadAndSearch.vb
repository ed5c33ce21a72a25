' Loads the current branch's archive tree into TrV1 one level at a time, driving the parent form's
' progress bar, then selects the first node and sets the captions and search options for the
' current language. NodSearch walks the flattened node list from a start index, forward or
' backward, and records the first match in EndSearchIndex; the search box restarts it from the
' top, while the up and down buttons continue from that index. BtnRoot begins entering a new
' top-level account and is blocked while STAT is 1. DESIGN_PROPERTIES applies per-control layout
' rows from the DesArch table. Every method with a body reports exceptions through ERROR_CODE in
' the same way.
Imports ADODB
Imports System.Data.OleDb

Imports MoveResizeControl

Partial Public Class Form51
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing this form always returns to the home page.
    ''' </summary>
    Private Sub Ftree_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

            HomePageShow()
       
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Ftree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The message list must be filled before any handler reads MSGS_FTRE by index, as
            ' BtnRoot does with entry 17.
            msges()

            GForm_DESIGN05("DesArch", "DesArch", Me, 1)

            Me.Refresh()
            INT_DESIGN()
            MDIParent1.TPrg1.Minimum = 0
            ' The bar's maximum is the number of tree levels, so it advances one step per level
            ' loaded. With zero levels it stays hidden and the loop below does not run.
            MDIParent1.TPrg1.Maximum = Get_MaxLevel("Archives" & Brn_NO, "Archives" & Brn_NO)
            MDIParent1.TPrg1.Value = 0
            MDIParent1.TPrg1.Visible = MDIParent1.TPrg1.Maximum > 0

            ' Levels are loaded in ascending order, one G_loadtree1 call each, so a level's nodes
            ' are added after those of every lower level.
            For I = 1 To Get_MaxLevel("Archives" & Brn_NO, "Archives" & Brn_NO)

                G_loadtree1(I, TrV1, "Archives" & Brn_NO, "Archives" & Brn_NO, Brn_NO)

                MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Value + 1
                ' With a maximum of 3, the bar hides right after the third level is loaded.
                If MDIParent1.TPrg1.Value >= MDIParent1.TPrg1.Maximum Then

                    MDIParent1.TPrg1.Visible = False
                End If
            Next


            ' On an empty tree nothing is selected, NODE_DATA is not called and the access date
            ' stays blank.
            If TrV1.Nodes.Count > 0 Then
                TrV1.SelectedNode = TrV1.Nodes(0)
                NODE_DATA()

                TxtAccDate.Text = Now()

            End If


            ' KeyPreview lets the form receive key events before the focused control does.
            Me.KeyPreview = True

            If LANG = 0 Then
                Me.Text = "الارشيف الالكتروني"
            Else
                Me.Text = "Electronic Archive"
            End If

            windno(51) = 1

            worker = New controlHandler
            worker.bindControls()
            worker.deselectAll()

            ' The item order matters: NodSearch treats index 0 (account number) as a search on
            ' node Name and any other index as a search on node Text.
            If LANG = 0 Then
                CmbSelectCase.Items.Add("رقم الحساب")
                CmbSelectCase.Items.Add("اسم الحساب")
            ElseIf LANG = 1 Then
                CmbSelectCase.Items.Add("Acc. No.")
                CmbSelectCase.Items.Add("Acc. Name.")
            End If

            ' Searching defaults to the account number.
            CmbSelectCase.SelectedIndex = 0

            Me.TabCtrl1.TabPages.Remove(Me.TabPage3)

        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub



    ''' <summary>
    ''' Scans nodes from StartSearch toward the end (SStep 1) or toward index 0 (SStep -1) and
    ''' selects the first node whose trimmed key or text contains the trimmed search text. The test
    ''' is case-sensitive. With ten nodes and the last hit at 4, the down button scans 5 to 9 and
    ''' the up button scans 3 to 0. An out-of-range start, such as the count itself when going down
    ''' or -1 when going up, makes the loop run zero times. Without a match, the selection and
    ''' EndSearchIndex stay unchanged.
    ''' </summary>
    Private Sub NodSearch(StartSearch As Integer, SStep As Integer)
        Try
            ' Blank search text leaves both the selection and the saved position unchanged.
            If Trim(TxtSearch.Text) = "" Then Exit Sub
            Dim oNodes As List(Of TreeNode)
            oNodes = GetAllNodes()
            Dim oList As String = ""

            Dim EndI As Integer = oNodes.Count - 1

            If SStep = -1 Then
                EndI = 0
            End If

            For i = StartSearch To EndI Step SStep

                oList = oNodes(i).Text
                ' Account-number searches compare the node's Name key rather than its displayed
                ' text.
                If CmbSelectCase.SelectedIndex = 0 Then
                    oList = oNodes(i).Name

                End If

                If Trim(oList).Contains(Trim(TxtSearch.Text)) Then
                    TrV1.SelectedNode = oNodes(i)
                    ' The saved index is where the next up or down search continues from.
                    EndSearchIndex = i
                    Exit For
                End If
            Next

        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged

        Try

            ' Every edit to the search text restarts the search at the first node.
            NodSearch(0, 1)

        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub BUP_Click(sender As Object, e As EventArgs) Handles BUP.Click
        Try

            ' Continues toward the start of the list, beginning just before the last match.
            NodSearch(EndSearchIndex - 1, -1)

        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BDN_Click(sender As Object, e As EventArgs) Handles BDN.Click
        Try
            ' Continues toward the end of the list, beginning just after the last match.
            NodSearch(EndSearchIndex + 1, 1)
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' The body is empty, so the call from the load handler has no effect.
    ''' </summary>
    Private Sub INT_DESIGN()

    End Sub


    ''' <summary>
    ''' Reads the default font from the TASK '002' row: font name from HEADA and size from WIDTH,
    ''' falling back to Tahoma and 10. When no such row exists, only the name is reset and FONT_SIZE
    ''' keeps its previous value. Each control in CTR_COLL then takes its settings from the first
    ''' row whose FIELD equals the control's name. A blank column keeps the control's current value.
    ''' </summary>
    Private Sub DESIGN_PROPERTIES()
        Dim mycon As New OleDbConnection
        Try
            mycon = New OleDbConnection(SqlProviderStr)
            mycon.Open()

            Dim ad As New OleDbDataAdapter
            Dim ds As New DataTable
            ad = New OleDbDataAdapter("SELECT * FROM DesArch WHERE TASK = '002' ORDER BY TASK", mycon)
            ds = New DataTable("Cust25103bl")
            ad.Fill(ds)
            If ds.Rows.Count > 0 Then
                If Trim(ds.Rows(0).Item("HEADA").ToString) <> "" Then
                    FONT_NAME = ds.Rows(0).Item("HEADA").ToString
                Else
                    FONT_NAME = "Tahoma"
                End If

                If Trim(ds.Rows(0).Item("WIDTH").ToString) <> "" Then
                    FONT_SIZE = ds.Rows(0).Item("WIDTH")
                Else
                    FONT_SIZE = 10
                End If

            Else
                FONT_NAME = "Tahoma"
            End If
            ds.Clear()
            ad.Dispose()
            Dim p As Object

            For Each p In CTR_COLL
                ' OleDb binds "?" placeholders by position, so the "@FIELD" name given below does
                ' not affect matching.
                ad = New OleDbDataAdapter("SELECT * FROM DesArch WHERE FIELD = ? ORDER BY TASK", mycon)
                ad.SelectCommand.Parameters.AddWithValue("@FIELD", CStr(p.Name))
                ds = New DataTable("Cust25103bl")
                ad.Fill(ds)

                If ds.Rows.Count > 0 Then

                    ' p is late-bound, so properties are resolved at run time. A control without a
                    ' listed property, such as MaxLength, raises an error, and the catch ends the
                    ' loop for all remaining controls.
                    p.Font = New Font(FONT_NAME, FONT_SIZE, FontStyle.Regular)

                    If Trim(ds.Rows(0).Item("HEIGHT").ToString) <> "" Then
                        p.Height = ds.Rows(0).Item("HEIGHT")
                    End If
                    If p.Name = "MDIParent1.TPrg1" Then
                        MsgBox(p.Name)
                    End If
                    If Trim(ds.Rows(0).Item("WIDTH").ToString) <> "" Then
                        p.Width = ds.Rows(0).Item("WIDTH")
                    End If


                    If Trim(ds.Rows(0).Item("TOP").ToString) <> "" Then
                        p.Top = ds.Rows(0).Item("TOP")
                    End If

                    If Trim(ds.Rows(0).Item("BAKCOLOR").ToString) <> "" Then
                        ' The column holds a number that Val turns into a KnownColor value.
                        p.BackColor = Color.FromKnownColor(Val(ds.Rows(0).Item("BAKCOLOR")))
                    End If

                    If Trim(ds.Rows(0).Item("FORCOLOR").ToString) <> "" Then
                        p.ForeColor = Color.FromKnownColor(Val(ds.Rows(0).Item("FORCOLOR")))
                    End If

                    If Trim(ds.Rows(0).Item("SDIS").ToString) <> "" Then
                        ' Val gives 0 for False and any other number for True.
                        p.Visible = Val(ds.Rows(0).Item("SDIS"))
                    End If

                    If Trim(ds.Rows(0).Item("ENABLE").ToString) <> "" Then
                        p.Enabled = Val(ds.Rows(0).Item("ENABLE"))
                    End If

                    ' Caption, left position, direction, alignment and length limit are applied
                    ' only when LANG is 0.
                    If LANG = 0 Then
                        If Trim(ds.Rows(0).Item("HEADA").ToString) <> "" Then
                            p.Text = ds.Rows(0).Item("HEADA").ToString
                        End If
                        If Trim(ds.Rows(0).Item("LEFTA").ToString) <> "" Then
                            p.Left = ds.Rows(0).Item("LEFTA")
                        End If
                        If Trim(ds.Rows(0).Item("RTLA").ToString) <> "" Then
                            p.RightToLeft = ds.Rows(0).Item("RTLA")
                        End If
                        If Trim(ds.Rows(0).Item("TXTALIN").ToString) <> "" Then
                            p.TEXTALIGN = ds.Rows(0).Item("TXTALIN")
                        End If

                        If Trim(ds.Rows(0).Item("MAXLEN").ToString) <> "" Then
                            p.MaxLength = ds.Rows(0).Item("MAXLEN")
                        End If
                    End If
                Else
                End If

                ds.Clear()
                ad.Dispose()
            Next

            mycon.Close()

        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            ' The connection is closed on the failure path as well.
            mycon.Close()
            Exit Sub

        End Try
    End Sub


    Private Sub msges()
        Try
            MSGS_FTRE.Clear()
            ' Entries are ordered by IndexNO, so fixed indexes such as 17 in BtnRoot depend on
            ' that ordering in the TASK '900' rows.
            MSGS_FTRE = GFilListStrngForMsgs(DES_PATH & "\DesArch.MDB", " DesArch", "SELECT PIC , TASK  , DNum , ObjNotes FROM DesArch WHERE TASK= '900' ORDER BY IndexNO ASC", "PIC", "ObjNotes")
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnRoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRoot.Click
        Try
            ' STAT 1 means an entry is already in progress, so a second root cannot be started
            ' until it ends.
            If STAT = 1 Then

                MsgBox(MSGS_FTRE(17), MsgBoxStyle.Critical)
                Exit Sub
            End If

            Dim sqlconn As New OleDbConnection
            sqlconn = New OleDbConnection(SqlProviderStr)
            sqlconn.Open()
            Dim da As New OleDbDataAdapter
            Dim ds As New DataTable
            TrV1.Enabled = False
            Chkgeneral.Checked = True
            CLEARALL()

            ' The placeholder node, keyed "newacc", is found again by that key just below and
            ' shown in blue.
            TrV1.Nodes.Add("newacc", "حساب جديد")

            TrV1.Select()

            Nodes = TrV1.Nodes.Find("newacc", True)
            Nodes(0).ForeColor = Color.Blue
            TrV1.SelectedNode = Nodes(0)

            LEVLE.Text = 1

            Txtaccar.Text = ""

            ' STAT is set before the code lookup so that a repeated click is refused by the check
            ' above.
            STAT = 1
            If BtnSave.Enabled = False Then BtnSave.Enabled = True

            Txtaccno.Select()

            ' The proposed code is the last level-1 DSECONDRY code in ascending order plus one. If
            ' the last code is "007", Val gives 7 and the box shows "8" without padding, while an
            ' empty table gives "001".
            da = New OleDbDataAdapter("SELECT DCODE1 from Archives" & Brn_NO & " WHERE  Dlevel = 1 And DSECONDRY = 1 ORDER BY DCODE1 ASC ", sqlconn)
            ds = New DataTable("Cust5101bl")
            da.Fill(ds)
            If ds.Rows.Count > 0 Then
                Txtaccno.Text = Val(ds.Rows(ds.Rows.Count - 1).Item("DCODE1")) + 1
            Else
                Txtaccno.Text = "001"
            End If

            ds.Clear()
            da.Dispose()
            sqlconn.Close()
            UNLOCKED()

            If Val(LEVLE.Text) = 1 Then

            ElseIf Val(LEVLE.Text) >= 2 Then
                If Chkgeneral.Checked = True Then

                ElseIf Chkindivd.Checked = True Then
                End If
            End If
            LEVLE.Text = 1

            ' Only Save stays available while the new account is being entered.
            If BtnEdit.Enabled = True Then BtnEdit.Enabled = False
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
