''' <summary>
''' Converts between Gregorian dates and Solar Hijri dates written as yyyy/mm/dd. It uses a fixed
''' 621-year offset, starts the year at Gregorian day of year 80, and treats the first six months as
''' 31 days and later months as 30 days. udfDateEng signals any unusable input by returning
''' 1/1/0100, and udfValidDateFarsi tests for exactly that value. udfNumberToDate expands a
''' six-digit number into the same text form, and udfCheckDate checks how DateAdd moves today's year
''' before the program goes on.
''' </summary>
Module Calender

    Public Function udfDateFarsi(ByVal datDateEng As Date) As String

        ' Day of year 80 becomes Persian day 1. For 21 March 2023 (day 80) this gives day 1, and
        ' with the year 2023 - 621 the result is 1402/01/01.
        Dim intYearDay As Integer = datDateEng.DayOfYear - 79
        Dim intMonth As Integer
        Dim intDay As Integer
        Dim intCurrentYear As Integer = datDateEng.Year - 621
        Dim intLastYear As Integer = datDateEng.Year

        ' Dates before that day belong to the previous Persian year, counted back from a 365-day
        ' end, a day longer when the Gregorian year before was a leap year.
        If intYearDay <= 0 Then
            intCurrentYear -= 1
            If ((intLastYear - 1) Mod 4) = 0 Then intYearDay += 1
            intYearDay = 365 + intYearDay
        End If

        ' The first six months take 31 days each, which covers 186 days. For day 31, 31 Mod 31 = 0
        ' and 31 \ 31 + 1 = 2, and the zero case turns this into day 31 of month 1.
        If intYearDay <= 186 Then
            intDay = intYearDay Mod 31
            intMonth = intYearDay \ 31 + 1
            If intDay = 0 Then
                intDay = 31
                intMonth -= 1
            End If
        End If

        ' Past day 186 the count restarts in 30-day months from month 7. Day 187 gives 1 Mod 30 =
        ' 1 and 1 \ 30 + 7 = month 7.
        If intYearDay > 186 Then
            intDay = (intYearDay - 186) Mod 30
            intMonth = (intYearDay - 186) \ 30 + 7
            If intDay = 0 Then
                intDay = 30
                intMonth -= 1
            End If
        End If

        If intCurrentYear < 0 Then udfDateFarsi = ""

        ' Str leaves a leading space before a positive number, so Trim is needed. Month and day
        ' are padded to two digits.
        If intMonth < 10 Then
            udfDateFarsi = Trim(Str(intCurrentYear)) & "/0" & Trim(Str(intMonth))
        Else
            udfDateFarsi = Trim(Str(intCurrentYear)) & "/" & Trim(Str(intMonth))
        End If

        If intDay < 10 Then
            udfDateFarsi &= "/0" & Trim(Str(intDay))
        Else
            udfDateFarsi &= "/" & Trim(Str(intDay))
        End If

    End Function


    ''' <summary>
    ''' Returns 1/1/0100 for empty text, a month or day out of range, or any conversion error caught
    ''' below.
    ''' </summary>
    Public Function udfDateEng(ByVal strDateFarsi As String) As Date

        Dim intYear As Integer
        Dim intMonth As Integer
        Dim intDay As Integer
        Dim intYearDay As Integer
        Dim datEngDate As Date = #1/1/0100#
        Dim intT1 As Integer
        Dim intT2 As Integer
        Dim tmperror As Exception

        If strDateFarsi = "" Then
            Return datEngDate
        End If
        Try

            intT1 = InStr(1, strDateFarsi, "/", CompareMethod.Text)
            If intT1 = 0 Then
                intYear = Val(strDateFarsi)
                If intYear < 1200 Then intYear += 1300
                intYearDay = 79
            Else
                intT2 = InStr(intT1 + 1, strDateFarsi, "/", CompareMethod.Text)
                ' A non-numeric part makes CInt throw, and the Catch turns this into 1/1/0100.
                intYear = CInt(Mid$(strDateFarsi, 1, intT1 - 1))
                intMonth = CInt(Mid$(strDateFarsi, intT1 + 1, intT2 - intT1 - 1))
                intDay = CInt(Mid$(strDateFarsi, intT2 + 1, Len(strDateFarsi) - intT2))
                ' A month or day past the calendar's is no date.
                If intMonth < 1 OrElse intMonth > 12 OrElse intDay < 1 OrElse intDay > IIf(intMonth > 6, 30, 31) Then Return datEngDate

                ' The 6 added after month 6 makes up for the first six months each being a day
                ' longer than 30. The 78 added next places Persian day 1 on Gregorian day of year
                ' 80.
                If intMonth <= 6 Then intYearDay = (intMonth - 1) * 31 + intDay
                If intMonth > 6 Then intYearDay = (intMonth - 1) * 30 + intDay + 6
                intYearDay += 78

            End If

            If intT1 = 0 OrElse intT2 = 0 Then
                Return datEngDate
            End If

            If Not IsNumeric(intYear & intMonth & intDay) Then Return datEngDate

            ' The base date already sits in year 100, so 100 is taken off. Year 1402 becomes 1923
            ' years, which moves 1/1/0100 to 1/1/2023, and adding 79 days then gives 21 March
            ' 2023.
            intYear += 621 - 100

            datEngDate = DateAdd(DateInterval.Year, intYear, datEngDate)
            datEngDate = DateAdd(DateInterval.DayOfYear, intYearDay, datEngDate)
        Catch tmperror
            datEngDate = #1/1/0100#
        End Try
        udfDateEng = datEngDate

    End Function


    ''' <summary>
    ''' Returns False unless the text converts to a date other than the 1/1/0100 failure value.
    ''' </summary>
    Public Function udfValidDateFarsi(ByVal strDateFarsi As String) As Boolean

        If udfDateEng(strDateFarsi) <> #1/1/0100# Then udfValidDateFarsi = True

    End Function


    Public Function udfNumberToDate(ByVal intDateFarsi As Integer) As String

        ' A six-digit value is read as yymmdd and given the prefix 13, so 990315 gives 1399/03/15.
        ' Any other value comes back as its plain digits.
        If intDateFarsi > 99999 AndAlso intDateFarsi <= 999999 Then
            udfNumberToDate = "13" & Mid(intDateFarsi, 1, 2) & "/" & Mid(intDateFarsi, 3, 2) & "/" & Mid(intDateFarsi, 5, 2)
        Else
            udfNumberToDate = intDateFarsi
        End If

    End Function


    Public Function udfCheckDate() As Boolean

        Dim strMessage As String
        Dim tmpToday As Date = DateAdd(DateInterval.Year, 1000, Today)

        ' If the year has not advanced by the full 1000, a Persian message asks the user to set
        ' the system calendar to Gregorian through Control Panel and then run again. The function
        ' then returns False; otherwise it returns True.
        If Val(Today.Year) + 1000 > Val(tmpToday.Year) Then
            strMessage = ""
            strMessage += "لطفا تاريخ رايانه خود را به ميلادي تغيير دهيد"
            strMessage += vbCr
            strMessage += vbCr
            strMessage += "براي انجام اين تغيير مسير زير را دنبال نماييد"
            strMessage += vbCr
            strMessage += vbCr
            strMessage += "Control Panel"
            strMessage += vbCr
            strMessage += "Regional and Language Options"
            strMessage += vbCr
            strMessage += "Curent Format => Persian"
            strMessage += vbCr
            strMessage += "Customize This Format"
            strMessage += vbCr
            strMessage += "Date"
            strMessage += vbCr
            strMessage += "Calenar Type => Georgian (يا ميلادي)"
            strMessage += vbCr
            strMessage += vbCr
            strMessage += "سپس بار ديگر نسبت به اجراي برنامه اقدام نماييد"
            MsgBox(strMessage)
        Else
            udfCheckDate = True
        End If

    End Function

End Module
