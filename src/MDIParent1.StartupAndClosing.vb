' Handles the main MDI window's life cycle: on load it checks the date format, opens the first
' child window, builds the branch and stock menus and applies a stored menu font. On closing it
' asks before discarding other open windows, and offers a backup when the stored backup period has
' run out. FormClosed then writes the user's interface settings to the Path table and ends the
' application. The journal menu sets the shared DocTypeNo before calling JournalMenu and clears it
' afterwards, so JournalMenu only works while a type is set.
Option Explicit On
Imports System
Imports System.IO
Imports System.Diagnostics
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Math
Imports Microsoft.VisualBasic

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form
    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitTSM.Click
        Try
            ' Closing the main window runs its FormClosing and FormClosed (which saves the settings
            ' and exits); Mono's Application.Exit does not raise FormClosed.
            Close()
        Catch ex As Exception
            Dim st2 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(st2.ToString, Len(st2.ToString) - st2.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
    End Sub
    Public Sub JournalMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuJV.Click
        Try
            ' JournalMenu has its own Try, so the reset below still runs after an error. Leaving
            ' DocTypeNo empty makes later callers that forget to set it hit the unknown-type
            ' alert.
            DocTypeNo = "018"
            JournalMenu()
            DocTypeNo = ""
        Catch ex As Exception
            Dim st2 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(st2.ToString, Len(st2.ToString) - st2.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
    End Sub
    Public Sub JournalMenu()
        Try
            ' When SYS_ENTER_OK is 0, nothing opens and no message is shown.
            If SYS_ENTER_OK = 0 Then Exit Sub
            If DocTypeNo = "" Then
                ' The OK/Cancel answer is ignored; either button ends here.
                MsgBox("نوع السند غير معروف - الاتصال بمورد النظام" & vbNewLine & "Unknown bond type - contact system vendor", MsgBoxStyle.OkCancel, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If

            ' Each call opens a new Form4 instance. Its title comes from the document type, and
            ' the trimmed type code is kept on Tag.
            Dim proc_Created As New Form4
            FORMZ.Hide()
            proc_Created.Text = GetDocTitleByProcedure(DocTypeNo, proc_Created)
            proc_Created.Tag = Trim(DocTypeNo)
            proc_Created.MdiParent = Me
            ' A WindoSizeAtOpen of 1 maximizes the window; any other value opens it at normal
            ' size.
            If WindoSizeAtOpen = 1 Then proc_Created.WindowState = FormWindowState.Maximized Else proc_Created.WindowState = FormWindowState.Normal
            proc_Created.StartPosition = FormStartPosition.CenterScreen
            proc_Created.Dock = DockStyle.Fill
            proc_Created.Show()
        Catch ex As Exception
            Dim st2 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(st2.ToString, Len(st2.ToString) - st2.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
    End Sub
    Private Sub MDIParent1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Dim intCounter As Integer
        Dim resu As MsgBoxResult
        Dim dtLastBkcUp As DateTime
        Dim BkpPrd As Integer
        Dim Msq1, Msq2 As String
        Dim resu1 As DialogResult
        Dim chield As Form
        Dim mm As Integer

        ' Forms in this name list, compared trimmed and case-insensitively, never block exit. The
        ' first other open form triggers a single prompt. No cancels the close. Yes closes every
        ' MDI child outside the list, and Exit For stops the prompt from repeating.
        For intCounter = 0 To My.Application.OpenForms.Count - 1
            If Trim(My.Application.OpenForms(intCounter).Name).ToLower = ("MDIParent1").ToLower Or Trim(My.Application.OpenForms(intCounter).Name).ToLower = ("Form30").ToLower Or Trim(My.Application.OpenForms(intCounter).Name).ToLower = ("Form33").ToLower Or Trim(My.Application.OpenForms(intCounter).Name).ToLower = ("Form34").ToLower Or Trim(My.Application.OpenForms(intCounter).Name).ToLower = Trim(Me.Name).ToLower Then
                e.Cancel = False
            Else
                resu = MsgBox("سيتوقف البرنامج عن العمل وستفقد اي بيانات مالم تكن محفوظة" & vbNewLine & "توجد نوافذ مازالت مفتوحة لابد من اغلاقها اولا" & vbNewLine & "هل تريد بالتاكيد استمرار الخروج من البرنامج" & vbNewLine & vbNewLine & "The program will stop working and you will lose any data unless it is saved" & vbNewLine & "There are windows still open that must be closed first" & vbNewLine & "You definitely want to continue out of the program", MsgBoxStyle.YesNo, "رسالة تنبيه")
                If resu = MsgBoxResult.No Then
                    e.Cancel = True
                    Exit Sub
                ElseIf resu = MsgBoxResult.Yes Then
                    For Each chield In Me.MdiChildren
                        If Trim(chield.Name).ToLower = ("MDIParent1").ToLower Or Trim(chield.Name).ToLower = ("Form30").ToLower Or Trim(chield.Name).ToLower = ("Form33").ToLower Or Trim(chield.Name).ToLower = ("Form34").ToLower Or Trim(chield.Name).ToLower = Trim(Me.Name).ToLower Then
                        Else
                            chield.Close()
                        End If
                    Next
                    e.Cancel = False
                    Exit For
                End If
            End If
        Next
        ' The backup check runs only when a LstBkpDate is stored. A BkpPrd of 0, or a value Val
        ' cannot read, skips it.
        If GetGeneralBoolean01(Trim(ProgFolder_PATH & "\Path.mdb"), " Path ", "Select * from path Where LstBkpDate IS NOT NULL ") = True Then
            dtLastBkcUp = GetGeneralDate(Trim(ProgFolder_PATH & "\Path.mdb"), " Path ", "Select * from path Where LstBkpDate IS NOT NULL ", "LstBkpDate")
            BkpPrd = Val(GetGeneralString(Trim(ProgFolder_PATH & "\Path.mdb"), " Path ", "Select * from path Where BkpPrd IS NOT NULL ", "BkpPrd"))
            If BkpPrd > 0 Then
                ' DateValue drops the time, so a backup made at any hour on the 10th with BkpPrd 7
                ' is due from midnight starting the 17th. CompareTo is positive once Now passes
                ' that moment.
                mm = Now.CompareTo(DateAdd(DateInterval.Day, BkpPrd, DateValue(dtLastBkcUp)))
                If mm > 0 Then
                    Msq1 = "بتطلب البرنامج اجراء نسخ احتيايط للبياتات" & vbNewLine
                    Msq1 = Msq1 & "هل تريد اجراء النسخ الاحتيايط الان" & vbNewLine
                    Msq2 = "The program requires that you back up your data" & vbNewLine
                    Msq2 = Msq2 & "Do you want to back up now?"
                    resu1 = MsgBox(Msq1 & vbNewLine & Msq2, MsgBoxStyle.YesNo)
                    If resu1 = Windows.Forms.DialogResult.Yes Then
                        e.Cancel = False
                        ' The ZIP name carries a timestamp of two-digit year, month, day, hour,
                        ' minute and second, so each backup gets its own file. Answering No closes
                        ' without a backup.
                        Form96.BakUpProcGoExit(BAk_PATH & "\Bkp" & DateTime.Now.ToString("yyMMddHHmmss") & ".ZIP", TPrg1, "", 0, StatusStrip.Items("TlSp9"))

                    ElseIf resu1 = Windows.Forms.DialogResult.No Then
                    End If
                End If
            End If
        Else
        End If
    End Sub

    Private Sub MDIParent1_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' The settings are saved before Application.Exit, so they are written on every normal
            ' close.
            Reg_Gvariable_Path()
            Application.Exit()
        Catch ex As Exception
            Dim st2 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(st2.ToString, Len(st2.ToString) - st2.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
    End Sub
    Private Function Reg_Gvariable_Path()
        Dim NoOFRec As Integer
        Try
            ' For this one user name, nothing is written.
            If USERNAME = "NorvaVikManager" Then Exit Function
            ' With no row in Path an insert is built. Otherwise the update has no Where clause, so
            ' it rewrites every row of Path.
            NoOFRec = GetGeneralDoble("", " Path ", "Select ISNull(count(*) , 0 ) as QWE From Path", "QWE")
            Dim Sqls As String = ""
            If NoOFRec = 0 Then
                Sqls = "Insert Into path (    userno     ,  " + _
                "   username       ,InterFacePage     ,    AccSearchType    ,     StokSearchType    ,  RoomInfo    ) Values  " + _
            "                (" & USERNO & " ,'" & Replace(USERNAME, "'", "''") & "'  ," & FlpPageNo & " ," & AccSearchType & "," & StockSearchType & "," & RoomNo & ")        "
            Else
                Sqls = "update path set userno = " & USERNO & " , username = '" & Replace(USERNAME, "'", "''") & "'  , InterFacePage = " & FlpPageNo & " , AccSearchType = " & AccSearchType & ", StokSearchType = " & StockSearchType & " , RoomInfo = " & RoomNo & "  "
            End If
            GeneralOleDbCommand01(Sqls, "")
        Catch ex As Exception
            Dim st2 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(st2.ToString, Len(st2.ToString) - st2.ToString.LastIndexOf("e") - 1)))
            Exit Function
        End Try

    End Function
    Public Sub MDIParent1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CI As Control
        Dim BasCurre As String
        Dim Form31Created As Form31
        Dim intCounter As Integer

        ' The window is maximized and the status bar is set up before the date check, so they
        ' happen even when loading stops there.
        WindowState = FormWindowState.Maximized

        EngDes()
        TPrg1.Visible = False
        status_bar()

        Dim dtfi As System.Globalization.DateTimeFormatInfo = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat
        ' The comparison ignores case, so dd/MM/yyyy passes while d/M/yyyy does not. On failure
        ' the load ends here, with no child window, menus or font.
        If LCase(dtfi.ShortDatePattern) <> LCase("dd/mm/yyyy") Then
            MsgBox("رجاء تغيير صيغة التاريخ القصير الي " & vbNewLine & "Please change the short date format to" & vbNewLine & "dd/MM/yyyy", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
            Exit Sub
        Else
            ' When Prot_Wind is True the whole main window is disabled and Form31 is not opened.
            If Prot_Wind = True Then
                Me.Enabled = False
            Else
                Form31Created = New Form31

                Form31Created.MdiParent = Me
                Form31Created.WindowState = FormWindowState.Normal
                Form31Created.Show()
            End If
            GetAccNAmeVouToolSM.Visible = False
            Me.Text = "AccControl"
            ' The MdiClient control is the area behind the child windows, so its BackColor sets
            ' the workspace colour.
            For Each CI In Me.Controls
                If TypeOf CI Is MdiClient Then
                    CI.BackColor = Color.LightBlue
                End If
            Next
            TPrg1.Visible = False
            ' The background image is loaded only if Mdi.jpg exists in Img_PATH; otherwise the
            ' default background stays.
            If File.Exists(Img_PATH & "\Mdi.jpg") = True Then Me.BackgroundImage = Image.FromFile(Img_PATH & "\Mdi.jpg")

            AddBrnsMenus()
            AddSTBrnsMenus()
            AddMNTBrnsMenus()
            AddStocksMenus()
            AddMaintsMenus()
            ControlTSM.Image = ImageList1.Images(12)

            ' The Wshow row with FTYPE, BRAN and CODE all '0' holds the menu font: StkAccName is
            ' the font family and StkAccNo is the size. An empty family leaves the menu fonts
            ' unchanged.
            BasCurre = GetGeneralString("", " Wshow", " Select FTYPE,BRAN,CODE,StkAccName,StkAccNo From Wshow Where Ftype ='0' And Bran = '0' And Code = '0'", "StkAccName")
            If Trim(BasCurre) <> "" Then
                Dim BasCurreNo As String
                Dim NoFontSize As Integer
                Dim NeMbemStyle As System.Drawing.FontStyle
                BasCurreNo = GetGeneralString("", " Wshow", " Select FTYPE,BRAN,CODE,StkAccName,StkAccNo From Wshow Where Ftype ='0' And Bran = '0' And Code = '0'", "StkAccNo")
                NoFontSize = 9
                ' A blank size also leaves the fonts unchanged, even though the size defaults to 9
                ' above.
                If BasCurreNo.Trim = "" Then
                Else
                    NoFontSize = Val(BasCurreNo)
                    ' A size below 8 is raised to 9, so "7" gives 9 and "12" stays 12. Text that
                    ' Val cannot read gives 0, which also becomes 9.
                    If NoFontSize < 8 Then NoFontSize = 9
                    ' MenStri is cleared before ListMenuItems runs, so the loop below styles only
                    ' the entries present after that call, all in bold.
                    MenStri.Clear()
                    ListMenuItems()
                    NeMbemStyle = Nothing
                    NeMbemStyle = System.Drawing.FontStyle.Bold
                    If MenStri.Count > 0 Then
                        For intCounter = 0 To MenStri.Count - 1
                            MenStri(intCounter).Font = New Font(BasCurre.Trim, NoFontSize, NeMbemStyle)
                        Next
                    End If
                End If
            End If
        End If
    End Sub

End Class
