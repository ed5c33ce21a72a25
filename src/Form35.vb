Imports System.IO
Imports System.Reflection
Imports ADODB
Imports System.Linq
Imports System.Xml.Linq
Imports System.Windows
Imports System.Drawing.Imaging.ImageCodecInfo
Imports System.Drawing.Imaging.Encoder
Imports System.Drawing.Imaging


''' <summary>
''' Changes SYSPATH as a side effect, and selectserial builds the Jet database path from SYSPATH, so
''' this must run before selectserial. The buffer is pre-filled with MAX_PATH null characters. The
''' API returns how many characters it copied, and Left keeps only those. A zero result gives an
''' empty string.
''' </summary>
Friend Class Form35
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Used only by ONTOPP to change the window's z-order.
    ''' </summary>
    Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    ''' <summary>
    ''' Combining SWP_NOMOVE with SWP_NOSIZE makes SetWindowPos ignore the x, y, cx and cy
    ''' arguments, so passing zeros leaves the form's position and size unchanged.
    ''' </summary>
    Private Const SWP_NOMOVE As Short = &H2S
    Private Const SWP_NOSIZE As Short = &H1S
    Private Const HWND_TOPMOST As Short = -1
    Private Const HWND_NOTOPMOST As Short = -2
    ''' <summary>
    ''' Length of the character buffer handed to GetSystemDirectory.
    ''' </summary>
    Private Const MAX_PATH As Short = 255
    ''' <summary>
    ''' Set by SystemDir. selectserial reads it to find DBLST23.DB in the system directory.
    ''' </summary>
    Dim SYSPATH As String

    Private Declare Function GetSystemDirectory Lib "kernel32" Alias "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer

    Public Function SystemDir() As String
        ' returns the Windows system directory

        Try
            Dim lpBuff As String
            Dim lngResult As Integer
            lpBuff = New String(Chr(0), MAX_PATH)
            lngResult = GetSystemDirectory(lpBuff, MAX_PATH)

            SystemDir = Microsoft.VisualBasic.Left(lpBuff, lngResult)
            SYSPATH = SystemDir
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Places the form above all non-topmost windows. The return value is stored but never checked.
    ''' </summary>
    Sub ONTOPP()
        Dim i As Integer
        i = SetWindowPos(Me.Handle.ToInt32, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOMOVE Or SWP_NOSIZE)
    End Sub
    ''' <summary>
    ''' Copies custno from the first row of dw2sys32 into Txtcpuis. An empty table leaves the
    ''' textbox as it was.
    ''' </summary>
    Private Sub cpu_id()
        Try
            Dim con As New ADODB.Connection
            con.Open(Module1.SqlProviderStr)
            Dim RsR As New ADODB.Recordset
            With RsR
                .Open("SELECT * FROM dw2sys32", con, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)

                If .BOF And .EOF Then

                Else
                    .MoveFirst()
                    Txtcpuis.Text = Trim((.Fields("custno").Value).ToString)


                End If

                .Close()
            End With


            con.Close()

        Catch ex As Exception

            Dim st As New StackTrace(ex, True)

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))


        End Try
    End Sub

    ''' <summary>
    ''' Order matters here. The form is made topmost, FORMZ is hidden and MDIParent1 is disabled so
    ''' only this form can be used. SystemDir then sets SYSPATH before selectserial reads it.
    ''' adddayess restarts at 0, so nothing is credited until a version number matches.
    ''' </summary>
    Private Sub Form24_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Try
            ONTOPP()
            FORMZ.Hide()
            MDIParent1.Enabled = False
            SystemDir()

            Text1.Text = ""
            Text2.Text = ""
            Call selectserial()
            Call cpu_id()
            adddayess = 0
            If LANG = 0 Then
                Me.Text = "تنشيط النسخة"

            Else
                Me.Text = "Activate version"

            End If


        Catch ex As Exception

            Dim st As New StackTrace(ex, True)

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

            ' Hides TxtCpu and sets Prot_Wind even when loading fails, the same end state
            ' selectserial reaches.
            TxtCpu.Visible = False
            Prot_Wind = True
        End Try

    End Sub

    ''' <summary>
    ''' End terminates the whole application, not just this form. Closing the activation form
    ''' therefore quits the program. The j1 button below does the same.
    ''' </summary>
    Private Sub Form24_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


        End

    End Sub

    Private Sub J1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles j1.Click
        End
    End Sub

    ''' <summary>
    ''' Opens the Jet file DBLST23.DB in the system directory. It picks the row whose zero-based
    ''' position equals a pseudo-random index and shows that row's first column in Text1.
    ''' JeweledButton1 later looks this value up as SERNO.
    ''' </summary>
    Public Sub selectserial()
        Try
            Dim countw As Short
            Dim var As Double
            Dim con As New ADODB.Connection
            Dim rs1 As New ADODB.Recordset
            Dim sqlx As String
            Dim sh As String

            sh = SYSPATH & "\DBLST23.DB"
            con.Open("provider=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=" & sh & ";Persist Security Info=False")
            sqlx = "SELECT * FROM DBLST23"

            rs1.Open(sqlx, con, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Dim cx As String
            ' Second plus Hour is stored as text and converted back for the loop bound. At
            ' 14:30:25 that gives 25 + 14 = 39, so Rnd is drawn 40 times. Only the last draw is
            ' kept. countw is Rnd times 1000 rounded into a Short, so it ranges from 0 to 1000.
            cx = Second(Now) + Hour(Now)

            For var = 0 To CInt(cx)
                countw = Rnd(1) * 1000
            Next var
            Dim cw As Short

            ' An empty serial table shows a bilingual error and ends the application.
            If (rs1.BOF And rs1.EOF) Then
                MsgBox("خلل بنظام الحماية ... رجاء الاتصال بخدمات العملاء " & vbNewLine & "Security system malfunction ... please contact customer services", MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
                End
            End If
            rs1.MoveFirst()
            cw = 0
            ' cw counts every row, including rows whose first column is blank, but blank rows are
            ' never chosen. If countw is past the last row, the loop finishes with Text1 still
            ' empty.
            Do While Not rs1.EOF

                If Not Trim(rs1.Fields(0).Value) = "" Then

                    If cw = countw Then
                        Text1.Text = rs1.Fields(0).Value
                        GoTo SerialFound
                    End If
                End If

                rs1.MoveNext()
                cw = cw + 1
            Loop

            rs1.Close()
            con.Close()

' Both the jump and the normal loop exit arrive here.
SerialFound:
            TxtCpu.Visible = False
            Prot_Wind = True
        Catch ex As Exception

            Dim st As New StackTrace(ex, True)

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try

    End Sub
    ''' <summary>
    ''' Amount added to ENDNO in dw2sys32. It is set to 40, 80 or 10000 by whichever of ser1, ser2
    ''' or ser3 matched.
    ''' </summary>
    Dim adddayess As Short
    ''' <summary>
    ''' Finds the SERNO row in the SQL provider database, not the Jet file, with single quotes
    ''' doubled in the query. A missing row ends the program. The entered number is then checked
    ''' against ser1, ser2 and ser3 in that order, and the first match wins. Only the first 7
    ''' trimmed characters are compared, so a stored "ABCDEFG123" matches an entry of "ABCDEFGxyz".
    ''' </summary>
    Private Sub JeweledButton1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles JeweledButton1.Click
        Try
            Dim con As New ADODB.Connection
            con.Open(SqlProviderStr)

            Dim rs1 As New ADODB.Recordset
            With rs1
                .Open("SELECT * FROM DBLST23 where SERNO = '" & Replace(Trim(Text1.Text), "'", "''") & "'", con, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
                If rs1.BOF And rs1.EOF Then
                    MsgBox("خطـــأ بالنظام رجاء مراجعة مورد النظام .. سيغلق البرنامج رجاء اعادة فتحه مرة اخري ", MsgBoxStyle.Critical, "رســــالة خطـــأ")
                    .Close()
                    con.Close()
                    End
                End If

                .MoveFirst()

                ' The empty-entry check runs only after the SERNO lookup has succeeded.
                If Trim(Me.Text2.Text) = "" Then
                    MsgBox("فضلا ... ادخل رقم النسخة " & vbNewLine & "Please ... Enter the version number", MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
                    Text2.Focus()
                    Exit Sub
                End If

                If Trim(.Fields("ser1").Value) <> "" Then
                    If Microsoft.VisualBasic.Left(Trim(.Fields("ser1").Value), 7) = Microsoft.VisualBasic.Left(Trim(Me.Text2.Text), 7) Then
                        adddayess = 40
                        .Close()
                        con.Close()
                        Call activateok()
                        Exit Sub
                    End If
                End If

                If Trim(.Fields("ser2").Value) <> "" Then
                    If Microsoft.VisualBasic.Left(Trim(.Fields("ser2").Value), 7) = Microsoft.VisualBasic.Left(Trim(Me.Text2.Text), 7) Then
                        adddayess = 80
                        .Close()
                        con.Close()
                        Call activateok()
                        Exit Sub
                    End If
                End If

                If Trim(.Fields("ser3").Value) <> "" Then
                    If Microsoft.VisualBasic.Left(Trim(.Fields("ser3").Value), 7) = Microsoft.VisualBasic.Left(Trim(Me.Text2.Text), 7) Then
                        adddayess = 10000
                        .Close()
                        con.Close()
                        Call activateok()
                        Exit Sub
                    End If
                End If

                ' No column matched, so the entry is cleared for another try and the record and
                ' connection are closed.
                MsgBox("wrong activation number ....... ", MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
                Text2.Text = ""
                Text2.Focus()
                .Close()


            End With

            con.Close()

        Catch ex As Exception

            Dim st As New StackTrace(ex, True)

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try


    End Sub
    ''' <summary>
    ''' Treats dw2sys32 as a single-row table. If it is empty, one row is created with STARTNO 0 and
    ''' ENDNO 3 plus adddayess. Otherwise adddayess is added to the existing ENDNO, so 10 becomes 90
    ''' after a ser2 match, and a blank ENDNO starts at 3 plus adddayess. custno is overwritten with
    ''' Txttpc either way.
    ''' </summary>
    Public Sub activateok()
        Try
            Dim con As New ADODB.Connection
            con.Open(SqlProviderStr)

            Dim rs1 As New ADODB.Recordset
            With rs1
                .Open("SELECT * FROM dw2sys32", con, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
                If rs1.BOF And rs1.EOF Then
                    .AddNew()
                    .Fields("STARTNO").Value = 0
                    .Fields("ENDNO").Value = 3 + adddayess
                    .Fields("custno").Value = Trim(Me.Txttpc.Text)
                    .Update()
                Else
                    .MoveFirst()
                    If Trim((.Fields("endno").Value).ToString) <> "" Then
                        .Fields("endno").Value = Val(.Fields("endno").Value) + adddayess
                    Else
                        .Fields("endno").Value = 3 + adddayess
                    End If

                    .Fields("custno").Value = Trim(Me.Txttpc.Text)
                    .Update()
                End If
            End With

            con.Close()
            ' After the success message the program ends, so the new ENDNO is only read on the
            ' next start.
            MsgBox("تمت عملية التنشيط بنجاح .. فضلا اعد تشغيل البرنامج مرة اخري  " & vbNewLine & "Activation completed successfully .. Please restart the program again", MsgBoxStyle.Information, "نجـــاح عمليـــة التنشيـــط..Successful activation")
            End

        Catch ex As Exception

            Dim st As New StackTrace(ex, True)

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try

    End Sub


    ''' <summary>
    ''' Shows or hides Txttpc, whose text activateok writes to custno.
    ''' </summary>
    Private Sub Label4_Click(sender As System.Object, e As System.EventArgs) Handles Label4.Click
        Try

            If Txttpc.Visible = False Then
                Me.Txttpc.Visible = True
            ElseIf Txttpc.Visible = True Then
                Me.Txttpc.Visible = False
            End If

        Catch ex As Exception

            Dim st As New StackTrace(ex, True)

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides TxtCpu, which load and selectserial leave hidden.
    ''' </summary>
    Private Sub Label5_Click(sender As System.Object, e As System.EventArgs) Handles Label5.Click

        Try

            If TxtCpu.Visible = False Then
                Me.TxtCpu.Visible = True
            ElseIf TxtCpu.Visible = True Then
                Me.TxtCpu.Visible = False
            End If

        Catch ex As Exception

            Dim st As New StackTrace(ex, True)

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
End Class
