' Builds a desktop of flat icon buttons from the DesDeskTop table and routes clicks on them to
' methods of MDIParent1. AddIconsFromMdb02 turns each row with Tdis = 1 and TaskType = 0 into a
' styled button placed in the flow panel its ContainerName names, then attaches Button1_Click to
' every button in those nine panels. On click, the button name minus its leading "B" is looked up
' again by getprocedure to get the TOpenForm value, which CallByName invokes on MDIParent1 while
' the shared DocTypeNo holds the button's Tag. Each method sends failures to ERROR_CODE instead of
' rethrowing.
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    Private Sub AddIconsFromMdb02()
        ' The connection and recordset are declared outside Try so the Catch block can still close
        ' them.
        Dim MyCn1 As New ADODB.Connection
        Dim RsRecordSet As New ADODB.Recordset
        Try

            Dim img As Button = New Button
            Dim ML = 0
            Dim MT = 0
            Dim MR = 0
            Dim MB = 0
            Dim wFontName = ""
            Dim wSize As Integer
            Dim wObjWidth As Integer
            Dim wObjHeight As Integer
            Dim wBtColor As Color = Color.Empty
            Dim wFoColor As Color = Color.Empty
            MyCn1.Open(SqlProviderStr)

            With RsRecordSet
                ' Cursor type 1 and lock type 2 are the ADO keyset cursor and pessimistic lock
                ' values.
                .Open("SELECT * from DesDeskTop WHere Tdis = 1 And TaskType = 0 ", MyCn1, 1, 2)
                ' BOF and EOF both true means no rows, so no buttons are created, but the handler
                ' loops below still run over whatever the panels already hold.
                If .BOF And .EOF Then
                Else
                    .MoveFirst()
                    Do Until .EOF = True
                        img = New Button
                        ' The "B" prefix is stripped again in Button1_Click to recover the title,
                        ' e.g. title "Sales" gives name "BSales" and lookup key "Sales".
                        img.Name = "B" & !TIconTitle.Value.ToString
                        img.Tag = !DocType.Value.ToString
                        ' A null column's ToString is empty, so null and blank colour values both
                        ' fall back to the defaults.
                        If Trim(!TForColor.Value.ToString) <> "" Then
                            wFoColor = Drawing.Color.FromName(!TForColor.Value.ToString)
                        Else
                            wFoColor = Drawing.Color.FromName("Black")
                        End If
                        img.ForeColor = wFoColor
                        If Trim(!TBakColor.Value.ToString) <> "" Then
                            wBtColor = Drawing.Color.FromName(!TBakColor.Value.ToString)
                        Else
                            wBtColor = Drawing.Color.White
                        End If
                        img.BackColor = wBtColor
                        ' TImagAlighn has no blank check; a null here makes CInt throw, which ends
                        ' the whole load in Catch with earlier buttons already added but no Click
                        ' handlers attached.
                        img.ImageAlign = CInt(!TImagAlighn.Value)
                        ' Each margin side independently falls back to 0 when blank.
                        If Trim(!MrginL.Value.ToString) <> "" Then
                            ML = CInt(!MrginL.Value)
                        Else
                            ML = 0
                        End If
                        If Trim(!Mrgint.Value.ToString) <> "" Then
                            MT = CInt(!Mrgint.Value)
                        Else
                            MT = 0
                        End If
                        If Trim(!Mrginr.Value.ToString) <> "" Then
                            MR = CInt(!Mrginr.Value)
                        Else
                            MR = 0
                        End If
                        If Trim(!Mrginb.Value.ToString) <> "" Then
                            MB = CInt(!Mrginb.Value)
                        Else
                            MB = 0
                        End If
                        img.Margin = New System.Windows.Forms.Padding(ML, MT, MR, MB)
                        ' A blank width or height falls back to 230 by 266 pixels.
                        If Trim(!TObjWidth.Value.ToString) <> "" Then
                            wObjWidth = CInt(!TObjWidth.Value)
                        Else
                            wObjWidth = 230
                        End If
                        If Trim(!TObjHeight.Value.ToString) <> "" Then
                            wObjHeight = CInt(!TObjHeight.Value)
                        Else
                            wObjHeight = 266
                        End If
                        img.Size = New System.Drawing.Size(wObjWidth, wObjHeight)
                        img.Text = !TIconTitle.Value.ToString
                        img.TextAlign = ContentAlignment.BottomCenter
                        If Trim(!TFontName.Value.ToString) <> "" Then
                            wFontName = CStr(!TFontName.Value)
                        Else
                            wFontName = "Times New Roman"
                        End If
                        ' CInt rounds half to even, so a stored size of 10.5 gives 10 and 11.5
                        ' gives 12.
                        If Trim(!TFontSize.Value.ToString) <> "" Then
                            wSize = CInt(!TFontSize.Value)
                        Else
                            wSize = 9
                        End If
                        img.Font = New Font(wFontName, wSize, FontStyle.Bold)
                        If Trim(!TImagPath.Value.ToString) <> "" Then
                            ' Dir returns an empty string for a missing file, so a missing image
                            ' is skipped rather than making Image.FromFile throw.
                            If Dir(Img_PATH + "\" + !TImagPath.Value.ToString) <> "" Then
                                img.Image = Image.FromFile(Img_PATH + "\" + !TImagPath.Value.ToString)
                            End If
                        End If
                        img.FlatStyle = FlatStyle.Flat
                        img.FlatAppearance.BorderSize = 0
                        img.FlatAppearance.BorderColor = Color.White

                        ' Buttons are added disabled, so their Click event does not fire while
                        ' Enabled stays False.
                        img.Enabled = False
                        ' A blank or unlisted container name leaves the button unparented, so it
                        ' is neither shown nor given a Click handler below.
                        If Trim(!ContainerName.Value.ToString) <> "" Then
                            Select Case !ContainerName.Value.ToString
                                Case "FLP1"
                                    FLP1.Controls.Add(img)
                                    FLP1.Refresh()
                                Case "FLP2"
                                    FLP2.Controls.Add(img)
                                    FLP2.Refresh()
                                Case "FLP3"
                                    FLP3.Controls.Add(img)
                                    FLP3.Refresh()
                                Case "FLP6"
                                    FLP6.Controls.Add(img)
                                    FLP6.Refresh()
                                Case "FLP7"
                                    FLP7.Controls.Add(img)
                                    FLP7.Refresh()
                                Case "FLP8"
                                    FLP8.Controls.Add(img)
                                    FLP8.Refresh()
                                Case "FLP12"
                                    FLP12.Controls.Add(img)
                                    FLP12.Refresh()
                                Case "FLP13"
                                    FLP13.Controls.Add(img)
                                    FLP13.Refresh()
                                Case "FLP14"
                                    FLP14.Controls.Add(img)
                                    FLP14.Refresh()

                            End Select
                        End If
                        .MoveNext()
                    Loop
                End If
            End With
            RsRecordSet.Close()
            RsRecordSet = Nothing
            MyCn1.Close()
            Dim p As Button = Nothing

            ' Every Button in each panel gets the handler, including ones not created above; each
            ' further call of this method adds another handler, so a button already present would
            ' run Button1_Click once per call.
            For Each c As Control In Me.FLP1.Controls
                If (TypeOf c Is Button) Then
                    img = c
                    AddHandler img.Click, AddressOf Button1_Click
                End If
            Next
            For Each c As Control In Me.FLP2.Controls
                If (TypeOf c Is Button) Then
                    img = c
                    AddHandler img.Click, AddressOf Button1_Click
                End If
            Next

            For Each c As Control In Me.FLP3.Controls
                If (TypeOf c Is Button) Then
                    img = c
                    AddHandler img.Click, AddressOf Button1_Click
                End If
            Next

            For Each c As Control In Me.FLP6.Controls
                If (TypeOf c Is Button) Then
                    img = c
                    AddHandler img.Click, AddressOf Button1_Click
                End If
            Next

            For Each c As Control In Me.FLP7.Controls
                If (TypeOf c Is Button) Then
                    img = c
                    AddHandler img.Click, AddressOf Button1_Click
                End If
            Next

            For Each c As Control In Me.FLP8.Controls
                If (TypeOf c Is Button) Then
                    img = c
                    AddHandler img.Click, AddressOf Button1_Click
                End If
            Next

            For Each c As Control In Me.FLP12.Controls
                If (TypeOf c Is Button) Then
                    img = c
                    AddHandler img.Click, AddressOf Button1_Click
                End If
            Next

            For Each c As Control In Me.FLP13.Controls
                If (TypeOf c Is Button) Then
                    img = c
                    AddHandler img.Click, AddressOf Button1_Click
                End If
            Next

            For Each c As Control In Me.FLP14.Controls
                If (TypeOf c Is Button) Then
                    img = c
                    AddHandler img.Click, AddressOf Button1_Click
                End If
            Next


        Catch ex As Exception
            ' State 0 is the ADO closed state, so only objects still open are closed here.
            If RsRecordSet IsNot Nothing AndAlso RsRecordSet.State <> 0 Then RsRecordSet.Close()
            If MyCn1.State <> 0 Then MyCn1.Close()
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Reads Tag and Name late-bound from sender and invokes a method named by the database on
    ''' MDIParent1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' DocTypeNo carries the row's DocType to whatever method is invoked and is cleared on
            ' both the success and failure paths, so it does not leak into later calls.
            DocTypeNo = sender.tag
            ' Mid from position 2 for Len-1 characters drops only the leading "B"; if no row or no
            ' TOpenForm is found the method name is empty and CallByName throws, ending in Catch.
            Call CallByName(MDIParent1, getprocedure(Mid(Trim(sender.name), 2, Len(Trim(sender.name)) - 1)), CallType.Method)
            DocTypeNo = ""
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            DocTypeNo = ""
            Me.Cursor = Cursors.Arrow
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Returns the TOpenForm text of the first row whose TIconTitle equals BtnName, an empty string
    ''' when there is no such row or the column is blank, and Nothing when an exception is caught
    ''' before the assignment.
    ''' </summary>
    Private Function getprocedure(ByVal BtnName As String)
        Try
            Dim FstrSQL = ""
            Dim MyCn1 As New ADODB.Connection
            MyCn1.Open(SqlProviderStr)

            Dim RsRecordSet As New ADODB.Recordset
            With RsRecordSet
                ' Single quotes are doubled so a title such as Tom's is queried as 'Tom''s'.
                .Open("SELECT * from DesDeskTop where TIconTitle = '" & Replace(BtnName, "'", "''") & "' ", MyCn1, 1, 2)
                ' = binds tighter than And, so this reads as .BOF And (.EOF = True), the same
                ' empty-result test as in AddIconsFromMdb02.
                If .BOF And .EOF = True Then
                Else
                    If Trim(!TOpenForm.Value.ToString) <> "" Then
                        FstrSQL = !TOpenForm.Value.ToString
                    End If
                End If
            End With
            RsRecordSet.Close()
            RsRecordSet = Nothing
            MyCn1.Close()
            getprocedure = FstrSQL
        Catch ex As Exception

            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Creates a form by its class name through reflection and shows it as an MDI child; no return
    ''' value is assigned, so callers get Nothing.
    ''' </summary>
    Private Function displayForm(ByVal myFormName)
        Try
            If Trim(myFormName.ToString) = "" Then Exit Function
            ' Nothing is opened while SYS_ENTER_OK is 0.
            If SYS_ENTER_OK = 0 Then Exit Function

            Dim ChildForm As Form
            Dim ME_NAME As String = CStr(myFormName)
            ' The type name is the product name plus the form name, e.g. a product "App" and form
            ' "Form5" give "App.Form5"; the class must live in that namespace to be found.
            Dim ClassName As String = Application.ProductName & "." & ME_NAME
            ' Passing True, True makes the lookup case-insensitive and throws when no such type
            ' exists, which lands in Catch before FORMZ is hidden.
            Dim ClsTye As Type = Type.GetType(ClassName, True, True)
            ChildForm = Activator.CreateInstance(ClsTye)
            ' FORMZ is hidden only after the new form has been created successfully.
            FORMZ.Hide()
            ChildForm.MdiParent = MDIParent1
            ChildForm.WindowState = FormWindowState.Normal
            ChildForm.RightToLeft = Windows.Forms.RightToLeft.Yes
            ChildForm.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Performs the same lookup as getprocedure and returns the same value under the same empty and
    ''' failure rules.
    ''' </summary>
    Private Function opend_form(ByVal BtnName As String)

        Try

            Dim FstrSQL = ""
            Dim MyCn1 As New ADODB.Connection
            MyCn1.Open(SqlProviderStr)

            Dim RsRecordSet As New ADODB.Recordset
            With RsRecordSet
                .Open("SELECT * from DesDeskTop where TIconTitle = '" & Replace(BtnName, "'", "''") & "' ", MyCn1, 1, 2)
                If .BOF And .EOF = True Then
                Else
                    If Trim(!TOpenForm.Value.ToString) <> "" Then
                        FstrSQL = !TOpenForm.Value.ToString
                    End If
                End If
            End With
            RsRecordSet.Close()
            RsRecordSet = Nothing
            MyCn1.Close()
            opend_form = FstrSQL
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Forwards the click with its original sender and arguments to MDIParent1's primary trial
    ''' balance menu handler.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            MDIParent1.PrimaryTrailBalanceMenu_Click(sender, e)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Forwards the click with its original sender and arguments to MDIParent1's secondary trial
    ''' balance menu handler.
    ''' </summary>
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            MDIParent1.SecondaryTrailbalanceMenu_Click(sender, e)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Forwards the click with its original sender and arguments to MDIParent1's statement of
    ''' account menu handler.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            MDIParent1.StatmentOfAccountMenu_Click(sender, e)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
    End Sub

End Class
