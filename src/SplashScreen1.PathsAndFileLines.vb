Partial Public NotInheritable Class SplashScreen1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the program's connection settings, opens the database and reads the folders of the
    ''' Path table into the path globals. With no paths set, the path window opens and the
    ''' splash goes no further; otherwise CallPathResult lets the loading go on.
    ''' </summary>
    Private Sub CALL_PATH()
        Try
            CallPathResult = False
            ProgFolder_PATH = Application.StartupPath
            Sfiles_PATH = Application.StartupPath
            SqlServer_Name = My.Settings.SqlServerName
            SqlDb_Name = My.Settings.SqlDbName
            SqlUserName = My.Settings.SqlUserName
            SqlPwd = My.Settings.SqlPwd
            SqlProviderStr = "Provider=sqloledb;Data Source=" & Trim(SqlServer_Name) & ";Initial Catalog=" & Trim(SqlDb_Name) & ";User Id=" & Trim(SqlUserName) & ";Password=" & Trim(SqlPwd) & ";"

            Dim mSQLCON As New ADODB.Connection
            Dim mReco As New ADODB.Recordset
            mSQLCON.Open(SqlProviderStr)
            SqlConnStatus = True
            mReco.Open("SELECT * from path", mSQLCON, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            With mReco
                If .BOF And .EOF Then
                    .Close()
                    mSQLCON.Close()
                    Apppath.ShowDialog()
                    Exit Sub
                End If
                .MoveFirst()
                DATA_PATH = Trim(.Fields("datapath").Value.ToString)
                OriDATA_PATH = DATA_PATH
                DES_PATH = Trim(.Fields("despath").Value.ToString)
                PHOTO_PATH = Trim(.Fields("PHOTOPATH").Value.ToString)
                ' Joined with the system's separator: GDI+ (Image.FromFile) takes the path as it is.
                Img_PATH = IO.Path.Combine(ProgFolder_PATH, "Images")
                SHEAR_PHOTO = Trim(.Fields("shearpath").Value.ToString)
                Temp_Path = Trim(.Fields("temppath").Value.ToString)
                BAk_PATH = Trim(.Fields("BakPath").Value.ToString)
                Update_PATH = Trim(.Fields("UpdatePath").Value.ToString)
                ' What Reg_Gvariable_Path (MDIParent1) saved when the program last closed.
                FlpPageNo = Val(.Fields("InterFacePage").Value.ToString)
                AccSearchType = Val(.Fields("AccSearchType").Value.ToString)
                StockSearchType = Val(.Fields("StokSearchType").Value.ToString)
                RoomNo = Val(.Fields("RoomInfo").Value.ToString)
                .Close()
            End With
            mSQLCON.Close()
            If DATA_PATH = "" Or DES_PATH = "" Or Temp_Path = "" Then
                Apppath.ShowDialog()
                Exit Sub
            End If
            CallPathResult = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Fills LinesOri with the 30 lines that CreatProtFile writes in shuffled order.
    ''' </summary>
    Private Sub CreatLines()
        LinesOri.Clear()
        Dim rand As New Random
        For I = 0 To 29
            LinesOri.Add(CStr(rand.Next(100000000, 999999999)))
        Next
    End Sub

End Class
