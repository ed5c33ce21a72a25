' Runs the startup sequence when the splash form appears. It first deletes a leftover database
' file, then, if VouHasxRecs(10000) returns True, requires a matching customer id and a "stock01"
' or "Accounts01" feature, or else ends the process. After that it steps Prg1 and Lbl1 through
' fixed stages while calling TestProtectFile, CpuId, prepare, prog_information and
' ReadAllCloactions in that order. Any exception is passed to ERROR_CODE, and the handler returns.
Imports System.IO
Imports Microsoft
Partial Public NotInheritable Class SplashScreen1
    Inherits System.Windows.Forms.Form

    Private Sub SplashScreen1_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Try
            ' When CallPathResult is False nothing runs, not even the progress display.
            If CallPathResult = False Then Exit Sub
            If File.Exists(Form35.SystemDir() & "\NshWfc.Mdb") = True Then
                Kill(Form35.SystemDir() & "\NshWfc.Mdb")
            End If
            Dim vouNoLimitVou As Boolean = False
            Dim Features As New List(Of String)
            Features.Clear()
            Dim hasValidVoucher As Boolean = VouHasxRecs(10000)
            If hasValidVoucher Then
                If File.Exists(Form35.SystemDir() & "\NshWfc.dll") = True Then
                    ' Drops the first character of the trimmed id, so "A1234" becomes "1234",
                    ' which the loop below pads with zeros to "12340000". The length comes from
                    ' the untrimmed GetCustId value.
                    Dim Info_CustId As String = Microsoft.VisualBasic.Mid(Trim(GetCustId), 2, CType(Microsoft.VisualBasic.Len(GetCustId) - 1, Int32))
                    If Microsoft.VisualBasic.Len(Info_CustId) < 8 Then
                        For _i As Integer = 1 To 8 - Microsoft.VisualBasic.Len(Info_CustId)
                            Info_CustId = Info_CustId & "0"
                        Next
                    End If
                    Dim Prot_CustId As String
                    Prot_CustId = ReadCustIdFromProtFile()
                    ' Unless the two ids match after trimming, Features stays empty and
                    ' vouNoLimitVou stays False.
                    If Trim(Prot_CustId) = Trim(Info_CustId) Then
                        Features = ACCReadActivation(1)
                        If Features.Contains("stock01") Or Features.Contains("Accounts01") Then vouNoLimitVou = True
                    End If
                End If
                ' Reached whenever VouHasxRecs is True and the dll is missing, the ids differ, or
                ' neither feature is present. Every path through this block ends the process with
                ' End, whichever button is returned.
                If Not vouNoLimitVou Then
                    Dim DRes As Integer = MessageBox.Show("عفــوا لقد انتهت المهله التجريبية لهذا التطبيق .. برجاء الاتصال بمورد النظام " & vbCrLf & "Fabrikam Programs" & vbCrLf & "  النسخة لحالية غير مرخصه برجاء التنشيط الان", "رساله تنبيه", MessageBoxButtons.OK)
                    If DRes = vbYes Then
                        End
                    Else : End
                    End If
                    End
                End If

            End If
            ' Progress goes 10, 20, 30, 40, 60, 80/90, 95, 100, with a Refresh after each step so
            ' the bar and label repaint while the loaders run synchronously in this handler.
            Prg1.Minimum = 0
            Prg1.Maximum = 100
            Prg1.Value = 0
            Prg1.Visible = True
            Lbl1.Text = ""
            Lbl1.Text = " Get General Information"
            Lbl1.Refresh()
            Dim Sysdir As String
            Sysdir = Form35.SystemDir()
            Prg1.Value = 10 : Prg1.Refresh()
            Lbl1.Text = ""
            Lbl1.Text = " Check Information "
            Lbl1.Refresh()
            TestProtectFile()
            Prg1.Value = 20
            Prg1.Refresh()

            CpuId() : Prg1.Value = 30
            Prg1.Refresh()

            Prg1.Value = 40
            Prg1.Refresh()
            Lbl1.Text = ""
            Lbl1.Text = " Read S.P Data "
            Lbl1.Refresh()
            prepare()
            Prg1.Value = 60
            Prg1.Refresh()
            Lbl1.Text = ""
            Lbl1.Text = " Reading Program Tracks "
            Lbl1.Refresh()
            Prg1.Refresh()
            Prg1.Value = 80
            Prg1.Value = 90
            Prg1.Refresh()
            Lbl1.Text = ""
            Lbl1.Text = " Read general information for program "
            Lbl1.Refresh()
            prog_information()
            Prg1.Value = 90
            Prg1.Refresh()
            Lbl1.Text = ""
            Lbl1.Text = " Read W.H Data "
            Lbl1.Refresh()
            ReadAllCloactions()
            Prg1.Value = 95
            Prg1.Refresh()
            Lbl1.Text = ""
            Lbl1.Text = " Welcome to Fabrikam World "
            Lbl1.Refresh()
            Prg1.Value = 100
            Prg1.Refresh()

        Catch ex As Exception
            Dim trace = New System.Diagnostics.StackTrace(ex, True)
            ' Reports the error text, the form and method name, the error number, and the part of
            ' the file-info stack trace after its last "e".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(trace.ToString, Len(trace.ToString) - trace.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
    End Sub

End Class
