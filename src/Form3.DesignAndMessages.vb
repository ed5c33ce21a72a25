' Fills this form's pick lists and applies its stored layout and captions from OLE DB databases,
' and returns to the home page when the form closes. curr_items loads currencies from a
' branch-specific database file. INT_DESIGN loads account types from ACCTYPES into combo boxes
' grouped by TASK and moves MDIParent1's progress bar in thirds. DESIGN_PROPERTIES reads one
' settings row per control in CTR_COLL from EFIXTREE and applies size, position, colours and text.
' INT_DESIGN shows entries 31 and 5 of MSGS_FTRE, which msges fills, so msges has to run first.
Imports System.Data.OleDb

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

#Region "DECLARE"

    Public WithEvents LblvatNo As System.Windows.Forms.Label
    Public WithEvents LblSubType1 As System.Windows.Forms.Label

#End Region

    ''''---------------------------------------
    Private Sub Ftree_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Call HomePageShow()
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) + ":" + Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub curr_items()

        Try

            ''==========
            CombCurr.Items.Clear()
            ' The file and table names carry the branch number, so Brn_NO 3 reads curr3.MDB and
            ' table CURR3, ordered by DNUM.
            Call GFILL_cmbbox(Trim(DATA_PATH & "\" & "curr" & Brn_NO & ".MDB"), "SELECT * FROM CURR" & Brn_NO & " ORDER BY DNUM ASC", "CURR", CombCurr)
            ''''-------------------------------------------------------

            If (CombCurr.Items.Count > 0) Then
                ' Selecting the first entry means a currency is chosen whenever any exists; an
                ' empty list is left with no selection.
                CombCurr.SelectedIndex = 0
            Else
                CombCurr.SelectedIndex = -1
            End If
            ''---------------------------------------------------------
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) + ":" + Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Checks that ACCTYPES has rows, then fills Combtype0 (TASK '0'), Combtype1 (TASK '1') and
    ''' both Combtype2 and CmbSubtype1 (TASK '2'), leaving only Combtype0 visible.
    ''' </summary>
    Private Sub INT_DESIGN()
        Try

            ''''-------------------------------------------------------
            MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Maximum \ 3

            ''''-------------------------------------------------------
            '' ''LOAD ACCOUNT TYPES-----
            Dim CON As New OleDbConnection
            ' The connection is never opened here; each Fill opens and closes it itself because it
            ' is closed when Fill starts.
            CON = New System.Data.OleDb.OleDbConnection(SqlProviderStr)
            Dim da As New Data.OleDb.OleDbDataAdapter
            Dim DT As New DataTable

            ''''-------------------------------------------------------
            da = New Data.OleDb.OleDbDataAdapter("SELECT * FROM ACCTYPES", CON)
            DT = New DataTable("Cust03bl")
            ' This first query only tests whether ACCTYPES has any rows at all before the filtered
            ' loads run.
            da.Fill(DT)
            ''''--------------
            If Not (DT.Rows.Count > 0) Then
                ' With an empty table no combo is filled, but LOCKED and the tab colours below
                ' still run.
                MsgBox(MSGS_FTRE(31), MsgBoxStyle.Critical, MSGS_FTRE(5))
                DT.Clear()
                da.Dispose()
                CON.Close()
            Else
                DT.Clear()
                da.Dispose()

                ''''-------------------------------------------------------
                Combtype0.Visible = True
                '' '' LOAD AMTYPES-------
                Combtype0.Items.Clear()
                ' LANG 0 takes the ACC_TYPEAR column and LANG 1 takes ACC_TYPEER; any other LANG
                ' value adds no items.
                da = New Data.OleDb.OleDbDataAdapter("SELECT * FROM ACCTYPES WHERE TASK = '0' ORDER BY ID ASC", CON)
                DT = New DataTable("Cust03bl")
                da.Fill(DT)
                If DT.Rows.Count > 0 Then
                    For I As Integer = 0 To DT.Rows.Count - 1
                        If LANG = 0 Then
                            Combtype0.Items.Add(Trim(DT.Rows(I)("ACC_TYPEAR").ToString))
                        ElseIf LANG = 1 Then
                            Combtype0.Items.Add(Trim(DT.Rows(I)("ACC_TYPEER").ToString))
                        End If
                    Next
                    If (Combtype0.Items.Count > 0) Then
                        Combtype0.SelectedIndex = 0
                    Else
                        Combtype0.SelectedIndex = -1
                    End If

                End If

                DT.Clear()
                da.Dispose()

                ''''-------------------------------------------------------
                MDIParent1.TPrg1.Value = (2 * MDIParent1.TPrg1.Maximum) \ 3


                Combtype0.Visible = True
                '' '' LOAD AMTYPES-------
                Combtype1.Items.Clear()
                da = New Data.OleDb.OleDbDataAdapter("SELECT * FROM ACCTYPES WHERE TASK = '1'  ORDER BY ID ASC", CON)
                DT = New DataTable("Cust03bl")
                da.Fill(DT)
                If DT.Rows.Count > 0 Then
                    For I As Integer = 0 To DT.Rows.Count - 1
                        If LANG = 0 Then
                            Combtype1.Items.Add(Trim(DT.Rows(I)("ACC_TYPEAR").ToString))
                        ElseIf LANG = 1 Then
                            Combtype1.Items.Add(Trim(DT.Rows(I)("ACC_TYPEER").ToString))
                        End If
                    Next
                    ' Unlike the other lists, an empty Combtype1 is not given SelectedIndex -1
                    ' here.
                    If (Combtype1.Items.Count > 0) Then
                        Combtype1.SelectedIndex = 0
                    End If

                End If
                DT.Clear()
                da.Dispose()

                Combtype0.Visible = True
                '' '' LOAD AMTYPES-------
                Combtype2.Items.Clear()
                CmbSubtype1.Items.Clear()
                ' Both lists get the same names in the same order, so a given index means the same
                ' TASK '2' row in each.
                da = New Data.OleDb.OleDbDataAdapter("SELECT * FROM ACCTYPES WHERE TASK = '2' ORDER BY ID ASC", CON)
                DT = New DataTable("Cust03bl")
                da.Fill(DT)
                If DT.Rows.Count > 0 Then
                    For I As Integer = 0 To DT.Rows.Count - 1
                        If LANG = 0 Then
                            Combtype2.Items.Add(Trim(DT.Rows(I)("ACC_TYPEAR").ToString))
                            CmbSubtype1.Items.Add(Trim(DT.Rows(I)("ACC_TYPEAR").ToString))
                        ElseIf LANG = 1 Then
                            Combtype2.Items.Add(Trim(DT.Rows(I)("ACC_TYPEER").ToString))
                            CmbSubtype1.Items.Add(Trim(DT.Rows(I)("ACC_TYPEER").ToString))
                        End If
                    Next
                    If (Combtype2.Items.Count > 0) Then
                        Combtype2.SelectedIndex = 0
                    Else
                        Combtype2.SelectedIndex = -1
                    End If
                    ''''----------------
                    If (CmbSubtype1.Items.Count > 0) Then
                        CmbSubtype1.SelectedIndex = 0
                    Else
                        CmbSubtype1.SelectedIndex = -1
                    End If
                End If

                DT.Clear()
                da.Dispose()
                ''''-------------------------------------------------------
                MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Maximum
                ' The bar is set to its maximum and then hidden, so the full value is never shown.
                MDIParent1.TPrg1.Visible = False
                ''''-------------------------------------------------------

                CON.Close()
                ''''------------------------------
                Chkgeneral.Checked = True

                ' After loading, the general check box is set, the other type lists are hidden and
                ' saving stays off until something changes these.
                Combtype1.Visible = False
                CmbSubtype1.Visible = False
                Combtype2.Visible = False
                BtnSave.Enabled = False
            End If

            Call LOCKED()
            ' All three tabs take GBR3's background colour so they match the group box.
            TabPage1.BackColor = GBR3.BackColor
            TabPage2.BackColor = GBR3.BackColor
            TabPage3.BackColor = GBR3.BackColor
            ''''---------------------------------------
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) + ":" + Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Uses one open connection for all queries. It first reads the font from the TASK '002' row,
    ''' then looks up each control's row by name and applies only the fields that are not blank.
    ''' </summary>
    Private Sub DESIGN_PROPERTIES()
        Dim CON As New OleDbConnection
        Try

            ''' Langues Display ***********************************************************************

            CON = New OleDbConnection(SqlProviderStr)
            ' Opening once lets every Fill in the loop reuse the connection instead of opening and
            ' closing it per control.
            CON.Open()
            Dim da As New Data.OleDb.OleDbDataAdapter
            Dim DT As New DataTable
            da = New Data.OleDb.OleDbDataAdapter("SELECT * FROM EFIXTREE WHERE TASK = '002' ORDER BY TASK", CON)
            DT = New DataTable("Cust2303bl")
            da.Fill(DT)
            If DT.Rows.Count > 0 Then
                ' A field counts as set only when its trimmed text is not empty, since Nothing
                ' compares equal to an empty string. Without a TASK '002' row, the name falls back
                ' to Tahoma while FONT_SIZE keeps its earlier value.
                If Trim(DT.Rows(0)("HEADA").ToString) <> Nothing Then FONT_NAME = DT.Rows(0)("HEADA").ToString Else FONT_NAME = "Tahoma"
                If Trim(DT.Rows(0)("WIDTH").ToString) <> Nothing Then FONT_SIZE = DT.Rows(0)("WIDTH") Else FONT_SIZE = 10
            Else
                FONT_NAME = "Tahoma"
            End If


            DT.Clear()
            da.Dispose()

            ' Ctrl is typed Object, so every property set below is resolved at run time. A control
            ' without one of the named properties throws, and the Catch then skips all remaining
            ' controls.
            For Each Ctrl As Object In CTR_COLL

                '' 'DESIGN PROP

                da = New Data.OleDb.OleDbDataAdapter("SELECT * FROM EFIXTREE WHERE FIELD = ? ORDER BY TASK", CON)
                ' OLE DB matches the ? placeholder by position, so the parameter name does not
                ' matter.
                da.SelectCommand.Parameters.AddWithValue("@FIELD", CStr(Ctrl.Name))

                DT = New DataTable("Cust2303bl")
                da.Fill(DT)
                If DT.Rows.Count > 0 Then
                    ' The font is applied only to controls that have a settings row; the others
                    ' keep their designer font.
                    Ctrl.Font = New Font(FONT_NAME, FONT_SIZE, System.Drawing.FontStyle.Regular)

                    If Trim(DT.Rows(0)("HEIGHT").ToString) <> Nothing Then Ctrl.Height = DT.Rows(0)("HEIGHT")
                    If Ctrl.Name = "MDIParent1.TPrg1" Then MsgBox(Ctrl.Name)

                    If Trim(DT.Rows(0)("WIDTH").ToString) <> Nothing Then Ctrl.Width = DT.Rows(0)("WIDTH")

                    If Trim(DT.Rows(0)("TOP").ToString) <> Nothing Then Ctrl.Top = DT.Rows(0)("TOP")

                    ''''BCOLOR
                    If Trim(DT.Rows(0)("BAKCOLOR").ToString) <> Nothing Then Ctrl.BackColor = Color.FromKnownColor(Val(DT.Rows(0)("BAKCOLOR")))
                    ' '''----
                    If Trim(DT.Rows(0)("FORCOLOR").ToString) <> Nothing Then Ctrl.ForeColor = Color.FromKnownColor(Val(DT.Rows(0)("FORCOLOR")))

                    ' Val gives a Double, and any nonzero value becomes True; for example "1"
                    ' shows the control and "0" hides it.
                    If Trim(DT.Rows(0)("SDIS").ToString) <> Nothing Then Ctrl.Visible = Val(DT.Rows(0)("SDIS"))
                    If Trim(DT.Rows(0)("ENABLE").ToString) <> Nothing Then Ctrl.Enabled = Val(DT.Rows(0)("ENABLE"))

                    ' Caption, left position, right-to-left, alignment and maximum length come
                    ' from the settings when LANG is 0; with LANG 1 only the English caption (HEADE).
                    If LANG = 1 And Trim(DT.Rows(0)("HEADE").ToString) <> Nothing Then Ctrl.Text = DT.Rows(0)("HEADE").ToString
                    ' In the LANG 0 branch, each field is applied only when it is not blank, and
                    ' its stored value is assigned as it stands.
                    If LANG = 0 Then
                        If Trim(DT.Rows(0)("HEADA").ToString) <> Nothing Then Ctrl.Text = DT.Rows(0)("HEADA").ToString
                        If Trim(DT.Rows(0)("LEFTA").ToString) <> Nothing Then Ctrl.Left = DT.Rows(0)("LEFTA")
                        If Trim(DT.Rows(0)("RTLA").ToString) <> Nothing Then Ctrl.RightToLeft = DT.Rows(0)("RTLA")
                        If Trim(DT.Rows(0)("TXTALIN").ToString) <> Nothing Then Ctrl.TEXTALIGN = DT.Rows(0)("TXTALIN")

                        If Trim(DT.Rows(0)("MAXLEN").ToString) <> Nothing Then Ctrl.MaxLength = DT.Rows(0)("MAXLEN")
                    End If
                Else

                End If


                DT.Clear()
                da.Dispose()
            Next

            CON.Close()

            ''''----------------
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) + ":" + Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        Finally
            ' Finally closes the connection also after an error; closing an already closed
            ' connection does nothing.
            CON.Close()
        End Try
    End Sub
    Private Sub msges()
        MSGS_FTRE.Clear()
        ' Replaces MSGS_FTRE with the TASK '900' rows from EFIXTREE.MDB under DES_PATH, ordered by
        ' IndexNO, so a message's list position follows that order; PIC and ObjNotes are the
        ' columns passed to the loader.
        MSGS_FTRE = GFilListStrngForMsgs(DES_PATH & "\EFIXTREE" & ".MDB", " EFIXTREE", "SELECT PIC , TASK  , IndexNO , ObjNotes FROM EFIXTREE WHERE TASK= " & "'" & "900" & "'" & " ORDER BY IndexNO ASC", "PIC", "ObjNotes")
    End Sub

End Class
