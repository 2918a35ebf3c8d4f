Public Class ViewRoster

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        'Mono takes the empty menu's height off the client area once shown (ControlBox is set before Menu)
        Me.ClientSize = Me.ClientSize

    End Sub

    Dim BigStartDate As Date
    ''' <summary>
    ''' Holds the finish time of the last day drawn and survives between calls; on the first day of
    ''' a week it holds whatever the previous GetRoster call left.
    ''' </summary>
    Dim YesterdaysOffDuty As String = ""
    Private Sub ViewRoster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first week starts today rather than on a fixed weekday.
        Panel1.Controls.Clear()
        GetRoster(Now)
        BigStartDate = Now

    End Sub

    Private Sub ForwardAWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForwardAWeek.Click
        ' The labels taken off the panel are disposed, so their window handles are freed.
        Do Until Panel1.Controls.Count = 0
            Panel1.Controls(0).Dispose()
        Loop
        Panel1.Controls.Clear()
        ' If GetRoster throws, BigStartDate is not moved, so the next press steps from the same
        ' week.
        GetRoster(BigStartDate.AddDays(7))
        BigStartDate = BigStartDate.AddDays(7)
    End Sub

    Private Sub BackAWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackAWeek.Click
        Do Until Panel1.Controls.Count = 0
            Panel1.Controls(0).Dispose()
        Loop
        Panel1.Controls.Clear()
        GetRoster(BigStartDate.AddDays(-7))
        BigStartDate = BigStartDate.AddDays(-7)
    End Sub
    ''' <summary>
    ''' Draws seven days from StartDate into Panel1, three labels per day. Callers ignore the return
    ''' value.
    ''' </summary>
    Private Function GetRoster(ByVal StartDate As Date) As String

        'Declare Variables
        Dim DateDuty As String
        Dim StartDuty As String 'REPORT or START OF DUTY
        Dim EndDuty As String 'RELEASE or FINISH
        Dim DutyLength As String
        Dim BWDuty As String
        Dim PossibleDutyType(112) As String 'As per Details.rld
        Dim LineCount As Integer
        Dim Temp As String
        Dim StartDate2 As Date
        Dim EndDate As Date
        Dim LineOfText1 As Integer
        Dim RampTime As String
        Dim SimBase As String
        Dim FollowOn As String
        Dim FPFNow As String
        Dim Offduty As String
        Dim DoneFly As String
        Dim SectorDuty1, SectorDuty2, SectorDuty3, SectorDuty4, SectorDuty5, SectorDuty6 As String
        Dim BLOCKSOFF, OFFBLOCK, ONBLOCK, BLOCKSON, TimeLabelText, SIMULATOR As String
        Dim TempDayOpened, TempDayOpened1, TempDayOpened2, TempDayOpened3, TempDayOpened4, TempDayOpened5 As String
        Dim TempStore As String
        Dim YesterdaysOffDutyJumbled As String
        Dim DSTgoer As Date
        Dim FlyPlusFollow As Date
        Dim OffDutyI As Integer

        LineCount = 0
        Temp = ""
        FollowOn = ""
        DateDuty = ""
        Offduty = ""
        DoneFly = ""
        TempStore = ""
        YesterdaysOffDutyJumbled = ""
        Try
            Dim dr As New System.IO.StreamReader("My Documents\RosterLog\Logbook\Details.rld")
            Array.Clear(PossibleDutyType, 1, 5)
            Try
                ' Details.rld fields go into indices 0 to 3; 0 becomes RampTime and 1 SimBase.
                Do While LineCount <> 4
                    ' Up to two leading quote characters are skipped before the field text.
                    If dr.Peek = 34 Then LineOfText1 = dr.Read
                    If dr.Peek = 34 Then LineOfText1 = dr.Read
                    Do While dr.Peek <> 44
                        LineOfText1 = dr.Read
                        Temp = Temp + Chr(LineOfText1)
                        If dr.Peek = 34 Then LineOfText1 = dr.Read
                    Loop
                    LineOfText1 = dr.Read
                    PossibleDutyType(LineCount) = Temp
                    Temp = ""
                    LineCount = LineCount + 1
                Loop
            Catch ex As Exception
                Temp = ""

            End Try
            dr.Close()
        Catch ex As Exception
            MessageBox.Show("A problem was encountered finding Details.rld.", "Pocket RosterLog File Error")
            ' Without Details.rld nothing is drawn, so the panel the caller cleared stays empty
            ' for this week.
            GoTo quick
        End Try

        RampTime = PossibleDutyType(0)
        SimBase = PossibleDutyType(1)

        'Open Date File for information
        StartDate2 = StartDate
        ' The week is seven days inclusive, StartDate to StartDate plus 6.
        EndDate = StartDate.AddDays(6)

        ' Rows are 34 pixels apart (12 for the date plus 22), so the seventh day's date sits at 5
        ' + 6 × 34 = 209 and its times at 221, inside the 242-pixel panel.
        OffDutyI = 5
        ' These are set once per call, not per day; when a day's file can't be opened only
        ' StartDuty is replaced, and the other fields keep the previous day's values.
        DutyLength = ""
        StartDuty = ""
        BWDuty = ""
        SectorDuty1 = ""
        SectorDuty2 = ""
        SectorDuty3 = ""
        SectorDuty4 = ""
        SectorDuty5 = ""
        SectorDuty6 = ""
        BLOCKSOFF = ""
        ONBLOCK = ""
        TimeLabelText = ""
        TempDayOpened = ""
        TempDayOpened2 = ""
        TempDayOpened4 = ""
        OFFBLOCK = ""
        BLOCKSON = ""
        SIMULATOR = ""
        TempDayOpened1 = ""
        TempDayOpened3 = ""
        TempDayOpened5 = ""
        Do While StartDate2 <= EndDate

            LineCount = 1
            Dim swert As String
            Dim daylightSavings As System.TimeZone
            Dim test As System.DateTime
            Dim transition As System.DateTime
            Dim DSTSupport As Integer
            Dim DateLabel1, DateLabel2, DateLabel3, DateLabel4, DateLabel5, DateLabel6 As String
            Dim Place1, Place2, Place3, Place4, Place5, Place6, Place7 As String
            Dim LabelDates, SubLabelHours, TimeLabel As Label

            ' Each day has its own file named by year, month and day as two digits each, separated
            ' by spaces.
            swert = Format(StartDate2, "yy MM dd")
            Try
                Dim sr As New System.IO.StreamReader("My Documents\RosterLog\Logbook\" & swert & ".rld")
                ' Clearing indices 1 to 111 stops a short file from showing the previous day's
                ' fields; a cleared entry is Nothing, which VB compares equal to "".
                Array.Clear(PossibleDutyType, 1, 111)
                'Repeat code till end of file or 104 fields
                Try
                    ' Fields 1 to 104 are read; 1 is duty length, 3 report time, odd 5 to 15 the
                    ' six sector roles, 16 to 27 the places, 104 the BW flag.
                    Do While LineCount <> 105
                        ' Character 34 is a double quote and 35 is '#', so both delimiters are
                        ' dropped and only the text up to each comma (44) is kept. A field is
                        ' stored only once its comma is reached.
                        If (sr.Peek = 34) Or (sr.Peek = 35) Then LineOfText1 = sr.Read
                        If sr.Peek = 34 Then LineOfText1 = sr.Read
                        Do While sr.Peek <> 44
                            LineOfText1 = sr.Read
                            Temp = Temp + Chr(LineOfText1)
                            If (sr.Peek = 34) Or (sr.Peek = 35) Then LineOfText1 = sr.Read
                        Loop
                        LineOfText1 = sr.Read
                        PossibleDutyType(LineCount) = Temp
                        Temp = ""
                        LineCount = LineCount + 1
                    Loop
                Catch ex As Exception
                    Temp = ""
                End Try
                sr.Close()
                DutyLength = PossibleDutyType(1)
                StartDuty = PossibleDutyType(3)
                SectorDuty1 = PossibleDutyType(5)
                SectorDuty2 = PossibleDutyType(7)
                SectorDuty3 = PossibleDutyType(9)
                SectorDuty4 = PossibleDutyType(11)
                SectorDuty5 = PossibleDutyType(13)
                SectorDuty6 = PossibleDutyType(15)

                BLOCKSOFF = PossibleDutyType(16)
                OFFBLOCK = PossibleDutyType(17)
                ONBLOCK = PossibleDutyType(18)
                BLOCKSON = PossibleDutyType(19)
                TimeLabelText = PossibleDutyType(20)
                SIMULATOR = PossibleDutyType(21)
                TempDayOpened = PossibleDutyType(22)
                TempDayOpened1 = PossibleDutyType(23)
                TempDayOpened2 = PossibleDutyType(24)
                TempDayOpened3 = PossibleDutyType(25)
                TempDayOpened4 = PossibleDutyType(26)
                TempDayOpened5 = PossibleDutyType(27)
                BWDuty = PossibleDutyType(104)

            Catch bigerr As IndexOutOfRangeException
            Catch cantfindit As System.IO.FileNotFoundException
                ' A day with no log file shows as "Off".
                StartDuty = "Off"

            Catch exp As Exception
            End Try
            DateLabel1 = ""
            DateLabel2 = ""
            DateLabel3 = ""
            DateLabel4 = ""
            DateLabel5 = ""
            DateLabel6 = ""
            ' A sector's standby, sim or course text replaces a place: sector 1 Place1, sector 2
            ' Place3, then sectors 3 to 6 Place4 to Place7. Place2 is never replaced.
            Place1 = BLOCKSOFF
            Place2 = OFFBLOCK
            Place3 = BLOCKSON
            Place4 = SIMULATOR
            Place5 = TempDayOpened1
            Place6 = TempDayOpened3
            Place7 = TempDayOpened5

            ' Flying roles put a space between places, so a route reads as places separated by
            ' spaces; Pax and Taxi below put their own word there instead.
            If (SectorDuty1 = "PF") Or (SectorDuty1 = "PNF") Or (SectorDuty1 = "P2") Or (SectorDuty1 = "P1S") Then DateLabel1 = " "
            If (SectorDuty2 = "PF") Or (SectorDuty2 = "PNF") Or (SectorDuty2 = "P2") Or (SectorDuty2 = "P1S") Then DateLabel2 = " "
            If (SectorDuty3 = "PF") Or (SectorDuty3 = "PNF") Or (SectorDuty3 = "P2") Or (SectorDuty3 = "P1S") Then DateLabel3 = " "
            If (SectorDuty4 = "PF") Or (SectorDuty4 = "PNF") Or (SectorDuty4 = "P2") Or (SectorDuty4 = "P1S") Then DateLabel4 = " "
            If (SectorDuty5 = "PF") Or (SectorDuty5 = "PNF") Or (SectorDuty5 = "P2") Or (SectorDuty5 = "P1S") Then DateLabel5 = " "
            If (SectorDuty6 = "PF") Or (SectorDuty6 = "PNF") Or (SectorDuty6 = "P2") Or (SectorDuty6 = "P1S") Then DateLabel6 = " "

            If SectorDuty1 = "StbyM" Then Place1 = " Home Stby "
            If SectorDuty2 = "StbyM" Then Place3 = " Home Stby "
            If SectorDuty3 = "StbyM" Then Place4 = " Home Stby "
            If SectorDuty4 = "StbyM" Then Place5 = " Home Stby "
            If SectorDuty5 = "StbyM" Then Place6 = " Home Stby "
            If SectorDuty6 = "StbyM" Then Place7 = " Home Stby "
            If SectorDuty1 = "StbyA" Then Place1 = " Aprt Stby "
            If SectorDuty2 = "StbyA" Then Place3 = " Aprt Stby "
            If SectorDuty3 = "StbyA" Then Place4 = " Aprt Stby "
            If SectorDuty4 = "StbyA" Then Place5 = " Aprt Stby "
            If SectorDuty5 = "StbyA" Then Place6 = " Aprt Stby "
            If SectorDuty6 = "StbyA" Then Place7 = " Aprt Stby "
            If SectorDuty1 = "Sim" Then Place1 = " Sim "
            If SectorDuty2 = "Sim" Then Place3 = " Sim "
            If SectorDuty3 = "Sim" Then Place4 = " Sim "
            If SectorDuty4 = "Sim" Then Place5 = " Sim "
            If SectorDuty5 = "Sim" Then Place6 = " Sim "
            If SectorDuty6 = "Sim" Then Place7 = " Sim "
            If SectorDuty1 = "Course" Then Place1 = " Course "
            If SectorDuty2 = "Course" Then Place3 = " Course "
            If SectorDuty3 = "Course" Then Place4 = " Course "
            If SectorDuty4 = "Course" Then Place5 = " Course "
            If SectorDuty5 = "Course" Then Place6 = " Course "
            If SectorDuty6 = "Course" Then Place7 = " Course "

            If SectorDuty1 = "Pax" Then DateLabel1 = " Pax "
            If SectorDuty2 = "Pax" Then DateLabel2 = " Pax "
            If SectorDuty3 = "Pax" Then DateLabel3 = " Pax "
            If SectorDuty4 = "Pax" Then DateLabel4 = " Pax "
            If SectorDuty5 = "Pax" Then DateLabel5 = " Pax "
            If SectorDuty6 = "Pax" Then DateLabel6 = " Pax "
            If SectorDuty1 = "Taxi" Then DateLabel1 = " Taxi "
            If SectorDuty2 = "Taxi" Then DateLabel2 = " Taxi "
            If SectorDuty3 = "Taxi" Then DateLabel3 = " Taxi "
            If SectorDuty4 = "Taxi" Then DateLabel4 = " Taxi "
            If SectorDuty5 = "Taxi" Then DateLabel5 = " Taxi "
            If SectorDuty6 = "Taxi" Then DateLabel6 = " Taxi "


            ' ToLocalTime treats the day's date as UTC; in summer time DSTSupport is 1 and every
            ' report time shown is one hour later, so 07:15 in the file shows as 08:15.
            daylightSavings = System.TimeZone.CurrentTimeZone
            test = StartDate2
            transition = daylightSavings.ToLocalTime(test)
            If Not (daylightSavings.IsDaylightSavingTime(transition)) Then DSTSupport = 0 Else DSTSupport = 1

            ' These codes, and any other text that is not a time, carry no clock time and must be
            ' caught here, as CDate on them below would fail.
            If Not IsDate(StartDuty) Or (StartDuty = "Off") Or (StartDuty = "Leave") Or (StartDuty = "Sick") Or (StartDuty = "CDR") Or (StartDuty = "History") Or (StartDuty = "Reserve") Or (StartDuty = "LO") Or (StartDuty = "DFOD") Or (StartDuty = "DODR") Or (StartDuty = "Previous") Then
                Select Case StartDuty
                    Case "LO"
                        FollowOn = "00:00  Lay Over"
                        EndDuty = "23:59 (LO)"
                    Case "DODR"
                        FollowOn = "00:00  Day Off Down Route"
                        EndDuty = "23:59 (LO)"
                    Case "DFOD"
                        FollowOn = "00:00  Day Free Of Duty"
                        EndDuty = "23:59"
                    Case "Previous"
                        FollowOn = "00:00  Previous Day's Duty"
                        EndDuty = YesterdaysOffDuty
                    Case Else
                        FollowOn = StartDuty
                        EndDuty = ""
                End Select
            Else
                If Not BWDuty = "" Then
                    DateDuty = "BW "
                Else
                    DateDuty = ""
                End If

                ' Each later test overrides the earlier ones, so the result is the field just
                ' before the first blank one in the chain OFFBLOCK, BLOCKSON, SIMULATOR,
                ' TempDayOpened1, 3, 5. With OFFBLOCK and BLOCKSON set and SIMULATOR blank,
                ' BLOCKSON is taken whatever the later fields hold.
                Dim TempTempoBased As String = TempDayOpened5
                If TempDayOpened5 = "" Then
                    TempTempoBased = TempDayOpened3
                End If
                If TempDayOpened3 = "" Then
                    TempTempoBased = TempDayOpened1
                End If
                If TempDayOpened1 = "" Then
                    TempTempoBased = SIMULATOR
                End If
                If SIMULATOR = "" Then
                    TempTempoBased = BLOCKSON
                End If
                If BLOCKSON = "" Then
                    TempTempoBased = OFFBLOCK
                End If
                ' A day whose last place is neither RampTime nor SimBase from Details.rld is
                ' marked "LO".
                If (Not TempTempoBased = RampTime) And (Not TempTempoBased = SimBase) Then
                    Offduty = "LO"
                Else
                    Offduty = ""
                End If

                Dim TempGoer As Date
                TempGoer = CDate(StartDuty)
                ' Only hour and minute survive, so the date part is dropped and the hour wraps; a
                ' 23:30 report in summer becomes 0:30.
                DSTgoer = CDate(Hour(TempGoer.AddHours(DSTSupport)) & ":" & Minute(CDate(StartDuty)))
                ' Finish is report plus duty length in minutes, e.g. 06:30 plus 10:45 gives 17:15;
                ' the "t" format shows only the time, so 22:00 plus 4:00 shows 02:00.
                FlyPlusFollow = DSTgoer.AddMinutes(Minute(CDate(DutyLength)) + Hour(CDate(DutyLength)) * 60)
                ' Read by the next day if its report field is "Previous".
                YesterdaysOffDuty = Format(FlyPlusFollow, "t")

                ' Hours and minutes are summed, so a 20:50 report with a 4:30 duty gives 25.33 and
                ' the note that it ends the next day, at 01:20.
                If Hour(DSTgoer) + (Minute(DSTgoer) / 60) + Hour(CDate(DutyLength)) + (Minute(CDate(DutyLength)) / 60) > 24 Then
                    FPFNow = " (Duty ends " & WeekdayName(Weekday(StartDate2.AddDays(1), FirstDayOfWeek.Monday), True, FirstDayOfWeek.Monday) & ")"

                Else
                    FPFNow = ""
                End If
                FollowOn = Format(DSTgoer, "t") & "  " & Place1 & DateLabel1 & Place2 & DateLabel2 & Place3 & DateLabel3 & Place4 & DateLabel4 & Place5 & DateLabel5 & Place6 & DateLabel6 & Place7 & FPFNow
                ' Fractional hours are summed here; above 26.5 the duty ends after 02:30 next
                ' morning, e.g. 21:00 plus 6:00 gives 27.
                If Hour(DSTgoer) + (Minute(DSTgoer) / 60) + Hour(CDate(DutyLength)) + (Minute(CDate(DutyLength)) / 60) > 26.5 Then
                    If Offduty = "" Then
                        DoneFly = "(Fly)"
                    Else
                        DoneFly = ""
                    End If
                    ' Reads only fields 1 to 3 of the next day's file to decide how to show a duty
                    ' running past 02:30.
                    LineCount = 1
                    Try
                        Dim bg As New System.IO.StreamReader("My Documents\RosterLog\Logbook\" & Format(StartDate2.AddDays(1), "yy MM dd") & ".rld")
                        Array.Clear(PossibleDutyType, 1, 5)
                        Try
                            Do While LineCount <> 4
                                If (bg.Peek = 34) Or (bg.Peek = 35) Then LineOfText1 = bg.Read
                                If bg.Peek = 34 Then LineOfText1 = bg.Read
                                Do While bg.Peek <> 44
                                    LineOfText1 = bg.Read
                                    Temp = Temp + Chr(LineOfText1)
                                    If (bg.Peek = 34) Or (bg.Peek = 35) Then LineOfText1 = bg.Read
                                Loop
                                LineOfText1 = bg.Read
                                PossibleDutyType(LineCount) = Temp
                                Temp = ""
                                LineCount = LineCount + 1
                            Loop
                        Catch ex As Exception
                            Temp = ""

                        End Try
                        bg.Close()
                        DutyLength = PossibleDutyType(1)
                        StartDuty = PossibleDutyType(3)
                    Catch cantfind As System.IO.FileNotFoundException
                        ' A missing next-day file counts as a day off, so the normal finish time
                        ' is shown.
                        StartDuty = "Off"
                    End Try
                    ' When the next day continues this duty, today closes at 23:59, with "(Fly)"
                    ' unless it is a layover.
                    If StartDuty = "Previous" Then
                        EndDuty = "23:59 " & DateDuty & Offduty & DoneFly
                    Else
                        EndDuty = Format(FlyPlusFollow, "t") & " " & DateDuty & Offduty
                    End If

                Else
                    EndDuty = Format(FlyPlusFollow, "t") & " " & DateDuty & Offduty
                End If
            End If

            Dim LabelF As New Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
            LabelDates = New Label
            LabelDates.Location = New Point(0, OffDutyI)
            LabelDates.Height = 12
            LabelDates.Width = 150
            LabelDates.Font = LabelF
            LabelDates.ForeColor = System.Drawing.Color.DarkBlue
            LabelDates.Text = Format(StartDate2, "ddd dd MMM")

            OffDutyI = OffDutyI + 12
            SubLabelHours = New Label
            SubLabelHours.Location = New Point(5, OffDutyI)
            SubLabelHours.Height = 12
            SubLabelHours.Width = 185
            SubLabelHours.Font = LabelF
            SubLabelHours.ForeColor = System.Drawing.Color.Blue
            SubLabelHours.Text = FollowOn

            TimeLabel = New Label
            TimeLabel.Location = New Point(190, OffDutyI)
            TimeLabel.Height = 12
            TimeLabel.Width = 100
            TimeLabel.Font = LabelF
            TimeLabel.ForeColor = System.Drawing.Color.Blue
            TimeLabel.Text = EndDuty

            Panel1.Controls.Add(LabelDates)
            Panel1.Controls.Add(SubLabelHours)
            Panel1.Controls.Add(TimeLabel)
            TempStore = Place1 & DateLabel1 & Place2 & DateLabel2 & Place3 & DateLabel3 & Place4 & DateLabel4 & Place5 & DateLabel5 & Place6 & DateLabel6 & Place7
            YesterdaysOffDutyJumbled = Format(FlyPlusFollow, "t") & "   " & DateDuty & Offduty
            OffDutyI = OffDutyI + 22

            StartDate2 = StartDate2.AddDays(1)
        Loop
quick:

    End Function

    Private Sub CloseRoster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseRoster.Click
        Me.Close()
    End Sub
End Class
