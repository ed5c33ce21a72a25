' Applies the signed-in user's rights to the main MDI window's menus and to the buttons on FORMZ,
' and adds small helpers for locale text, the home page and log-style text files. RepValidty and
' RepValidty02 share one sequence: ListMenuItems rebuilds the shared MenStri list and disables
' every leaf menu item, DisablesAllBtns shuts location buttons, and then rows from UserValdty and
' DesDeskTop turn items back on. FndMnu reads MenStri, so ListMenuItems must run first. FndCtrl
' and Controls.Find search FORMZ. In RepValidty, FindAllChildren runs last and re-enables whole
' menus regardless of rights.
Imports System.IO
Imports System.Reflection
Imports System.Drawing.Printing
Imports MoveResizeControl
Partial Module Module1

#Region "Validity Method"
    ''' <summary>
    ''' Rebuilds menu state, reads the one UserValdty row for USERNO/USERNAME at the current
    ''' LOC_TYPE, and sets each mapped menu item and FORMZ control from that row. The rights row is
    ''' read first, and DesDeskTop is only queried when that row exists.
    ''' </summary>
    Public Sub RepValidty()

        ' ListMenuItems clears MenStri again itself, so this call only repeats that step. The next
        ' two calls set the all-disabled baseline before any right can enable an item.
        MenStri.Clear()
        ListMenuItems()
        ' DisablesAllBtns acts only when LOC_TYPE is "0". Every other location type keeps its
        ' buttons unchanged here.
        DisablesAllBtns(LOC_TYPE)
        MDIParent1.ControlTSM.Enabled = True

        Dim adoCon As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim MyDA As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        Dim DT As New DataTable

        ' Fill opens a closed connection and closes it again, so neither connection is opened
        ' explicitly.
        adoCon = New OleDb.OleDbConnection(SqlProviderStr)

        Dim adoCon0 As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim MyDA0 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        Dim DT0 As New DataTable

        adoCon0 = New OleDb.OleDbConnection(SqlProviderStr)

        ' "-1" selects the user-wide rights row, which is stored with ftype, code and bran all set
        ' to '0'.
        If Trim(LOC_TYPE) = "-1" Then 'User Validity

            ' OleDb matches ? placeholders by position and not by name, so the AddWithValue calls
            ' must stay in the same order as the ? marks in the SQL.
            MyDA0 = New OleDb.OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And UserName = ? And ftype = '0' And code =  '0' And bran = '0' ", adoCon0)
            MyDA0.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            MyDA0.SelectCommand.Parameters.AddWithValue("@UserName", Trim(USERNAME))

        Else

            ' A location rights row is keyed by location type, the number GetLocNo returns for
            ' that type, and the current Brn_NO.
            MyDA0 = New OleDb.OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And UserName = ? And ftype = ? And code =  ? And bran = ? ", adoCon0)
            MyDA0.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            MyDA0.SelectCommand.Parameters.AddWithValue("@UserName", Trim(USERNAME))
            MyDA0.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            MyDA0.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            MyDA0.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))

        End If

        DT0 = New DataTable("CustTbl")
        MyDA0.Fill(DT0)

        ' With no rights row, nothing is re-enabled. Only the baseline remains, plus ControlTSM,
        ' ExitTSM and the three menus that FindAllChildren enables below.
        If DT0.Rows.Count > 0 Then

            If Trim(LOC_TYPE) = "-1" Then 'Acc Component From User Validity
                ' DesDeskTop maps UI items to rights. For the user-wide case, CtrlVldtyNo holds
                ' the name of a UserValdty column, CtrlCase marks a menu item, and TDis with
                ' CtrlFLP marks a desktop control.
                MyDA = New OleDb.OleDbDataAdapter("SELECT * FROM DesDeskTop where CtrlVldtyNo <> '' And ( CtrlCase = 1 Or ( Tdis = 1 And CtrlFLP <> '' ))   ", adoCon)
                DT = New DataTable("CustTbl01")
                MyDA.Fill(DT)

                If DT.Rows.Count > 0 Then
                    Dim Ctrl As Control


                    For i = 0 To DT.Rows.Count - 1

                        ' Two-step lookup: if a DesDeskTop row has CtrlVldtyNo = "P", the value
                        ' read is DT0.Rows(0)("P"). A blank value there skips the row entirely.
                        ' Only the first UserValdty row is ever consulted.
                        If Trim(DT0.Rows(0)(DT.Rows(i)("CtrlVldtyNo").ToString()).ToString) <> "" Then

                            If DT.Rows(i)("CtrlCase") = True Then 'HasDropDownItems should be checked

                                Dim mnu As ToolStripMenuItem = FndMnu(DT.Rows(i)("mnuName").ToString)
                                If mnu IsNot Nothing Then

                                ' The column value converts implicitly to Boolean. A value that
                                ' cannot convert raises InvalidCastException, because RepValidty
                                ' has no handler.
                                mnu.Enabled = DT0.Rows(0)(DT.Rows(i)("CtrlVldtyNo").ToString())

                                ' Captions switch with LANG: 0 uses TIconTitle and 1 uses
                                ' TIconTitleEn. A blank title, or any other LANG value, keeps the
                                ' existing menu text.
                                If LANG = 0 Then
                                    If Trim(DT.Rows(i)("TIconTitle").ToString) <> "" Then
                                        mnu.Text = Trim(DT.Rows(i)("TIconTitle").ToString)
                                    End If
                                ElseIf LANG = 1 Then
                                    If Trim(DT.Rows(i)("TIconTitleEn").ToString) <> "" Then
                                        mnu.Text = Trim(DT.Rows(i)("TIconTitleEn").ToString)
                                    End If
                                End If
                                End If
                            End If

                            ' This check is separate from the menu check above, so one DesDeskTop
                            ' row can set both a menu item and a desktop control.
                            If DT.Rows(i)("TDis") = True And Trim(DT.Rows(i)("CtrlFLP").ToString) <> "" Then
                                ' Desktop controls are named with a location prefix followed by
                                ' TIconTitle: "1" here, and "0", "4" or "5" in the branches below.
                                ' A name with no match returns Nothing and is skipped.
                                Ctrl = FndCtrl("1" & DT.Rows(i)("TIconTitle").ToString)

                                If Ctrl IsNot Nothing Then
                                    Ctrl.Enabled = DT0.Rows(0)(DT.Rows(i)("CtrlVldtyNo").ToString())
                                End If
                            End If


                        End If


                    Next
                End If

                MyDA.Dispose()
                DT.Clear()

            ElseIf Trim(LOC_TYPE) = "0" Then ' Acc From Customertbl

                ' Same scheme as the user branch, but using the Acc* columns for location type
                ' "0".
                MyDA = New OleDb.OleDbDataAdapter("SELECT * FROM DesDeskTop where AccVldtyNo <> '' And ( AccCase = 1 Or ( Tdis = 1 And AccFLP <> '' ))   ", adoCon)
                DT = New DataTable("CustTbl01")
                MyDA.Fill(DT)

                If DT.Rows.Count > 0 Then

                    For i = 0 To DT.Rows.Count - 1


                        If Trim(DT0.Rows(0)(DT.Rows(i)("AccVldtyNo").ToString()).ToString) <> "" Then

                            ' The flag is compared with -1. A Boolean True converts to -1 in
                            ' Visual Basic, so a True flag takes this path.
                            If DT.Rows(i)("AccCase") = -1 Then 'HasDropDownItems should be checked

                                Dim mnu As ToolStripMenuItem = FndMnu(DT.Rows(i)("mnuName").ToString)
                                If mnu IsNot Nothing Then

                                mnu.Enabled = DT0.Rows(0)(DT.Rows(i)("AccVldtyNo").ToString())


                                If LANG = 0 Then
                                    If Trim(DT.Rows(i)("TIconTitle").ToString) <> "" Then
                                        mnu.Text = Trim(DT.Rows(i)("TIconTitle").ToString)
                                    End If
                                ElseIf LANG = 1 Then
                                    If Trim(DT.Rows(i)("TIconTitleEn").ToString) <> "" Then
                                        mnu.Text = Trim(DT.Rows(i)("TIconTitleEn").ToString)
                                    End If
                                End If
                                End If
                            End If

                            If DT.Rows(i)("TDis") = -1 And Trim(DT.Rows(i)("AccFLP").ToString) <> "" Then
                                ' Prefix "0", so the control FORMZ must hold is named "0" followed
                                ' by TIconTitle.
                                Dim Ctrl As Control = FndCtrl("0" & DT.Rows(i)("TIconTitle").ToString)

                                If Ctrl IsNot Nothing Then
                                    Ctrl.Enabled = DT0.Rows(0)(DT.Rows(i)("AccVldtyNo").ToString())
                                End If
                            End If


                        End If


                    Next
                End If

                MyDA.Dispose()
                DT.Clear()
            ElseIf Trim(LOC_TYPE) = "4" Then 'Warehous From Customertbl

                ' Warehouse locations (type "4") use the Wareh* columns and control prefix "4".
                MyDA = New OleDb.OleDbDataAdapter("SELECT * FROM DesDeskTop where WarehVldtyNo <> '' And ( WarehCase = 1 Or ( Tdis = 1 And WarehFLP <> '' ))   ", adoCon)
                DT = New DataTable("CustTbl01")
                MyDA.Fill(DT)

                If DT.Rows.Count > 0 Then

                    For i = 0 To DT.Rows.Count - 1

                        If Trim(DT0.Rows(0)(DT.Rows(i)("WarehVldtyNo").ToString()).ToString) <> "" Then

                            If DT.Rows(i)("WarehCase") = -1 Then 'HasDropDownItems should be checked

                                Dim mnu As ToolStripMenuItem = FndMnu(DT.Rows(i)("mnuName").ToString)
                                If mnu IsNot Nothing Then

                                mnu.Enabled = DT0.Rows(0)(DT.Rows(i)("WarehVldtyNo").ToString())

                                If LANG = 0 Then
                                    If Trim(DT.Rows(i)("TIconTitle").ToString) <> "" Then
                                        mnu.Text = Trim(DT.Rows(i)("TIconTitle").ToString)
                                    End If
                                ElseIf LANG = 1 Then
                                    If Trim(DT.Rows(i)("TIconTitleEn").ToString) <> "" Then
                                        mnu.Text = Trim(DT.Rows(i)("TIconTitleEn").ToString)
                                    End If
                                End If
                                End If
                            End If

                            If DT.Rows(i)("TDis") = -1 And Trim(DT.Rows(i)("WarehFLP").ToString) <> "" Then
                                Dim Ctrl As Control = FndCtrl("4" & DT.Rows(i)("TIconTitle").ToString)

                                If Ctrl IsNot Nothing Then
                                    Ctrl.Enabled = DT0.Rows(0)(DT.Rows(i)("WarehVldtyNo").ToString())
                                End If
                            End If


                        End If


                    Next
                End If
                MyDA.Dispose()
                DT.Clear()
            ElseIf Trim(LOC_TYPE) = "5" Then 'Branch From Customertbl

                ' Type "5" uses the Showr* columns and control prefix "5".
                MyDA = New OleDb.OleDbDataAdapter("SELECT * FROM DesDeskTop where ShowrVldtyNo <> '' And ( ShowrCase = 1 Or ( Tdis = 1 And ShowrFLP <> '' ))   ", adoCon)
                DT = New DataTable("CustTbl01")
                MyDA.Fill(DT)

                If DT.Rows.Count > 0 Then

                    For i = 0 To DT.Rows.Count - 1

                        If Trim(DT0.Rows(0)(DT.Rows(i)("ShowrVldtyNo").ToString()).ToString) <> "" Then

                            If DT.Rows(i)("ShowrCase") = -1 Then 'HasDropDownItems should be checked

                                Dim mnu As ToolStripMenuItem = FndMnu(DT.Rows(i)("mnuName").ToString)
                                If mnu IsNot Nothing Then

                                mnu.Enabled = DT0.Rows(0)(DT.Rows(i)("ShowrVldtyNo").ToString())

                                If LANG = 0 Then
                                    If Trim(DT.Rows(i)("TIconTitle").ToString) <> "" Then
                                        mnu.Text = Trim(DT.Rows(i)("TIconTitle").ToString)
                                    End If
                                ElseIf LANG = 1 Then
                                    If Trim(DT.Rows(i)("TIconTitleEn").ToString) <> "" Then
                                        mnu.Text = Trim(DT.Rows(i)("TIconTitleEn").ToString)
                                    End If
                                End If
                                End If
                            End If

                            If DT.Rows(i)("TDis") = -1 And Trim(DT.Rows(i)("ShowrFLP").ToString) <> "" Then
                                Dim Ctrl As Control = FndCtrl("5" & DT.Rows(i)("TIconTitle").ToString)

                                If Ctrl IsNot Nothing Then
                                    Ctrl.Enabled = DT0.Rows(0)(DT.Rows(i)("ShowrVldtyNo").ToString())
                                End If

                            End If


                        End If


                    Next
                End If

                MyDA.Dispose()
                DT.Clear()
            End If


        End If

        ' Fill already closed the connections, so these Close calls only confirm that state.
        DT0.Clear()

        MyDA0.Dispose()

        adoCon0.Close()
        adoCon.Close()

        ' These calls must stay after the rights loop. They enable every menu item under the three
        ' menus, overriding any right applied to those items above.
        FindAllChildren(MDIParent1.BrnchsTSM)
        FindAllChildren(MDIParent1.StocksTSM)
        FindAllChildren(MDIParent1.MaintTSM)
    End Sub

    ''' <summary>
    ''' Finds an MDI child named "Form3" by case-insensitive name, then asks the open Form3 to
    ''' reload its tree. If none is open, nothing happens.
    ''' </summary>
    Public Sub ReloadAccForm3Tree()

        For Each f As Form In MDIParent1.MdiChildren
            If Trim(f.Name).ToLower() = "Form3".ToLower Then
                Dim frm3 As Form3

                ' The instance is fetched from Application.OpenForms by its exact name, not from
                ' the loop variable, and cast to Form3 so that ReLoadTree can be called.
                frm3 = CType(Application.OpenForms.Item("Form3"), Form3)

                frm3.ReLoadTree()

                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Recursively enables every menu item below StartingContainer, at any depth.
    ''' </summary>
    Public Sub FindAllChildren(ByVal StartingContainer As ToolStripMenuItem)

        For Each Ctrl As ToolStripMenuItem In StartingContainer.DropDownItems

            If Ctrl.GetType Is GetType(ToolStripMenuItem) Then
                Ctrl.Enabled = True
            End If
            If Ctrl.DropDownItems.Count > 0 Then
                ' This control has child controls so lets check all of them
                ' by recursively calling FindAllChildren():
                FindAllChildren(Ctrl)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Variant of RepValidty that matches rights by UserNo only, and picks DesDeskTop rows by fixed
    ''' FLP container names and a single ValdityNo column. It handles location types "-1", "0" and
    ''' "4"; any other type applies no rights. It does not re-enable ControlTSM or the three menus
    ''' that RepValidty enables.
    ''' </summary>
    Public Sub RepValidty02()
        Try
            MenStri.Clear()
            ListMenuItems()
            DisablesAllBtns(LOC_TYPE)

            Dim adoCon As OleDb.OleDbConnection = New OleDb.OleDbConnection
            Dim MyDA As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            Dim DT As New DataTable

            adoCon = New OleDb.OleDbConnection(SqlProviderStr)

            Dim adoCon0 As OleDb.OleDbConnection = New OleDb.OleDbConnection
            Dim MyDA0 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            Dim DT0 As New DataTable

            adoCon0 = New OleDb.OleDbConnection(SqlProviderStr)

            If Trim(LOC_TYPE) = "-1" Then 'User Validity

                ' Unlike RepValidty, UserName is not part of the filter. Any row for this UserNo
                ' at the user-wide key qualifies, and the first one is used.
                MyDA0 = New OleDb.OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = '0' And code =  '0' And bran = '0' ", adoCon0)
                MyDA0.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))

            Else

                MyDA0 = New OleDb.OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code =  ? And bran = ? ", adoCon0)
                MyDA0.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
                MyDA0.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
                MyDA0.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
                MyDA0.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))

            End If


            DT0 = New DataTable("CustTbl")
            MyDA0.Fill(DT0)

            If DT0.Rows.Count > 0 Then

                If Trim(LOC_TYPE) = "-1" Then 'User Validity


                    ' User-wide items are those whose containers are FLP1, FLP2 and FLP3.
                    MyDA = New OleDb.OleDbDataAdapter("SELECT * FROM DesDeskTop where (ContainerName = 'FLP1' or ContainerName = 'FLP2' or ContainerName = 'FLP3' )  And ValdityNo <> '' And Tdis = 1  ", adoCon)

                    DT = New DataTable("CustTbl01")
                    MyDA.Fill(DT)

                    If DT.Rows.Count > 0 Then
                        Dim Ctrl As Control
                        Dim mnu As ToolStripMenuItem


                        For i = 0 To DT.Rows.Count - 1
                            If Trim(DT0.Rows(0)(DT.Rows(i)("ValdityNo").ToString()).ToString) <> "" Then
                                ' FndMnu returns Nothing for an unknown name, and the next line
                                ' then raises NullReferenceException, which the Catch below
                                ' reports.
                                mnu = FndMnu(DT.Rows(i)("mnuName").ToString)

                                mnu.Enabled = DT0.Rows(0)(DT.Rows(i)("ValdityNo").ToString())

                                ' Controls.Find searches FORMZ at every depth for the exact
                                ' TIconTitle, with no prefix. If nothing matches, index 0 raises
                                ' IndexOutOfRangeException, and the remaining rows are not
                                ' processed.
                                Ctrl = FORMZ.Controls.Find(DT.Rows(i)("TIconTitle").ToString, True)(0)

                                Ctrl.Enabled = DT0.Rows(0)(DT.Rows(i)("ValdityNo").ToString())

                            End If


                        Next
                    End If

                    MyDA.Dispose()
                    DT.Clear()

                ElseIf Trim(LOC_TYPE) = "0" Then 'Acc Component From User Validity

                    ' Location type "0" uses containers FLP6, FLP7 and FLP8, the same panels
                    ' DisablesAllBtns clears.
                    MyDA = New OleDb.OleDbDataAdapter("SELECT * FROM DesDeskTop where (ContainerName = 'FLP8' or ContainerName = 'FLP7' or ContainerName = 'FLP6' )  And ValdityNo <> '' And Tdis = 1  ", adoCon)

                    DT = New DataTable("CustTbl01")
                    MyDA.Fill(DT)

                    If DT.Rows.Count > 0 Then
                        Dim Ctrl As Control
                        Dim mnu As ToolStripMenuItem


                        For i = 0 To DT.Rows.Count - 1
                            If Trim(DT0.Rows(0)(DT.Rows(i)("ValdityNo").ToString()).ToString) <> "" Then
                                mnu = FndMnu(DT.Rows(i)("mnuName").ToString)

                                mnu.Enabled = DT0.Rows(0)(DT.Rows(i)("ValdityNo").ToString())

                                Ctrl = FORMZ.Controls.Find(DT.Rows(i)("TIconTitle").ToString, True)(0)

                                Ctrl.Enabled = DT0.Rows(0)(DT.Rows(i)("ValdityNo").ToString())

                            End If


                        Next
                    End If

                    MyDA.Dispose()
                    DT.Clear()

                ElseIf Trim(LOC_TYPE) = "4" Then 'Warehous From Customertbl

                    ' Warehouse type "4" uses containers FLP12, FLP13 and FLP14.
                    MyDA = New OleDb.OleDbDataAdapter("SELECT * FROM DesDeskTop where (ContainerName = 'FLP12' or ContainerName = 'FLP13' or ContainerName = 'FLP14' )  And ValdityNo <> '' And Tdis = 1  ", adoCon)
                    DT = New DataTable("CustTbl01")
                    MyDA.Fill(DT)

                    If DT.Rows.Count > 0 Then
                        Dim Ctrl As Control
                        Dim mnu As ToolStripMenuItem


                        For i = 0 To DT.Rows.Count - 1
                            If Trim(DT0.Rows(0)(DT.Rows(i)("ValdityNo").ToString()).ToString) <> "" Then
                                mnu = FndMnu(DT.Rows(i)("mnuName").ToString)

                                mnu.Enabled = DT0.Rows(0)(DT.Rows(i)("ValdityNo").ToString())

                                Ctrl = FORMZ.Controls.Find(DT.Rows(i)("TIconTitle").ToString, True)(0)

                                Ctrl.Enabled = DT0.Rows(0)(DT.Rows(i)("ValdityNo").ToString())

                            End If


                        Next
                    End If

                    MyDA.Dispose()
                    DT.Clear()

                End If


            End If

            DT0.Clear()
            MyDA0.Dispose()
            adoCon0.Close()
            adoCon.Close()


        Catch ex As Exception
            ' Passing True captures file and line details when debug symbols exist. The whole
            ' trace text goes into the message box.
            Dim StackInfo = New StackTrace(ex, True)
            Dim Number As String = Microsoft.VisualBasic.Right(StackInfo.ToString(), 20)
            MessageBox.Show("'" & ex.Message & "' Error in- Line number: " & StackInfo.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Walks each MenuStrip on MDIParent1 and adds every menu item to MenStri. Items with a
    ''' drop-down are enabled so their submenus can open; leaf items are disabled until rights turn
    ''' them on.
    ''' </summary>
    Sub ListMenuItems()
        MenStri.Clear()

        For Each ctrList As Object In MDIParent1.Controls
            If TypeOf ctrList Is MenuStrip Then
                For Each menu As ToolStripMenuItem In ctrList.items
                    If menu.HasDropDownItems = False Then
                        menu.Enabled = False
                    Else
                        menu.Enabled = True
                    End If
                    MenStri.Add(menu)

                    If menu.DropDownItems.Count > 0 Then
                        LoopMenuItems(menu)
                    End If
                Next
            End If
        Next

        ' Exit is a leaf item, so it was just disabled. Re-enabling it here keeps the application
        ' closable whatever the rights are.
        MDIParent1.ExitTSM.Enabled = True
    End Sub
    ''' <summary>
    ''' Depth-first helper for ListMenuItems. It applies the same enable rule and adds each
    ''' ToolStripMenuItem to MenStri. Separators and other item types are skipped.
    ''' </summary>
    Private Function LoopMenuItems(ByVal parent As ToolStripMenuItem)
        Dim returnValue As Object = Nothing

        For Each liItem As Object In parent.DropDownItems
            If TypeOf liItem Is ToolStripMenuItem Then
                If Not liItem.HasDropDownItems Then
                    liItem.Enabled = False
                Else
                    liItem.Enabled = True
                End If

                MenStri.Add(liItem)

                If liItem.DropDownItems.Count > 0 Then
                    returnValue = LoopMenuItems(liItem)
                    If returnValue IsNot Nothing Then
                        Exit For
                    End If
                End If
            End If
        Next

        ' returnValue is only ever set from recursive calls, which also return it unset. So the
        ' result is always Nothing, Exit For never runs, and every item in the tree is visited.
        Return returnValue
    End Function
    ''' <summary>
    ''' For location type "0" only, acts on the Button controls placed directly in FLP6, FLP7 and
    ''' FLP8. When ValdtyEnbVsbl is False they are disabled; otherwise they are hidden. Buttons
    ''' nested deeper, and other location types, are left as they are.
    ''' </summary>
    Private Sub DisablesAllBtns(ByVal TLocNo As String)
        Select Case Trim(TLocNo)

            Case "0"
                For Each Ctrl As Control In FORMZ.FLP6.Controls

                    If TypeOf Ctrl Is Button Then
                        If ValdtyEnbVsbl = False Then
                            Ctrl.Enabled = False
                        Else
                            Ctrl.Visible = False
                        End If

                    End If

                Next Ctrl

                For Each Ctrl As Control In FORMZ.FLP7.Controls

                    If TypeOf Ctrl Is Button Then
                        If ValdtyEnbVsbl = False Then
                            Ctrl.Enabled = False
                        Else
                            Ctrl.Visible = False
                        End If

                    End If

                Next Ctrl

                For Each Ctrl As Control In FORMZ.FLP8.Controls

                    If TypeOf Ctrl Is Button Then
                        If ValdtyEnbVsbl = False Then
                            Ctrl.Enabled = False
                        Else
                            Ctrl.Visible = False
                        End If

                    End If

                Next Ctrl

        End Select
    End Sub
    ''' <summary>
    ''' Linear search of MenStri by trimmed name. If names repeat, the last match wins; if none
    ''' match, it returns Nothing. MenStri must already be filled by ListMenuItems.
    ''' </summary>
    Private Function FndMnu(ByVal MnuName As String)
        Dim ImFound As ToolStripMenuItem = Nothing

        For z As Integer = 0 To MenStri.Count - 1

            If Trim(MenStri(z).Name) = Trim(MnuName) Then
                ImFound = MenStri(z)
            End If
        Next

        Return ImFound
    End Function
    ''' <summary>
    ''' Searches FORMZ and all nested containers for CtrlName, returning the first match or Nothing.
    ''' Callers can therefore skip missing controls without an exception.
    ''' </summary>
    Private Function FndCtrl(ByVal CtrlName As String) As Control
        Dim found As Control() = FORMZ.Controls.Find(CtrlName, True)
        If found.Length > 0 Then
            Return found(0)
        End If
        Return Nothing
    End Function
#End Region

    ''' <summary>
    ''' Uses the two-call pattern of the Windows GetLocaleInfo API. The first call, with a
    ''' zero-length buffer, returns the size needed including the terminating null. The second call
    ''' fills a buffer of that size.
    ''' </summary>
    Public Function GetUserLocaleInfo(ByVal dwLocaleID As Int32, ByVal dwLCType As Int32) As String
        Dim sBuffer As String = Nothing
        Dim nSize As Int32

        nSize = GetLocaleInfo(dwLocaleID, dwLCType, sBuffer, Len(sBuffer))
        If nSize Then
            sBuffer = Space$(nSize)
            nSize = GetLocaleInfo(dwLocaleID, dwLCType, sBuffer, Len(sBuffer))
            ' The reported size counts the trailing null, so for example a size of 6 returns the
            ' first 5 characters. If either call returns 0, the function returns Nothing.
            If nSize Then GetUserLocaleInfo = Left$(sBuffer, nSize - 1)
        End If

    End Function
    ''' <summary>
    ''' All is also True when there are no MDI children at all, so the home page is shown in that
    ''' case too.
    ''' </summary>
    Public Function HomePageShow()

        ' The home page is shown, maximized, when no MDI child but the home page is left open.
        If MDIParent1.MdiChildren.All(Function(f) f Is FORMZ) Then
            FORMZ.WindowState = FormWindowState.Maximized
            FORMZ.Show()
        End If

    End Function

    ''' <summary>
    ''' Appends TextAdd as one line to the file at FileFullPath, creating the file if it does not
    ''' exist. Each call opens and closes the file, so repeated calls accumulate lines.
    ''' </summary>
    Public Function WriteToTxtFile(ByVal FileFullPath As String, ByVal TextAdd As String)


        Dim objWriter As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(FileFullPath, True)

        'Add some text to the file 
        objWriter.WriteLine(TextAdd)
        'Close the file 
        objWriter.Close()

    End Function

End Module
