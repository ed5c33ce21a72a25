Imports System.Data.OleDb
Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Backup window (menu "النسخ الاحتياطي"). BakUpProcGoExit is also called by MDIParent1 when the
''' program closes and the backup period (BkpPrd) has passed.
''' </summary>
Public Class Form96

    ''' <summary>
    ''' When LANG is 1 the captions switch to English and the layout to left-to-right; any other
    ''' LANG keeps the designer's captions. The path box is then filled from BAk_PATH, and the last
    ''' backup date is shown only when some Path row has LstBkpDate set.
    ''' </summary>
    Private Sub Form96_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            If LANG = 1 Then
                Me.Text = "Backup"
                Lbl1.Text = "Backup path"
                Lbl2.Text = "Last backup"
                BtnBakUp.Text = "Run backup"
                BtnExit.Text = "Exit"
                Me.RightToLeft = Windows.Forms.RightToLeft.No
            End If
            ' Edits to this box are used by BtnBakUp and BtnBrowse but are not written back to
            ' BAk_PATH here.
            TxtBakPath.Text = Trim(BAk_PATH)
            ' The same query serves first as a test and then as the source of the date, so
            ' LblLastBkp keeps its designer text when no Path row holds a date yet.
            If GetGeneralBoolean01("", " Path ", "Select * from path Where LstBkpDate IS NOT NULL ") = True Then
                LblLastBkp.Text = GetGeneralDate("", " Path ", "Select * from path Where LstBkpDate IS NOT NULL ", "LstBkpDate")
            End If
        Catch ex As Exception
            ' Failures are logged through ERROR_CODE with the window title and method name and are
            ' not rethrown, so the window still opens with whatever was set before the failure.
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form96_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Runs on every close, whether from BtnExit or from the window's own close box.
            HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBrowse.Click
        ' The dialog starts in the typed folder only when that folder exists; Cancel leaves the
        ' box as it was.
        If Directory.Exists(Trim(TxtBakPath.Text)) Then FBD1.SelectedPath = Trim(TxtBakPath.Text)
        If FBD1.ShowDialog() = Windows.Forms.DialogResult.OK Then TxtBakPath.Text = FBD1.SelectedPath
    End Sub

    Private Sub BtnBakUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBakUp.Click
        Try
            ' A blank path returns without a message and writes nothing.
            If Trim(TxtBakPath.Text) = "" Then Exit Sub
            ' The name is Bkp plus a two-digit year, month, day, 24-hour hour, minute and second,
            ' so two runs in the same second give the same name and FileMode.Create makes the
            ' second replace the first. The blank folder argument selects DATA_PATH, and the case
            ' value 1 has the result reported in a message.
            If BakUpProcGoExit(Trim(TxtBakPath.Text) & "\Bkp" & DateTime.Now.ToString("yyMMddHHmmss") & ".ZIP", TPrg1, "", 1, TlSp1) Then
                ' Set from the clock here, and only after a True result, so it is a moment later
                ' than the value stored in Path.
                LblLastBkp.Text = Now
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the backup zip TZipFile: the current database file (SqlDb_Name.db in the server
    ''' folder SqlServer_Name) and the data files (*.mdb, *.db) of TDataFolder, or of DATA_PATH when
    ''' TDataFolder is blank. TPrg and TLbl show the progress. TBkpCase 0 runs silently (closing the
    ''' program); any other value reports the result in a message. On success the date goes into
    ''' Path.LstBkpDate, which the closing check reads.
    ''' </summary>
    Public Function BakUpProcGoExit(ByVal TZipFile As String, ByVal TPrg As ToolStripProgressBar, ByVal TDataFolder As String, ByVal TBkpCase As Integer, ByVal TLbl As ToolStripItem) As Boolean
        ' Full paths to be zipped, with the main database first when it is found.
        Dim TFiles As New List(Of String)
        Try
            If Trim(TDataFolder) = "" Then TDataFolder = Trim(DATA_PATH)
            ' For example, a server folder C:\Srv and a database name Acc give C:\Srv\Acc.db.
            Dim TMainDb As String = Path.Combine(Trim(SqlServer_Name), Trim(SqlDb_Name) & ".db")
            If Trim(SqlDb_Name) <> "" AndAlso File.Exists(TMainDb) Then TFiles.Add(TMainDb)
            If TDataFolder <> "" AndAlso Directory.Exists(TDataFolder) Then
                ' Only files directly in the folder are listed, not those in its subfolders.
                For Each TFile As String In Directory.GetFiles(TDataFolder)
                    ' The extension is lowercased so that .MDB and .DB match as well.
                    Dim TExt As String = LCase(Path.GetExtension(TFile))
                    ' Comparing full paths while ignoring case keeps the main database from being
                    ' listed a second time when it also sits in the data folder.
                    If (TExt = ".mdb" Or TExt = ".db") AndAlso Not TFiles.Exists(Function(x) String.Equals(Path.GetFullPath(x), Path.GetFullPath(TFile), StringComparison.OrdinalIgnoreCase)) Then
                        TFiles.Add(TFile)
                    End If
                Next
            End If
            ' With nothing to copy, no zip is created and LstBkpDate is left unchanged.
            If TFiles.Count = 0 Then
                If TBkpCase <> 0 Then MsgBox("لا توجد ملفات بيانات للنسخ" & vbNewLine & "There are no data files to back up", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Return False
            End If

            Dim TZipFolder As String = Path.GetDirectoryName(TZipFile)
            ' A bare file name gives an empty folder, and the zip is then written relative to the
            ' current directory.
            If TZipFolder <> "" AndAlso Not Directory.Exists(TZipFolder) Then Directory.CreateDirectory(TZipFolder)

            If TPrg IsNot Nothing Then
                TPrg.Minimum = 0
                ' One step per file: three files give a range of 0 to 3.
                TPrg.Maximum = TFiles.Count
                TPrg.Value = 0
                TPrg.Visible = True
            End If
            If TLbl IsNot Nothing Then
                TLbl.Visible = True
                TLbl.Text = "Backup .. " & TZipFile
            End If

            ' The files are read with FileShare.ReadWrite, so a database the program still holds
            ' open is copied as well.
            Using TZipStream As New FileStream(TZipFile, FileMode.Create, FileAccess.ReadWrite)
                ' The archive is completed when it is disposed, so the zip file is whole only
                ' after this Using block ends, which is before the date is recorded below.
                Using TZip As New ZipArchive(TZipStream, ZipArchiveMode.Create)
                    For Each TFile As String In TFiles
                        If TLbl IsNot Nothing Then TLbl.Text = "Backup .. " & Path.GetFileName(TFile)
                        ' Entries carry the file name only, with no folder part.
                        Dim TEntry As ZipArchiveEntry = TZip.CreateEntry(Path.GetFileName(TFile), CompressionLevel.Optimal)
                        TEntry.LastWriteTime = File.GetLastWriteTime(TFile)
                        Using TSrc As New FileStream(TFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                            Using TDst As Stream = TEntry.Open()
                                TSrc.CopyTo(TDst)
                            End Using
                        End Using
                        If TPrg IsNot Nothing Then TPrg.Value += 1
                        ' Lets the bar and label repaint between files and lets other window
                        ' events run during the copy.
                        Application.DoEvents()
                    Next
                End Using
            End Using

            ' The date is stored only after the zip has been closed without error. The UPDATE has
            ' no WHERE clause, so every Path row gets it, and the OLE DB placeholder ? is filled
            ' by position.
            Dim TConn As New OleDbConnection(SqlProviderStr)
            TConn.Open()
            Dim TCmd As New OleDbCommand("UPDATE Path SET LstBkpDate = ? ", TConn)
            TCmd.Parameters.AddWithValue("?", Now)
            TCmd.ExecuteNonQuery()
            TCmd.Dispose()
            TConn.Close()

            If TPrg IsNot Nothing Then TPrg.Visible = False
            If TLbl IsNot Nothing Then TLbl.Text = "End .. Backup"
            If TBkpCase <> 0 Then MsgBox("تم النسخ الاحتياطي بنجاح" & vbNewLine & "Backup completed" & vbNewLine & TZipFile, MsgBoxStyle.Information, "رسالة .. Message")
            Return True
        Catch ex As Exception
            ' Any failure returns False; when it comes before the UPDATE, LstBkpDate keeps its old
            ' value.
            If TPrg IsNot Nothing Then TPrg.Visible = False
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Return False
        End Try
    End Function

End Class
