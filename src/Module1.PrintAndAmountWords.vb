' Draws print-layout items onto a PrintPageEventArgs page, spells numeric amounts out as Arabic
' words, and checks whether a folder's files are held open elsewhere. GoPrint picks a drawing
' action from SKind and, for text, a formatting rule from FType. The "NT" rule passes a
' two-decimal number to go, which counts the integer digits and calls the matching digit-count
' speller. The spellers share module-level strings: FOURDIGIT leaves ONEGO, FIVEDIGIT leaves TWOGO
' and SIXDIGITS leaves THREEGO, and the larger spellers call the smaller ones first and then read
' those values, so each call overwrites what the previous one left. Every speller writes its text
' to result_R, and RY holds the trailing word taken from the GArOmla or GEnOmla values.
Imports ADODB
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices


Partial Module Module1




    ''' <summary>
    ''' Draws one item inside ra. SKind "01" or "02" draws TData as text, "03" a horizontal line
    ''' along ra's top edge, "04" a vertical line along its left edge, "09" a brush-filled rectangle
    ''' with a black outline, and "17" an image file. Any other SKind draws nothing. The font is
    ''' created and disposed on each call, and only for the text kinds.
    ''' </summary>
    Private Function GoPrint(e As System.Drawing.Printing.PrintPageEventArgs, SKind As String, FType As String, font_style As FontStyle, f_name As String, F_Size As Integer, FColor As Brush, TData As String, ra As RectangleF, format1 As StringFormat, SColor As Pen)

        Select Case SKind
            Case "01", "02"

                Using myfont As New Font(f_name, F_Size, font_style, GraphicsUnit.Point)
                    Select Case FType
                        Case "S"

                            e.Graphics.DrawString(TData, myfont, FColor, ra, format1)

                        Case "N"

                            ' Gives two decimals with GroupDigits off, so 1234.5 prints as 1234.50
                            ' with no thousands separator.
                            e.Graphics.DrawString(FormatNumber(TData, 2, , , TriState.False), myfont, FColor, ra, format1)

                        Case "NT"

                            ' The no-grouping format matters here because go counts the characters
                            ' before the decimal point. "1234.50" has four integer digits and is
                            ' spelled by SEVENDIDTS; a separator would be counted as a digit.
                            e.Graphics.DrawString(CStr(go(FormatNumber(TData, 2, , , TriState.False))), myfont, FColor, ra, format1)

                        Case "D"

                            ' TData must parse as a date, and the output is always day/month/year
                            ' whatever the culture.
                            e.Graphics.DrawString(Format(DateValue(TData), "dd/MM/yyyy"), myfont, FColor, ra, format1)

                        Case "T"

                            e.Graphics.DrawString(CStr(TimeValue(TData)), myfont, FColor, ra, format1)
                        ' D0 and DT ignore TData and print the current date or time in the system
                        ' short format.
                        Case "D0"
                            e.Graphics.DrawString(FormatDateTime(Now, DateFormat.ShortDate), myfont, FColor, ra, format1)
                        Case "DT"
                            e.Graphics.DrawString(FormatDateTime(Now, DateFormat.ShortTime), myfont, FColor, ra, format1)

                    End Select
                End Using

            Case "03"

                e.Graphics.DrawLine(SColor, ra.Left, ra.Top, ra.Left + ra.Width, ra.Top)

            Case "04"

                e.Graphics.DrawLine(SColor, ra.Left, ra.Top, ra.Left, ra.Top + ra.Height)

            Case "09"

                e.Graphics.FillRectangle(FColor, ra)
                e.Graphics.DrawRectangle(Pens.Black, ra.Left, ra.Top, ra.Width, ra.Height)

            Case "17"

                ' A file that does not exist is skipped, so the cell stays blank.
                If File.Exists(TData) Then
                    Dim X As Integer = CInt(ra.Width)
                    Dim Y As Integer = CInt(ra.Height)
                    Dim sourceImage As Bitmap = New Bitmap(TData)
                    Dim sourceRect As Rectangle = New Rectangle(0, 0, sourceImage.Width, sourceImage.Height)
                    ' The image is stretched to exactly ra's width and height without keeping its
                    ' aspect ratio, and CInt rounds any fractional size.
                    Dim destImage As Bitmap = New Bitmap(X, Y)
                    Dim destRect As Rectangle = New Rectangle(0, 0, CInt(ra.Width), CInt(ra.Height))
                    Using g As Graphics = Graphics.FromImage(destImage)
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.DrawImage(sourceImage, destRect, sourceRect, GraphicsUnit.Pixel)
                    End Using

                    ' Drawn unscaled at ra's top-left corner, because the resizing was already
                    ' done into destImage.
                    e.Graphics.DrawImage(destImage, ra.Left, ra.Top)
                    destImage.Dispose()
                    sourceImage.Dispose()
                End If


        End Select

    End Function
    ''' <summary>
    ''' Tries to open every file in the folder with ReadWrite access and FileShare.None, and closes
    ''' each stream at once, so the open only tests access. The first file that cannot be opened
    ''' exclusively, or a folder that cannot be listed, goes to the catch, which stops the loop and
    ''' sets FInUse to 1. FInUse is only ever set to 1 here and never cleared.
    ''' </summary>
    Function FilesInUse(ByVal TFolderFullPath As String)
        'Here we will pass the folderpath as parameter

        Try
            Dim TFiles As String() = Directory.GetFiles(Trim(TFolderFullPath))
            For Each F As String In TFiles
                If File.Exists(F) Then
                    Using Stream As New FileStream(F, FileMode.Open, FileAccess.ReadWrite, FileShare.None)

                    End Using
                End If


            Next
        Catch ex As Exception
            FInUse = 1
            MsgBox("رصد البرنامج واحد او اكثر من الملفات المطلوب مفتوحا من خلال متحكم آخر" & vbNewLine _
                   & "برجاء التاكد من كافة الملفات مغلقة" & vbNewLine & vbNewLine _
                   & "The program monitors one or more of the required files open through another controller" _
                   & vbNewLine _
                   & "Please make sure all files are closed", vbCritical, "رسالة تحذير .. ALert Message")
        End Try

    End Function
    ''' <summary>
    ''' Spells a decimal string as words and returns result_t. The integer digits are the characters
    ''' before the first ".", so "250.75" gives point 3 and Scent 2. Without a point, the whole
    ''' trimmed string counts as integer digits and Scent stays 0.
    ''' </summary>
    Function go(Dnum)
        Dim result As String = ""
        Dim point As Integer = 0
        Dim I As Integer
        Dim Scent As Integer = 0

        point = Len(Trim(Dnum))
        For I = 1 To Len(Trim(Dnum))
            If Mid(Trim(Dnum), I, 1) = "." Then
                point = I - 1
                Scent = Len(Trim(Dnum)) - I
                Exit For
            End If
        Next

        ' Cleared first because the spellers set result_R only when point is 1 to 9, and result_h
        ' is set only for a non-zero fraction. Without this, earlier values would carry into this
        ' result.
        result_R = ""
        result_h = ""
        If LANG = 0 Then
            If point = 1 Then FOURDIGIT(Left(Trim(Dnum), point))
            If point = 2 Then FIVEDIGIT(Left(Trim(Dnum), point))
            If point = 3 Then Call SIXDIGITS(Left(Trim(Dnum), point))
            If point = 4 Then Call SEVENDIDTS(Left(Trim(Dnum), point))
            If point = 5 Then Call EIGHTDIGITS(Left(Trim(Dnum), point))
            If point = 6 Then Call NINEDIGITS(Left(Trim(Dnum), point))
            If point = 7 Then Call TENDIGITS(Left(Trim(Dnum), point))
            If point = 8 Then Call ELEVENDIGITS(Left(Trim(Dnum), point))
            If point = 9 Then Call twelfdigits(Left(Trim(Dnum), point))
        End If

        If LANG = 1 Then
            If point = 1 Then

            End If

        End If


        If Scent > 0 Then

            ' Takes the last two characters as the fraction, which relies on exactly two decimals
            ' as FormatNumber(...,2) produces. "5.00" gives 0 and adds no fraction text.
            If Val(Right(Trim(Dnum), 2)) > 0 Then
                If LANG = 0 Then
                    result = GArOmlaPrtS.Trim
                    ' A fraction of 3 to 9, for example "12.05" giving 5, uses a fixed Arabic word
                    ' instead of GArOmlaPrtS.
                    If Val(Right(Trim(Dnum), 2)) > 2 And Val(Right(Trim(Dnum), 2)) <= 9 Then
                        result = "هللات"
                    End If
                End If

                If LANG = 1 Then
                    result = GEnOmlaPrtS.Trim
                End If
                ' The fraction stays as digits, not words: "250.75" gives " و 75 " followed by the
                ' chosen word.
                If LANG = 0 Then result_h = " و " & Right(Trim(Dnum), 2) & " " & result
                If LANG = 1 Then result_h = " And " & Right(Trim(Dnum), 2) & " " & result & " "

            End If

        End If
        ' The result is wrapped between two fixed Arabic phrases. LANG 1 builds from eresult_R
        ' rather than result_R.
        If LANG = 0 Then result_t = " فقط " & result_R & result_h & " لا غير "
        If LANG = 1 Then result_t = eresult_R & result_h & "Only"
        Return result_t
    End Function

    ''' <summary>
    ''' Spells only the first character of R as one digit, and "0" or a non-digit gives an empty
    ''' word. The word is left in ONEGO for FIVEDIGIT and SEVENDIDTS. RY is chosen only when OMLAA
    ''' is 0: digits 0 to 2 take the ...OneS value and 3 to 9 the ...OneG value. RY is not cleared
    ''' here, so in other cases it keeps the previous value.
    ''' </summary>
    Function FOURDIGIT(R)
        R = Left(Trim(R), 1)
        RIT = ""
        ONEGO = ""

        If R = "0" Then RIT = RIT + ""
        If R = "1" Then RIT = RIT + "واحد "
        If R = "2" Then RIT = RIT + "اثنان "
        If R = "3" Then RIT = RIT + "ثلاثة "
        If R = "4" Then RIT = RIT + "اربعة "
        If R = "5" Then RIT = RIT + "خمسة "
        If R = "6" Then RIT = RIT + "ستة "
        If R = "7" Then RIT = RIT + "سبعة "
        If R = "8" Then RIT = RIT + "ثمانية "
        If R = "9" Then RIT = RIT + "تسعة "
        ONEGO = RIT

        If Val(R) <= 2 Then


            If OMLAA = 0 Then
                If LANG = 0 Then RY = GArOmlaOneS.Trim
                If LANG = 1 Then
                    RY = GEnOmlaOneS.Trim
                End If

            End If


        ElseIf Val(R) > 2 And Val(R) <= 9 Then
            If OMLAA = 0 Then
                If LANG = 0 Then RY = GArOmlaOneG.Trim

                If LANG = 1 Then
                    RY = GEnOmlaOneG.Trim
                End If

            End If

        End If


        result_R = RIT + RY
    End Function
    ''' <summary>
    ''' Spells a two-character group in three cases. A second digit of 0 gives a multiple of ten,
    ''' and "10" takes the ...OneG word. A first digit of 1 gives 11 to 19. Otherwise the unit word
    ''' from FOURDIGIT comes before the tens word joined with و, so "25" gives "خمسة وعشرون ". "05"
    ''' gives only "خمسة ", which SIXDIGITS relies on for values like 105, and "00" gives an empty
    ''' word.
    ''' </summary>
    Function FIVEDIGIT(T)
        T = Left(Trim(T), 2)
        RIT = ""
        RY = ""
        TWOGO = ""
        If Mid(T, 2, 1) = "0" Then
            If T = "10" Then RIT = RIT + "عشرة "
            If T = "20" Then RIT = RIT + "عشرون "
            If T = "30" Then RIT = RIT + "ثلاثون "
            If T = "40" Then RIT = RIT + "اربعون "
            If T = "50" Then RIT = RIT + "خمسون "
            If T = "60" Then RIT = RIT + "ستون "
            If T = "70" Then RIT = RIT + "سبعون "
            If T = "80" Then RIT = RIT + "ثمانون "
            If T = "90" Then RIT = RIT + "تسعون "
            'ثلاثون  أربعون  خمسون  ستون  سبعون  ثمانون  تسعون
            If T = "10" Then
                If OMLAA = 0 Then
                    If LANG = 0 Then RY = GArOmlaOneG.Trim

                    If LANG = 1 Then
                        RY = GEnOmlaOneG.Trim
                    End If

                End If
            Else
                If OMLAA = 0 Then
                    If LANG = 0 Then RY = GArOmlaOneS.Trim
                    If LANG = 1 Then
                        RY = GEnOmlaOneS.Trim
                    End If

                End If
            End If

        ElseIf Mid(T, 1, 1) = "1" Then
            If T = "11" Then RIT = RIT + "احدي عشرة "
            If T = "12" Then RIT = RIT + "اثنتي عشرة "
            If T = "13" Then RIT = RIT + "ثلاثة عشرة "
            If T = "14" Then RIT = RIT + "اربعة عشرة "
            If T = "15" Then RIT = RIT & "خمسة عشرة "
            If T = "16" Then RIT = RIT & "ستة عشرة "
            If T = "17" Then RIT = RIT & "سبعة عشرة "
            If T = "18" Then RIT = RIT & "ثمانية عشرة "
            If T = "19" Then RIT = RIT & "تسعة عشرة "
            If OMLAA = 0 Then
                If LANG = 0 Then RY = GArOmlaOneS.Trim

                If LANG = 1 Then
                    RY = GEnOmlaOneS.Trim
                End If

            End If
        ElseIf Mid(T, 1, 1) <> "1" And Mid(T, 2, 1) <> "0" Then
            ' FOURDIGIT also overwrites result_R and RY, but both are reassigned below, so only
            ' ONEGO is used from it.
            FIRST = Mid(T, 2, 1)
            FOURDIGIT(FIRST)
            RIT = ONEGO
            SECOUNDD = Mid(T, 1, 1)
            If SECOUNDD = "1" Then RIT = RIT + "وعشرة "
            If SECOUNDD = "2" Then RIT = RIT + "وعشرون "
            If SECOUNDD = "3" Then RIT = RIT + "وثلاثون "
            If SECOUNDD = "4" Then RIT = RIT + "واربعون "
            If SECOUNDD = "5" Then RIT = RIT + "وخمسون "
            If SECOUNDD = "6" Then RIT = RIT + "وستون "
            If SECOUNDD = "7" Then RIT = RIT + "وسبعون "
            If SECOUNDD = "8" Then RIT = RIT + "وثمانون "
            If SECOUNDD = "9" Then RIT = RIT + "وتسعون "

            If OMLAA = 0 Then
                If LANG = 0 Then RY = GArOmlaOneS.Trim

                If LANG = 1 Then
                    RY = GEnOmlaOneS.Trim
                End If

            End If

        End If

        ' TWOGO holds the words without RY so that the callers can build larger numbers from it.
        TWOGO = RIT

        result_R = RIT + RY

    End Function

    ''' <summary>
    ''' Spells a three-digit group as the hundreds word, a joining و, and FIVEDIGIT's words for the
    ''' last two digits, and leaves the result in THREEGO. The و is dropped only when both last
    ''' digits are 0, so "250" gives "مائتان وخمسون " and "200" gives "مائتان ". A leading 0 gives
    ''' no hundreds word but keeps the و, so "045" starts with و.
    ''' </summary>
    Function SIXDIGITS(Y)
        Y = Left(Trim(Y), 3)


        RIT6 = ""
        THREEGO = ""
        ' The FIVEDIGIT call below replaces this RY, so the final RY is the one FIVEDIGIT picks.
        If OMLAA = 0 Then
            If LANG = 0 Then RY = GArOmlaOneS.Trim

            If LANG = 1 Then
                RY = GEnOmlaOneS.Trim
            End If

        End If
        TWOGO = ""

        WAW = ""
        FIR = Mid(Y, 1, 1)
        If FIR = "1" Then RIT6 = RIT6 + "مائة "
        If FIR = "2" Then RIT6 = RIT6 + "مائتان "
        If FIR = "3" Then RIT6 = RIT6 + "ثلاثمائة "
        If FIR = "4" Then RIT6 = RIT6 + "اربعمائة "
        If FIR = "5" Then RIT6 = RIT6 + "خمسمائة "
        If FIR = "6" Then RIT6 = RIT6 + "ستمائة "
        If FIR = "7" Then RIT6 = RIT6 + "سبعمائة "
        If FIR = "8" Then RIT6 = RIT6 + "ثمانمائة "
        If FIR = "9" Then RIT6 = RIT6 + "تسعمائة "

        SECON = Right(Y, 2)
        FIVEDIGIT(SECON)
        If Mid(Y, 2, 2) = "00" Then
            WAW = ""
        Else
            WAW = "و"
        End If
        RIT1 = RIT6 + WAW + TWOGO
        THREEGO = RIT1

        result_R = RIT1 + RY


    End Function
    ''' <summary>
    ''' Spells a four-digit number as a unit word, the thousand word ALF, a joining و and the
    ''' SIXDIGITS words. For 1 and 2 the unit word is dropped because ALF alone carries the count,
    ''' and 3 to 9 take the plural ALF. "3200" gives "ثلاثة آلاف ومائتان ". FKAT is put in front of
    ''' result_R.
    ''' </summary>
    Function SEVENDIDTS(U)
        RIT7 = ""
        RY = ""
        WAW = ""
        U = Left(Trim(U), 4)
        FI = Left(Trim(U), 1)
        FOURDIGIT(FI)
        If Val(Mid((U), 1, 1)) = 2 Then
            ALF = "الفان "
            ONEGO = ""

        End If
        If Val(Mid((U), 1, 1)) = 1 Then
            ALF = "الف "
            ONEGO = ""
        End If
        RIT7 = RIT7 + ONEGO


        SE = Mid(Trim(U), 2, 3)
        SIXDIGITS(SE)
        ' No و is added when the hundreds digit is 0, because SIXDIGITS then supplies its own. So
        ' "1045" has a single و, and "1000" ends with just the thousand word.
        If Mid((U), 2, 3) = "00" Or Mid((U), 2, 1) = "0" Then
            WAW = ""
        Else
            WAW = "و"

        End If
        If Val(Mid((U), 1, 1)) >= 3 And Val(Mid((U), 1, 1)) <= 9 Then
            ALF = "آلاف "
        ElseIf Val(Mid((U), 1, 1)) = 2 Then
            ALF = "الفان "
            ONEGO = ""
        End If
        RIT2 = RIT7 + ALF + WAW + THREEGO


        If OMLAA = 0 Then
            If LANG = 0 Then RY = GArOmlaOneS.Trim

            If LANG = 1 Then
                RY = GEnOmlaOneS.Trim
            End If

        End If

        result_R = FKAT & RIT2 + RY

    End Function
    ''' <summary>
    ''' Spells a five-digit number as FIVEDIGIT's words for the first two digits, then ALF, a
    ''' joining و and SIXDIGITS' words for the last three. "10500" gives "عشرة آلاف وخمسمائة " and
    ''' "25000" gives "خمسة وعشرون الف ".
    ''' </summary>
    Function EIGHTDIGITS(i)
        RIT8 = ""
        RY = ""
        WAW = ""

        i = Left(Trim(i), 5)
        Dim ET As String = Left(Trim(i), 2)
        FIVEDIGIT(ET)
        RIT8 = RIT8 + TWOGO


        Dim SE As String = Mid(Trim(i), 3, 3)
        SIXDIGITS(SE)
        ' The و is dropped when the hundreds digit is 0, because SIXDIGITS then adds its own, or
        ' when the second and third digits are both 0.
        If Mid((i), 2, 2) = "00" Or Mid((i), 3, 1) = "0" Then
            WAW = ""
        Else
            WAW = "و"
        End If
        ' And binds tighter than Or. The first two digits of a five-digit group are at least 10,
        ' so only "10" takes the plural ALF and every other value takes the singular.
        If Mid((i), 1, 2) = "10" Or Val(Mid((i), 1, 2)) >= "1" And Val(Mid((i), 1, 2)) <= "9" Then
            ALF = "آلاف "
        Else
            ALF = "الف " ''هذا السطر لحالة كان الرقم العشر آلاف بقيمة اكبر من 19 حتي 90
        End If
        ' An exact thousands value such as 10000 uses the singular form.
        If Mid((i), 2, 4) = "0000" Then ALF = "الف "
        RIT2 = RIT8 + ALF + WAW + THREEGO

        If OMLAA = 0 Then
            If LANG = 0 Then RY = GArOmlaOneS.Trim

            If LANG = 1 Then
                RY = GEnOmlaOneS.Trim
            End If

        End If
        result_R = RIT2 + RY


    End Function

End Module
