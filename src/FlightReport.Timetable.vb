' Loads one flight's timetable file into the form's shared fields and picks the scheduled
' departure and arrival times for the date in RptDate, then turns such times into a flight
' duration. GetDeparture parses up to 164 comma-coded fields into Stringy, copies them into
' per-period weekday fields, checks a date stored in the file against Subscription, and writes its
' results into STDTime, STATime, DepPort and DesPort instead of a return value. GetFlightTime
' works from STD and STA values of that kind plus a duty code. Both methods read RptDate.Text, so
' it must hold a convertible date before they are called.
Partial Public Class FlightReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every outcome, including not found, not operating and expired, ends with STDTime and STATime
    ''' assigned, so callers can read them after any call; DepPort and DesPort are reset only when
    ''' the file cannot be opened.
    ''' </summary>
    Public Function GetDeparture(ByVal FltNo As String) As String
        Dim TimetableDate As Date
        ' Fields are stored from index 1, so Stringy(1) is the first value in the file and index 0
        ' is never written here.
        Dim Counter As Integer = 1
        Try
            ' One file per flight number, on a relative path resolved against the process's
            ' current directory; if it cannot be opened, control jumps to the outer handler below.
            Dim Reader As New System.IO.StreamReader("My Documents\RosterLog\Timetable\" & FltNo & ".rlt")
            ' Clears entries left over from a previously loaded flight, so a shorter file cannot
            ' leave another flight's values in the higher indexes.
            Array.Clear(Stringy, 1, 166)
            Try
                ' Reads 164 fields, filling Stringy(1) through Stringy(164); a file with fewer
                ' fields ends early through the inner handler.
                Do Until Counter = 165
                    ' Up to two leading characters with code 34 or 35 are dropped before a field's
                    ' text; only a second one with code 34 is removed, so a 35 followed by another
                    ' 35 leaves the second 35 in the field.
                    If Reader.Peek() = 34 Or Reader.Peek() = 35 Then
                        OneInteg = Reader.Read()
                    End If
                    If Reader.Peek() = 34 Then
                        OneInteg = Reader.Read()
                    End If
                    ' Character code 44 ends a field and is never appended, so String1 holds only
                    ' the field's own text.
                    While Reader.Peek() <> 44
                        OneInteg = Reader.Read()
                        String1 &= Chr(OneInteg)
                        ' After each stored character, one following code 34 or 35 is discarded,
                        ' so a single such character inside or at the end of a field is left out
                        ' of the stored value.
                        If Reader.Peek() = 34 Or Reader.Peek() = 35 Then
                            OneInteg = Reader.Read()
                        End If
                    End While
                    ' Consumes the code 44 delimiter so the next field starts on its first
                    ' character.
                    OneInteg = Reader.Read()
                    Stringy(Counter) = String1
                    ' String1 is a shared buffer, so it must be emptied here or the next field
                    ' would begin with this one's text.
                    String1 = ""
                    Counter += 1
                Loop
            Catch ex As Exception
                ' If reading throws partway, the partial field is discarded; fields already stored
                ' keep their values and the rest stay cleared.
                String1 = ""
            End Try
            Reader.Close()
        Catch ex As Exception
            ' Reached when the file cannot be opened, not when its contents are short.
            MessageBox.Show(CompanyCode & FltNo & " is not saved in the timetable." & vbCrLf & vbCrLf & "Either enter the flight information directly into the boxes," & vbCrLf & "or use the Edit Timetable function to create the flight.", "RosterLog - " & CompanyCode & FltNo & " Not Found")
            ' Date.MinValue as text marks "no time", the same value used by the other not-found
            ' paths below.
            STDTime = CStr(Date.MinValue)
            STATime = CStr(Date.MinValue)
            DepPort = ""
            DesPort = ""
            Exit Function
        End Try
        ' Layout: fields 1 and 2 are the two ports, then ten blocks of 16 fields, each a start, an
        ' end and seven departure and arrival pairs from Monday to Sunday, then field 163.
        DepPort = Stringy(1)
        DesPort = Stringy(2)
        ' Block k starts at 3 + 16 × (k − 1); for block 1 that is 3, so Start1 is 3, End1 is 4 and
        ' the Monday pair is 5 and 6.
        Start1 = Stringy(3)
        End1 = Stringy(4)
        MonDep1 = Stringy(5)
        MonDes1 = Stringy(6)
        TueDep1 = Stringy(7)
        TueDes1 = Stringy(8)
        WedDep1 = Stringy(9)
        WedDes1 = Stringy(10)
        ThurDep1 = Stringy(11)
        ThurDes1 = Stringy(12)
        FriDep1 = Stringy(13)
        FriDes1 = Stringy(14)
        SatDep1 = Stringy(15)
        SatDes1 = Stringy(16)
        SunDep1 = Stringy(17)
        SunDes1 = Stringy(18)
        ' Block 2 starts at 3 + 16 = 19, and each later block moves 16 further along.
        Start2 = Stringy(19)
        End2 = Stringy(20)
        MonDep2 = Stringy(21)
        MonDes2 = Stringy(22)
        TueDep2 = Stringy(23)
        TueDes2 = Stringy(24)
        WedDep2 = Stringy(25)
        WedDes2 = Stringy(26)
        ThurDep2 = Stringy(27)
        ThurDes2 = Stringy(28)
        FriDep2 = Stringy(29)
        FriDes2 = Stringy(30)
        SatDep2 = Stringy(31)
        SatDes2 = Stringy(32)
        SunDep2 = Stringy(33)
        SunDes2 = Stringy(34)
        Start3 = Stringy(35)
        End3 = Stringy(36)
        MonDep3 = Stringy(37)
        MonDes3 = Stringy(38)
        TueDep3 = Stringy(39)
        TueDes3 = Stringy(40)
        WedDep3 = Stringy(41)
        WedDes3 = Stringy(42)
        ThurDep3 = Stringy(43)
        ThurDes3 = Stringy(44)
        FriDep3 = Stringy(45)
        FriDes3 = Stringy(46)
        SatDep3 = Stringy(47)
        SatDes3 = Stringy(48)
        SunDep3 = Stringy(49)
        SunDes3 = Stringy(50)
        Start4 = Stringy(51)
        End4 = Stringy(52)
        MonDep4 = Stringy(53)
        MonDes4 = Stringy(54)
        TueDep4 = Stringy(55)
        TueDes4 = Stringy(56)
        WedDep4 = Stringy(57)
        WedDes4 = Stringy(58)
        ThurDep4 = Stringy(59)
        ThurDes4 = Stringy(60)
        FriDep4 = Stringy(61)
        FriDes4 = Stringy(62)
        SatDep4 = Stringy(63)
        SatDes4 = Stringy(64)
        SunDep4 = Stringy(65)
        SunDes4 = Stringy(66)
        Start5 = Stringy(67)
        End5 = Stringy(68)
        MonDep5 = Stringy(69)
        MonDes5 = Stringy(70)
        TueDep5 = Stringy(71)
        TueDes5 = Stringy(72)
        WedDep5 = Stringy(73)
        WedDes5 = Stringy(74)
        ThurDep5 = Stringy(75)
        ThurDes5 = Stringy(76)
        FriDep5 = Stringy(77)
        FriDes5 = Stringy(78)
        SatDep5 = Stringy(79)
        SatDes5 = Stringy(80)
        SunDep5 = Stringy(81)
        SunDes5 = Stringy(82)
        Start6 = Stringy(83)
        End6 = Stringy(84)
        MonDep6 = Stringy(85)
        MonDes6 = Stringy(86)
        TueDep6 = Stringy(87)
        TueDes6 = Stringy(88)
        WedDep6 = Stringy(89)
        WedDes6 = Stringy(90)
        ThurDep6 = Stringy(91)
        ThurDes6 = Stringy(92)
        FriDep6 = Stringy(93)
        FriDes6 = Stringy(94)
        SatDep6 = Stringy(95)
        SatDes6 = Stringy(96)
        SunDep6 = Stringy(97)
        SunDes6 = Stringy(98)
        Start7 = Stringy(99)
        End7 = Stringy(100)
        MonDep7 = Stringy(101)
        MonDes7 = Stringy(102)
        TueDep7 = Stringy(103)
        TueDes7 = Stringy(104)
        WedDep7 = Stringy(105)
        WedDes7 = Stringy(106)
        ThurDep7 = Stringy(107)
        ThurDes7 = Stringy(108)
        FriDep7 = Stringy(109)
        FriDes7 = Stringy(110)
        SatDep7 = Stringy(111)
        SatDes7 = Stringy(112)
        SunDep7 = Stringy(113)
        SunDes7 = Stringy(114)
        Start8 = Stringy(115)
        End8 = Stringy(116)
        MonDep8 = Stringy(117)
        MonDes8 = Stringy(118)
        TueDep8 = Stringy(119)
        TueDes8 = Stringy(120)
        WedDep8 = Stringy(121)
        WedDes8 = Stringy(122)
        ThurDep8 = Stringy(123)
        ThurDes8 = Stringy(124)
        FriDep8 = Stringy(125)
        FriDes8 = Stringy(126)
        SatDep8 = Stringy(127)
        SatDes8 = Stringy(128)
        SunDep8 = Stringy(129)
        SunDes8 = Stringy(130)
        Start9 = Stringy(131)
        End9 = Stringy(132)
        MonDep9 = Stringy(133)
        MonDes9 = Stringy(134)
        TueDep9 = Stringy(135)
        TueDes9 = Stringy(136)
        WedDep9 = Stringy(137)
        WedDes9 = Stringy(138)
        ThurDep9 = Stringy(139)
        ThurDes9 = Stringy(140)
        FriDep9 = Stringy(141)
        FriDes9 = Stringy(142)
        SatDep9 = Stringy(143)
        SatDes9 = Stringy(144)
        SunDep9 = Stringy(145)
        SunDes9 = Stringy(146)
        ' Block 10 starts at 3 + 16 × 9 = 147, so its Sunday pair ends the blocks at 162.
        Start10 = Stringy(147)
        End10 = Stringy(148)
        MonDep10 = Stringy(149)
        MonDes10 = Stringy(150)
        TueDep10 = Stringy(151)
        TueDes10 = Stringy(152)
        WedDep10 = Stringy(153)
        WedDes10 = Stringy(154)
        ThurDep10 = Stringy(155)
        ThurDes10 = Stringy(156)
        FriDep10 = Stringy(157)
        FriDes10 = Stringy(158)
        SatDep10 = Stringy(159)
        SatDes10 = Stringy(160)
        SunDep10 = Stringy(161)
        SunDes10 = Stringy(162)
        Try
            ' Field 163 holds the date that is compared with Subscription below.
            TimetableDate = CDate(Stringy(163))
            If Stringy(163) = "" Then
                TimetableDate = #1/1/2005#
            End If
        Catch ex As Exception
            ' A blank or non-convertible field gets the same fixed fallback date, so an older file
            ' without this field is still compared against Subscription.
            TimetableDate = #1/1/2005#
        End Try
        ' A strict comparison, so a file date equal to Subscription is still accepted.
        If TimetableDate > Subscription Then
            MessageBox.Show("Your RosterLog Update subscription has expired." & vbCrLf & vbCrLf & "This timetable is not available." & vbCrLf & "To activate, email sales@logbook.example.", "RosterLog - Update Subscription Expired")
            ' This path uses "00:00" rather than the Date.MinValue text, so callers that test for
            ' the not-found value will not see it here.
            STDTime = "00:00"
            STATime = "00:00"
        Else
            Try
                ' Subtracting and adding one day makes the range include both the start day and
                ' the end day when the dates have no time part; for example, a report date equal
                ' to End passes because End plus one day is later. Periods are tested in order 1
                ' to 10 and the first match wins, so an earlier overlapping period hides a later
                ' one.
                If CDate(RptDate.Text) > CDate(Start1).AddDays(-1) And CDate(RptDate.Text) < CDate(End1).AddDays(1) Then
                    ' With Sunday as the first day, Weekday returns 1 for Sunday through 7 for
                    ' Saturday, so case 1 takes the Sun pair and case 7 takes the Sat pair.
                    Select Case Weekday(CDate(RptDate.Text), FirstDayOfWeek.Sunday)
                        Case 1
                            STDTime = SunDep1
                            STATime = SunDes1
                        Case 2
                            STDTime = MonDep1
                            STATime = MonDes1
                        Case 3
                            STDTime = TueDep1
                            STATime = TueDes1
                        Case 4
                            STDTime = WedDep1
                            STATime = WedDes1
                        Case 5
                            STDTime = ThurDep1
                            STATime = ThurDes1
                        Case 6
                            STDTime = FriDep1
                            STATime = FriDes1
                        Case 7
                            STDTime = SatDep1
                            STATime = SatDes1
                    End Select
                ElseIf CDate(RptDate.Text) > CDate(Start2).AddDays(-1) And CDate(RptDate.Text) < CDate(End2).AddDays(1) Then
                    Select Case Weekday(CDate(RptDate.Text), FirstDayOfWeek.Sunday)
                        Case 1
                            STDTime = SunDep2
                            STATime = SunDes2
                        Case 2
                            STDTime = MonDep2
                            STATime = MonDes2
                        Case 3
                            STDTime = TueDep2
                            STATime = TueDes2
                        Case 4
                            STDTime = WedDep2
                            STATime = WedDes2
                        Case 5
                            STDTime = ThurDep2
                            STATime = ThurDes2
                        Case 6
                            STDTime = FriDep2
                            STATime = FriDes2
                        Case 7
                            STDTime = SatDep2
                            STATime = SatDes2
                    End Select
                ElseIf CDate(RptDate.Text) > CDate(Start3).AddDays(-1) And CDate(RptDate.Text) < CDate(End3).AddDays(1) Then
                    Select Case Weekday(CDate(RptDate.Text), FirstDayOfWeek.Sunday)
                        Case 1
                            STDTime = SunDep3
                            STATime = SunDes3
                        Case 2
                            STDTime = MonDep3
                            STATime = MonDes3
                        Case 3
                            STDTime = TueDep3
                            STATime = TueDes3
                        Case 4
                            STDTime = WedDep3
                            STATime = WedDes3
                        Case 5
                            STDTime = ThurDep3
                            STATime = ThurDes3
                        Case 6
                            STDTime = FriDep3
                            STATime = FriDes3
                        Case 7
                            STDTime = SatDep3
                            STATime = SatDes3
                    End Select
                ElseIf CDate(RptDate.Text) > CDate(Start4).AddDays(-1) And CDate(RptDate.Text) < CDate(End4).AddDays(1) Then
                    Select Case Weekday(CDate(RptDate.Text), FirstDayOfWeek.Sunday)
                        Case 1
                            STDTime = SunDep4
                            STATime = SunDes4
                        Case 2
                            STDTime = MonDep4
                            STATime = MonDes4
                        Case 3
                            STDTime = TueDep4
                            STATime = TueDes4
                        Case 4
                            STDTime = WedDep4
                            STATime = WedDes4
                        Case 5
                            STDTime = ThurDep4
                            STATime = ThurDes4
                        Case 6
                            STDTime = FriDep4
                            STATime = FriDes4
                        Case 7
                            STDTime = SatDep4
                            STATime = SatDes4
                    End Select
                ElseIf CDate(RptDate.Text) > CDate(Start5).AddDays(-1) And CDate(RptDate.Text) < CDate(End5).AddDays(1) Then
                    Select Case Weekday(CDate(RptDate.Text), FirstDayOfWeek.Sunday)
                        Case 1
                            STDTime = SunDep5
                            STATime = SunDes5
                        Case 2
                            STDTime = MonDep5
                            STATime = MonDes5
                        Case 3
                            STDTime = TueDep5
                            STATime = TueDes5
                        Case 4
                            STDTime = WedDep5
                            STATime = WedDes5
                        Case 5
                            STDTime = ThurDep5
                            STATime = ThurDes5
                        Case 6
                            STDTime = FriDep5
                            STATime = FriDes5
                        Case 7
                            STDTime = SatDep5
                            STATime = SatDes5
                    End Select
                ElseIf CDate(RptDate.Text) > CDate(Start6).AddDays(-1) And CDate(RptDate.Text) < CDate(End6).AddDays(1) Then
                    Select Case Weekday(CDate(RptDate.Text), FirstDayOfWeek.Sunday)
                        Case 1
                            STDTime = SunDep6
                            STATime = SunDes6
                        Case 2
                            STDTime = MonDep6
                            STATime = MonDes6
                        Case 3
                            STDTime = TueDep6
                            STATime = TueDes6
                        Case 4
                            STDTime = WedDep6
                            STATime = WedDes6
                        Case 5
                            STDTime = ThurDep6
                            STATime = ThurDes6
                        Case 6
                            STDTime = FriDep6
                            STATime = FriDes6
                        Case 7
                            STDTime = SatDep6
                            STATime = SatDes6
                    End Select
                ElseIf CDate(RptDate.Text) > CDate(Start7).AddDays(-1) And CDate(RptDate.Text) < CDate(End7).AddDays(1) Then
                    Select Case Weekday(CDate(RptDate.Text), FirstDayOfWeek.Sunday)
                        Case 1
                            STDTime = SunDep7
                            STATime = SunDes7
                        Case 2
                            STDTime = MonDep7
                            STATime = MonDes7
                        Case 3
                            STDTime = TueDep7
                            STATime = TueDes7
                        Case 4
                            STDTime = WedDep7
                            STATime = WedDes7
                        Case 5
                            STDTime = ThurDep7
                            STATime = ThurDes7
                        Case 6
                            STDTime = FriDep7
                            STATime = FriDes7
                        Case 7
                            STDTime = SatDep7
                            STATime = SatDes7
                    End Select
                ElseIf CDate(RptDate.Text) > CDate(Start8).AddDays(-1) And CDate(RptDate.Text) < CDate(End8).AddDays(1) Then
                    Select Case Weekday(CDate(RptDate.Text), FirstDayOfWeek.Sunday)
                        Case 1
                            STDTime = SunDep8
                            STATime = SunDes8
                        Case 2
                            STDTime = MonDep8
                            STATime = MonDes8
                        Case 3
                            STDTime = TueDep8
                            STATime = TueDes8
                        Case 4
                            STDTime = WedDep8
                            STATime = WedDes8
                        Case 5
                            STDTime = ThurDep8
                            STATime = ThurDes8
                        Case 6
                            STDTime = FriDep8
                            STATime = FriDes8
                        Case 7
                            STDTime = SatDep8
                            STATime = SatDes8
                    End Select
                ElseIf CDate(RptDate.Text) > CDate(Start9).AddDays(-1) And CDate(RptDate.Text) < CDate(End9).AddDays(1) Then
                    Select Case Weekday(CDate(RptDate.Text), FirstDayOfWeek.Sunday)
                        Case 1
                            STDTime = SunDep9
                            STATime = SunDes9
                        Case 2
                            STDTime = MonDep9
                            STATime = MonDes9
                        Case 3
                            STDTime = TueDep9
                            STATime = TueDes9
                        Case 4
                            STDTime = WedDep9
                            STATime = WedDes9
                        Case 5
                            STDTime = ThurDep9
                            STATime = ThurDes9
                        Case 6
                            STDTime = FriDep9
                            STATime = FriDes9
                        Case 7
                            STDTime = SatDep9
                            STATime = SatDes9
                    End Select
                ElseIf CDate(RptDate.Text) > CDate(Start10).AddDays(-1) And CDate(RptDate.Text) < CDate(End10).AddDays(1) Then
                    Select Case Weekday(CDate(RptDate.Text), FirstDayOfWeek.Sunday)
                        Case 1
                            STDTime = SunDep10
                            STATime = SunDes10
                        Case 2
                            STDTime = MonDep10
                            STATime = MonDes10
                        Case 3
                            STDTime = TueDep10
                            STATime = TueDes10
                        Case 4
                            STDTime = WedDep10
                            STATime = WedDes10
                        Case 5
                            STDTime = ThurDep10
                            STATime = ThurDes10
                        Case 6
                            STDTime = FriDep10
                            STATime = FriDes10
                        Case 7
                            STDTime = SatDep10
                            STATime = SatDes10
                    End Select
                Else
                    ' No period contains the report date, so no weekday lookup took place.
                    MessageBox.Show(CompanyCode & FltNo & " is either not saved in the timetable, or is not" & vbCrLf & "scheduled to operate on this day." & vbCrLf & vbCrLf & "Either enter the flight information directly into the boxes," & vbCrLf & "or use the Edit Timetable function to create the flight.", "RosterLog - " & CompanyCode & FltNo & " Not Found")
                    STDTime = CStr(Date.MinValue)
                    STATime = CStr(Date.MinValue)
                    Exit Function
                End If
            Catch ex As InvalidCastException
                ' Raised when RptDate.Text or a tested period's start or end cannot be converted
                ' to a date; it leaves the same sentinel values as the branch above.
                MessageBox.Show(CompanyCode & FltNo & " is either not saved in the timetable, or is not" & vbCrLf & "scheduled to operate on this day." & vbCrLf & vbCrLf & "Either enter the flight information directly into the boxes," & vbCrLf & "or use the Edit Timetable function to create the flight.", "RosterLog - " & CompanyCode & FltNo & " Error")
                STDTime = CStr(Date.MinValue)
                STATime = CStr(Date.MinValue)
                Exit Function
            End Try
            Try
                ' In Visual Basic a Nothing string compares equal to "", so a weekday field that
                ' was cleared and never read also counts as "not operating on this day".
                If STDTime = "" Then
                    MessageBox.Show(CompanyCode & FltNo & " is not scheduled to operate on this day." & vbCrLf & vbCrLf & "Use the Edit Timetable function to edit the times and days of the week.", "RosterLog - " & CompanyCode & FltNo & " Error")
                    STDTime = CStr(Date.MinValue)
                    STATime = CStr(Date.MinValue)
                End If
            Catch ex As InvalidCastException
            End Try
        End If
    End Function

    ''' <summary>
    ''' Returns the block time between STD and STA as a Date whose time of day is the duration,
    ''' counted from midnight of year 1; only the hour and minute of STD and STA are used.
    ''' </summary>
    Public Function GetFlightTime(ByVal STD As Date, ByVal STA As Date, ByVal Dty As String) As Date
        Dim DayOffset As Integer
        Dim FlightTime As Date
        ' Only these four duty codes give a duration, and the match is exact and case-sensitive,
        ' so any other code, including a lower-case one, returns no time.
        If Dty = "PNF" Or Dty = "PF" Or Dty = "P2" Or Dty = "P1S" Then
            ' STD and STA are compared as whole Date values, and an STD later than STA means the
            ' arrival falls on the next day; equal values give an offset of 0 and a zero duration.
            If STD > STA Then
                DayOffset = 1
            Else
                DayOffset = 0
            End If
            Dim Minutes As Long
            Dim ArrTime As Date
            ' Both ends take their calendar day from RptDate and their time from STD or STA with
            ' seconds set to 0, so any date part or seconds in STD and STA are ignored.
            Dim DepTime As New Date(Year(CDate(RptDate.Text)), Month(CDate(RptDate.Text)), Day(CDate(RptDate.Text)), Hour(STD), Minute(STD), 0)
            ' Adding the offset before splitting into year, month and day handles month and year
            ' ends, for example a report date on the last day of a month gives an arrival on the
            ' first of the next.
            ArrTime = New Date(Year(CDate(RptDate.Text).AddDays(DayOffset)), Month(CDate(RptDate.Text).AddDays(DayOffset)), Day(CDate(RptDate.Text).AddDays(DayOffset)), Hour(STA), Minute(STA), 0)
            ' For a same-day flight, STD 08:00 and STA 09:30 give an offset of 0 and 90 minutes
            ' here.
            Minutes = DateDiff(DateInterval.Minute, DepTime, ArrTime)
            ' For example, STD 22:30 and STA 01:15 give a day offset of 1 and 165 minutes, which
            ' becomes a Date of 1 January in year 1 at 02:45. Because the offset is at most one day,
            ' the duration always stays below 24 hours.
            FlightTime = New Date(Minutes * TimeSpan.TicksPerMinute)
        Else
            ' Nothing for a Date is its default value, midnight of year 1, which is also the value
            ' a zero-minute flight produces.
            FlightTime = Nothing
        End If
        Return FlightTime
    End Function
End Class
