' Wires the MDI parent's menu items to the child windows they open, plus a few utilities: a
' settings dump, the system calculator, a tree-control session and an English layout switch. Most
' items follow one pattern. A Click handler calls a plain Sub, which exits when SYS_ENTER_OK is 0,
' hides FORMZ, creates the child form, makes this form its MdiParent, sets a caption and shows it.
' The caption comes from LANG, a desk-top table lookup or the document type. Document menus pass
' their type through the shared DocTypeNo, set just before the call and cleared after, and Form84
' launches pass their mode through the shared Form84Case. Errors in both layers go to ERROR_CODE
' with the form caption, method name, error number and a line number cut from the stack trace.
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The call runs inside its own Try, so anything that escapes Trafics is logged under this
    ''' handler's name rather than lost.
    ''' </summary>
    Private Sub TraficTSM_Click(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles TraficTSM.Click
        Try
            Trafics()
        Catch ex As Exception
            ' Passing True asks for file and line info, which the last argument of ERROR_CODE
            ' below depends on.
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens Form25 with a fixed Arabic caption, whatever LANG holds.
    ''' </summary>
    Sub Trafics()
        Try
            ' Zero means no one has entered the system, so nothing opens and FORMZ stays visible.
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim objchild = New Form25()
            ' FORMZ is hidden only after the constructor above succeeds; if New throws, the Catch
            ' runs and FORMZ is left as it was.
            FORMZ.Hide()
            objchild.MdiParent = Me
            objchild.WindowState = FormWindowState.Normal
            objchild.Text = "المخــالفات"
            objchild.Show()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub
    Private Sub mturtyVouTSM_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles mturtyVouTSM.Click
        Try
            MtyVou()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Sub MtyVou()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim objchild = New Form90()
            FORMZ.Hide()
            objchild.MdiParent = Me
            objchild.WindowState = FormWindowState.Normal
            ' The caption is copied from the menu item's text, so renaming the menu item renames
            ' the window.
            objchild.Text = Trim(mturtyVouTSM.Text)
            objchild.Show()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' The name says DelegsRep, but Handles ties it to RecRepTSM; the wiring, not the name, decides
    ''' which click runs it.
    ''' </summary>
    Private Sub DelegsRepTSM_Click(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) _
                                   Handles RecRepTSM.Click
        Try
            RecRep()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Sub RecRep()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            ' A new Form92 is made on each call, so trimming its tabs here leaves other open
            ' report windows untouched.
            Dim objchild = New Form92()
            FORMZ.Hide()
            objchild.MdiParent = Me
            ' VB evaluates Count - 2 once before the loop, so the removals don't shorten it. With
            ' five pages that gives passes 0 to 3: two removals at index 0 take pages 0 and 1,
            ' leaving 2, 3 and 4; index 1 then takes page 3, and index 1 again takes page 4,
            ' leaving the page first at index 2.
            For Kx As Integer = 0 To objchild.TC1.TabPages.Count - 2
                If Kx < 2 Then
                    objchild.TC1.TabPages.Remove(objchild.TC1.TabPages(0))
                ElseIf Kx >= 2 Then
                    objchild.TC1.TabPages.Remove(objchild.TC1.TabPages(1))
                End If
            Next
            ' LANG 0 picks the Arabic caption; any other value picks the English one.
            If LANG = 0 Then
                objchild.Text = "تقرير بيانات الاستقبال "
            Else
                objchild.Text = "Recept Report"
            End If
            objchild.Show()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    ''' <summary>
    ''' Despite the name, Handles wires it to MntOrdRepTSM, and it opens the maintenance orders
    ''' report.
    ''' </summary>
    Private Sub TraficRepTSM_Click(ByVal sender As Object, _
                             ByVal e As System.EventArgs) _
                             Handles MntOrdRepTSM.Click
        Try
            MNtOrdRep()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Sub MNtOrdRep()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim objchild = New Form92()
            FORMZ.Hide()
            objchild.MdiParent = Me
            ' Same trimming as RecRep, but the first three passes take index 0. With TC1's five
            ' pages, passes 0 to 3 remove pages 0, 1, 2 and then 4, which leaves the maintenance
            ' orders page TP4 (index 3).
            For Kx As Integer = 0 To objchild.TC1.TabPages.Count - 2
                If Kx < 3 Then
                    objchild.TC1.TabPages.Remove(objchild.TC1.TabPages(0))
                ElseIf Kx >= 3 Then
                    objchild.TC1.TabPages.Remove(objchild.TC1.TabPages(1))
                End If
            Next
            If LANG = 0 Then
                objchild.Text = "تقرير بيانات طلب الصيانة "
            Else
                objchild.Text = "Maintenance Order Report"
            End If
            objchild.Show()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    Private Sub AdminCtrlTSM_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) _
                              Handles AdminCtrlTSM.Click
        Try
            AdminCtrl()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Like Trafics, it uses a fixed Arabic caption regardless of LANG.
    ''' </summary>
    Sub AdminCtrl()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim objchild = New Form5()
            FORMZ.Hide()
            objchild.MdiParent = Me
            objchild.WindowState = FormWindowState.Normal
            objchild.Text = "الرقابه الادارية"
            objchild.Show()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CArcheiveTSM_Click(ByVal sender As Object, _
                             ByVal e As System.EventArgs) _
                             Handles CArcheiveTSM.Click
        ' There is no Try here; CArCheiv catches and logs its own errors.
        CArCheiv()
    End Sub

    Sub CArCheiv()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim objchild = New Form51()
            FORMZ.Hide()
            objchild.Text = GetDocTitleByMrnuName("CArcheiveTSM")
            objchild.MdiParent = Me
            objchild.WindowState = FormWindowState.Normal
            ' This branch sets the caption the window finally shows.
            If LANG = 0 Then
                objchild.Text = "الارشيف الالكتروني"
            Else
                objchild.Text = "Electronic Archive"
            End If
            objchild.Show()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Two menu items, PtReportCheck and Gtest, share this handler and show the same dump.
    ''' </summary>
    Private Sub PtReportCheckToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PtReportCheckToolStripMenuItem.Click, GtestToolStripMenuItem.Click
        GVribleData()
    End Sub
    ''' <summary>
    ''' Builds one message from the current global paths, user and location settings, then the stock
    ''' and account settings, and shows it in a single MsgBox. Nothing is changed, and no Try
    ''' surrounds it.
    ''' </summary>
    Sub GVribleData()
        Dim MyMsg As String
        MyMsg = "Data Path =" & DATA_PATH
        MyMsg = MyMsg & vbCrLf & "OriData Path  =" & OriDATA_PATH
        MyMsg = MyMsg & vbCrLf & "Des Path  =" & DES_PATH
        MyMsg = MyMsg & vbCrLf & "Photo Path =" & PHOTO_PATH
        MyMsg = MyMsg & vbCrLf & "Bak Path  =" & BAk_PATH
        MyMsg = MyMsg & vbCrLf & "Temp Path =" & Temp_Path
        MyMsg = MyMsg & vbCrLf & "Img Path  =" & Img_PATH
        MyMsg = MyMsg & vbCrLf & "Prog. Path =" & ProgFolder_PATH
        MyMsg = MyMsg & vbCrLf & "User No   =" & USERNO & "          User Name =" & USERNAME
        MyMsg = MyMsg & vbCrLf & "Brn. No   =" & Brn_NO
        MyMsg = MyMsg & vbCrLf & "Loc _ Type=" & LOC_TYPE
        MyMsg = MyMsg & vbCrLf & "WrHouse_NO=" & WrHouse_NO & "      WrHous_nam=" & WrHouse_name
        MyMsg = MyMsg & vbCrLf & "ShRoom_NO =" & ShRoom_NO & "       ShRom_name=" & ShRoom_name
        ' A second vbCrLf in a row gives the blank line that separates the two groups.
        MyMsg = MyMsg & vbCrLf

        MyMsg = MyMsg & vbCrLf & "StokSys =" & StokSys
        MyMsg = MyMsg & vbCrLf & "LPAccNo =" & LPAccNo & "       LPAccName=" & LPAccName
        MyMsg = MyMsg & vbCrLf & "AccStokRelate =" & AccStoKRelate
        MyMsg = MyMsg & vbCrLf & "First Goods Acc.No =" & GFrstGdsAccNo & "       First Goods Acc.Name=" & GFrstGdsAccName
        MyMsg = MyMsg & vbCrLf & "Last Goods Acc.No =" & GLstGdsAccNo & "       Last Goods Acc.Name=" & GLstGdsAccName
        MyMsg = MyMsg & vbCrLf & "Special Acc. Case =" & SpcialAccCase
        MyMsg = MyMsg & vbCrLf & "Stok Acc.No =" & GStkAccNo & "       Stok Acc.Name=" & GStkAccName
        MyMsg = MyMsg & vbCrLf & "Cost Acc.No =" & GCostAccNo & "      Cost Acc.Name=" & GCostAccName


        MsgBox(MyMsg)
    End Sub

    Private Sub CalcTSM_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
                            Handles CalcTSM.Click
        CalCalc()
    End Sub
    Sub CalCalc()
        ' Starts the calculator by name through the shell, which resolves calc on the search path;
        ' any exception here is not routed through ERROR_CODE.
        Process.Start("calc")
    End Sub
    Private Sub OpnVouTSM_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
                            Handles OpnVouTSM.Click
        OpenVou()
    End Sub
    Sub OpenVou()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim objchild = New Form47()
            FORMZ.Hide()
            objchild.Text = GetDocTitleByMrnuName("OpnVouTSM")

            ' Centres the child on screen when it opens; it is the only launcher here that sets a
            ' start position.
            objchild.StartPosition = FormStartPosition.CenterScreen
            objchild.MdiParent = Me
            objchild.WindowState = FormWindowState.Normal
            ' LANG 0 gives the Arabic caption, any other value the English one; this is the
            ' caption the window ends up with.
            If LANG = 0 Then
                objchild.Text = "القيــد الافتتاحي"
            Else
                objchild.Text = " Opening Restriction"

            End If
            objchild.Show()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub CustCardTSM_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
                            Handles CustCardTSM.Click
        CustCard()
    End Sub

    Sub CustCard()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim objchild = New Form11()
            FORMZ.Hide()
            objchild.Text = GetDocTitleByMrnuName("CustCardTSM")

            objchild.MdiParent = Me
            objchild.WindowState = FormWindowState.Normal

            If LANG = 0 Then
                objchild.Text = "بطـاقة العميل"
            Else
                objchild.Text = "Customer Card"

            End If
            objchild.Show()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub
    Private Sub ControlTSM_Click(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles ControlTSM.Click
        ' Uses Form23's default instance: the tree TrV1 is filled first, then session 1 is started
        ' on it.
        p_loadtree01Sql(Form23.TrV1)
        Form23.GotoCtrlSession(1)
    End Sub

    Private Sub IvtStokTSM_Click(ByVal sender As Object, _
                           ByVal e As System.EventArgs) _
                           Handles IvtStokTSM.Click
        ' Set before the call and cleared after, as the other document menus do; "033" reaches
        ' Form18 as its Tag, the FTYPE its lines are saved under.
        DocTypeNo = "033"
        ' IvtStok reads DocTypeNo, so the call must stay between the set above and the clear
        ' below.
        IvtStok()
        DocTypeNo = ""
    End Sub

    ''' <summary>
    ''' Opens Form18 for whatever document type the caller left in DocTypeNo.
    ''' </summary>
    Sub IvtStok()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim objchild = New Form18()
            FORMZ.Hide()
            objchild.MdiParent = Me
            objchild.WindowState = FormWindowState.Normal

            ' The title lookup takes the type code and the child form. Unlike POSDemo, there is no
            ' check for an empty DocTypeNo here, so a direct call gives both the title lookup and
            ' the Tag an empty type.
            objchild.Text = GetDocTitleByProcedure(DocTypeNo, objchild)
            objchild.Tag = Trim(DocTypeNo)

            objchild.Show()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    Private Sub BarCodPrepTSM_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
                               Handles BarCodPrepTSM.Click
        BarcodPrep()
    End Sub
    Sub BarcodPrep()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim objchild = New Form84()
            FORMZ.Hide()
            objchild.MdiParent = Me

            ' The caption is the TIconTitle of the DesDeskTop row whose MnuName is BarCodPrepTSM,
            ' read from DesDeskTop.MDB under DATA_PATH.
            objchild.Text = GetGeneralString(DATA_PATH & "\DesDeskTop.MDB", " DesDeskTop ", "SELECT TIconTitle , TOpenForm , DocType  FROM DesDeskTop where MnuName = 'BarCodPrepTSM' ", "TIconTitle")
            ' Form84 is shared by three launchers, which differ in this global (4 here, 7 in
            ' IvtExeDoc, 8 in CashWayes) and in the caption. It is set after New and before Show.
            Form84Case = 4
            objchild.Show()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub IvtExeTSM_Click(ByVal sender As Object, _
                             ByVal e As System.EventArgs) _
                             Handles IvtExeTSM.Click
        IvtExeDoc()
    End Sub
    Sub IvtExeDoc()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim objchild = New Form84()
            FORMZ.Hide()
            objchild.MdiParent = Me
            ' Same lookup as BarcodPrep, but on the IvtExeTSM row.
            objchild.Text = GetGeneralString(DATA_PATH & "\DesDeskTop.MDB", " DesDeskTop ", "SELECT TIconTitle , TOpenForm , DocType  FROM DesDeskTop where MnuName = 'IvtExeTSM' ", "TIconTitle")

            Form84Case = 7

            objchild.Show()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub CashPrepTSM_Click(ByVal sender As Object, _
                           ByVal e As System.EventArgs) _
                           Handles CashPrepTSM.Click
        CashWayes()
    End Sub

    Sub CashWayes()
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim objchild = New Form84()
            FORMZ.Hide()
            objchild.MdiParent = Me
            ' No caption is set here, unlike the other two Form84 launchers.
            Form84Case = 8

            objchild.Show()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub


    ''' <summary>
    ''' Switches the parent to a left-to-right English layout when LANG is 1 and does nothing
    ''' otherwise. It clears RightToLeft on each control FindAllChildren returns, then renames the
    ''' top menu items by key. A key that matches no item makes Items return Nothing, and the Text
    ''' assignment then throws; no Try surrounds this.
    ''' </summary>
    Sub EngDes()

        If LANG = 1 Then
            Me.RightToLeftLayout = False
            Dim Mycntr = New List(Of Control)
            Mycntr.Clear()
            Mycntr = FindAllChildren(Me)
            Dim KV = 0
            For KV = 0 To Mycntr.Count - 1
                Mycntr(KV).RightToLeft = RightToLeft.No
            Next

            MenuStrip01.Items("PXMnuFile").Text = "File"

            MenuStrip01.Items("PXMnuTases").Text = "Established"
            MenuStrip01.Items("PXMnuTreeTSM").Text = "Transactions"

            ' Captions follow the item keys, not the names: PXToolsMenu becomes Reports and
            ' PXWindowsMenu becomes Tools.
            MenuStrip01.Items("PXToolsMenu").Text = "Reports"
            MenuStrip01.Items("PXWindowsMenu").Text = "Tools"
            MenuStrip01.Items("PXTSMِAccQuery").Text = "Help"
            MenuStrip01.Items("PXMenuOptionsTSM").Text = "Options"
            MenuStrip01.Items("PXChargeMenuTSM").Text = "Cars"

        End If

    End Sub

    Private Sub POsDemoTSM_Click(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) _
                                  Handles POsDemoTSM.Click
        ' Type 021 is set for POSDemo to read and cleared as soon as it returns.
        DocTypeNo = "021"
        POSDemo()
        DocTypeNo = ""
    End Sub

    ''' <summary>
    ''' Opens Form10 for the document type in DocTypeNo, refusing when it is empty.
    ''' </summary>
    Sub POSDemo()
        Try

            If SYS_ENTER_OK = 0 Then Exit Sub
            ' This guards direct calls that skip the handler. The message offers OK and Cancel,
            ' but both buttons lead to the same exit.
            If DocTypeNo = "" Then
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbCrLf & "Unknown bond type - contact system vendor", MsgBoxStyle.OkCancel, "رسالة تنبيه .. ALert Message")
                Exit Sub
            End If
            Dim objchild = New Form10()

            FORMZ.Hide()
            objchild.Text = GetDocTitleByProcedure(DocTypeNo, objchild)
            ' The Tag carries the trimmed type code, for example "021", into the child.
            objchild.Tag = Trim(DocTypeNo)
            objchild.MdiParent = Me
            ' Either branch maximizes, so the child opens maximized whatever WindoSizeAtOpen
            ' holds.
            If WindoSizeAtOpen = 1 Then
                objchild.WindowState = FormWindowState.Maximized
            Else
                objchild.WindowState = FormWindowState.Maximized
            End If

            objchild.Show()

        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()) _
                    , "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
