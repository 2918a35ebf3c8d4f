''' <summary>
''' Shows a week of duties from comma-separated .rld files in My Documents\RosterLog\Logbook, as
''' three labels per day on Panel1. The load handler draws the week starting now. The forward and
''' back buttons dispose the panel's labels and redraw from BigStartDate moved by seven days.
''' GetRoster first reads two home values from Details.rld, then reads each day's file named by its
''' date, and builds a duty text of the report time and places plus an end text of the off-duty time
''' and tags. YesterdaysOffDuty carries one day's off-duty time into the next day's Previous entry,
''' so days must be drawn in date order.
''' </summary>
Public Class ViewRoster

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        'Mono takes the empty menu's height off the client area once shown (ControlBox is set before Menu)
        Me.ClientSize = Me.ClientSize

    End Sub

    ''' <summary>
    ''' First day of the shown week, including the time of day from Now; the week buttons move it by
    ''' seven days after redrawing from the same value.
    ''' </summary>
    Dim BigStartDate As Date
    ''' <summary>
    ''' Off-duty time of the last timed day drawn, in "t" format; it persists across GetRoster
    ''' calls, so the first day of a new week reads whatever was drawn last.
    ''' </summary>
    Dim YesterdaysOffDuty As String = ""
    Private Sub ViewRoster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Empties the panel so only the labels GetRoster adds are shown.
        Panel1.Controls.Clear()
        GetRoster(Now)
        BigStartDate = Now

    End Sub

    Private Sub ForwardAWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForwardAWeek.Click
        ' The labels taken off the panel are disposed, so their window handles are freed.
        Do Until Panel1.Controls.Count = 0
            ' Disposing a control also takes it off its parent, so index 0 always holds the next
            ' label and the loop ends when the panel is empty.
            Panel1.Controls(0).Dispose()
        Loop
        GetRoster(BigStartDate.AddDays(7))
        BigStartDate = BigStartDate.AddDays(7)
    End Sub

    Private Sub BackAWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackAWeek.Click
        Do Until Panel1.Controls.Count = 0
            Panel1.Controls(0).Dispose()
        Loop
        GetRoster(BigStartDate.AddDays(-7))
        BigStartDate = BigStartDate.AddDays(-7)
    End Sub
    ''' <summary>
    ''' Draws the seven days StartDate to StartDate+6 on Panel1, stacking each day 34 pixels below
    ''' the one before.
    ''' </summary>
    Private Function GetRoster(ByVal StartDate As Date) As String

        'Declare Variables
        Dim DateDuty As String
        Dim StartDuty As String 'REPORT or START OF DUTY
        Dim EndDuty As String 'RELEASE or FINISH
        Dim DutyLength As String
        Dim BWDuty As String
        ' Shared by all three parsers; a day file fills indices 1 to 104.
        Dim Fields(112) As String 'As per Details.rld
        Dim FieldNo As Integer
        Dim Temp As String
        Dim StartDate2 As Date
        Dim EndDate As Date
        Dim CharCode As Integer
        Dim RampTime As String
        Dim SimBase As String
        Dim DutyText As String
        Dim EndsNextDay As String
        Dim Offduty As String
        Dim DoneFly As String
        Dim SectorDuty1, SectorDuty2, SectorDuty3, SectorDuty4, SectorDuty5, SectorDuty6 As String
        Dim Sec1Dep, Sec1Des, Sec2Dep, Sec2Des, Sec3Dep, Sec3Des As String
        Dim Sec4Dep, Sec4Des, Sec5Dep, Sec5Des, Sec6Dep, Sec6Des As String
        Dim LocalReport As Date
        Dim OffDutyTime As Date
        Dim LabelTop As Integer

        FieldNo = 0
        Temp = ""
        DutyText = ""
        DateDuty = ""
        Offduty = ""
        DoneFly = ""
        Try
            ' Only Fields(0) and Fields(1) from this file are used: below, they are the two places
            ' that do not earn the LO tag.
            Dim dr As New System.IO.StreamReader("My Documents\RosterLog\Logbook\Details.rld")
            Array.Clear(Fields, 1, 5)
            Try
                ' For each field, up to two leading quote characters (34) are skipped, and
                ' characters are added until a comma (44), dropping any quote after a character;
                ' the comma is then consumed. So "ABC", yields ABC.
                Do While FieldNo <> 4
                    If dr.Peek = 34 Then CharCode = dr.Read
                    If dr.Peek = 34 Then CharCode = dr.Read
                    Do While dr.Peek <> 44
                        CharCode = dr.Read
                        Temp = Temp + Chr(CharCode)
                        If dr.Peek = 34 Then CharCode = dr.Read
                    Loop
                    CharCode = dr.Read
                    Fields(FieldNo) = Temp
                    Temp = ""
                    FieldNo = FieldNo + 1
                Loop
            Catch ex As Exception
                ' At end of file Peek and Read give -1, and Chr(-1) throws, so a short file ends
                ' parsing here with the fields read so far kept.
                Temp = ""

            End Try
            dr.Close()
        Catch ex As Exception
            MessageBox.Show("A problem was encountered finding Details.rld.", "Pocket RosterLog File Error")
            ' If the file cannot be opened, GoTo quick skips the whole week and no labels are
            ' drawn.
            GoTo quick
        End Try

        RampTime = Fields(0)
        SimBase = Fields(1)

        'Open Date File for information
        StartDate2 = StartDate
        ' Six days on gives seven days counted inclusively.
        EndDate = StartDate.AddDays(6)

        LabelTop = 5
        DutyLength = ""
        StartDuty = ""
        BWDuty = ""
        ' These are reset once, before the day loop, so a day whose file opens but yields no
        ' fields keeps the previous day's values.
        SectorDuty1 = ""
        SectorDuty2 = ""
        SectorDuty3 = ""
        SectorDuty4 = ""
        SectorDuty5 = ""
        SectorDuty6 = ""
        Sec1Dep = ""
        Sec2Dep = ""
        Sec3Dep = ""
        Sec4Dep = ""
        Sec5Dep = ""
        Sec6Dep = ""
        Sec1Des = ""
        Sec2Des = ""
        Sec3Des = ""
        Sec4Des = ""
        Sec5Des = ""
        Sec6Des = ""
        Do While StartDate2 <= EndDate

            FieldNo = 1
            Dim DayFileName As String
            Dim CurrentZone As System.TimeZone
            Dim LocalDate As System.DateTime
            Dim DSTSupport As Integer
            Dim Separator1, Separator2, Separator3, Separator4, Separator5, Separator6 As String
            Dim Place1, Place2, Place3, Place4, Place5, Place6, Place7 As String
            Dim LabelDates, SubLabelHours, TimeLabel As Label

            ' Day files are named by two-digit year, month and day, separated by spaces.
            DayFileName = Format(StartDate2, "yy MM dd")
            Try
                Dim sr As New System.IO.StreamReader("My Documents\RosterLog\Logbook\" & DayFileName & ".rld")
                Array.Clear(Fields, 1, 111)
                'Repeat code till end of file or 104 fields
                Try
                    ' Day files also drop '#' (35) as a wrapper, as date fields may be wrapped
                    ' that way; parsing stops at field 105 or at end of file.
                    Do While FieldNo <> 105
                        If (sr.Peek = 34) Or (sr.Peek = 35) Then CharCode = sr.Read
                        If sr.Peek = 34 Then CharCode = sr.Read
                        Do While sr.Peek <> 44
                            CharCode = sr.Read
                            Temp = Temp + Chr(CharCode)
                            If (sr.Peek = 34) Or (sr.Peek = 35) Then CharCode = sr.Read
                        Loop
                        CharCode = sr.Read
                        Fields(FieldNo) = Temp
                        Temp = ""
                        FieldNo = FieldNo + 1
                    Loop
                Catch ex As Exception
                    Temp = ""
                End Try
                sr.Close()
                ' Field 1 is the duty length, 3 the report time, odd fields 5 to 15 the role on
                ' sectors 1 to 6, 16 to 27 departure and destination pairs, and 104 the BW flag.
                DutyLength = Fields(1)
                StartDuty = Fields(3)
                SectorDuty1 = Fields(5)
                SectorDuty2 = Fields(7)
                SectorDuty3 = Fields(9)
                SectorDuty4 = Fields(11)
                SectorDuty5 = Fields(13)
                SectorDuty6 = Fields(15)

                Sec1Dep = Fields(16)
                Sec1Des = Fields(17)
                Sec2Dep = Fields(18)
                Sec2Des = Fields(19)
                Sec3Dep = Fields(20)
                Sec3Des = Fields(21)
                Sec4Dep = Fields(22)
                Sec4Des = Fields(23)
                Sec5Dep = Fields(24)
                Sec5Des = Fields(25)
                Sec6Dep = Fields(26)
                Sec6Des = Fields(27)
                BWDuty = Fields(104)

            Catch bigerr As IndexOutOfRangeException
            Catch cantfindit As System.IO.FileNotFoundException
                ' A missing day file makes the day Off. Other errors are swallowed, leaving the
                ' previous day's values in place.
                StartDuty = "Off"

            Catch exp As Exception
            End Try
            Separator1 = ""
            Separator2 = ""
            Separator3 = ""
            Separator4 = ""
            Separator5 = ""
            Separator6 = ""
            ' The route text reads the first departure, then each sector's destination.
            Place1 = Sec1Dep
            Place2 = Sec1Des
            Place3 = Sec2Des
            Place4 = Sec3Des
            Place5 = Sec4Des
            Place6 = Sec5Des
            Place7 = Sec6Des

            ' Flying roles put a space between places; any other role leaves the separator empty,
            ' so those places run together.
            If (SectorDuty1 = "PF") Or (SectorDuty1 = "PNF") Or (SectorDuty1 = "P2") Or (SectorDuty1 = "P1S") Then Separator1 = " "
            If (SectorDuty2 = "PF") Or (SectorDuty2 = "PNF") Or (SectorDuty2 = "P2") Or (SectorDuty2 = "P1S") Then Separator2 = " "
            If (SectorDuty3 = "PF") Or (SectorDuty3 = "PNF") Or (SectorDuty3 = "P2") Or (SectorDuty3 = "P1S") Then Separator3 = " "
            If (SectorDuty4 = "PF") Or (SectorDuty4 = "PNF") Or (SectorDuty4 = "P2") Or (SectorDuty4 = "P1S") Then Separator4 = " "
            If (SectorDuty5 = "PF") Or (SectorDuty5 = "PNF") Or (SectorDuty5 = "P2") Or (SectorDuty5 = "P1S") Then Separator5 = " "
            If (SectorDuty6 = "PF") Or (SectorDuty6 = "PNF") Or (SectorDuty6 = "P2") Or (SectorDuty6 = "P1S") Then Separator6 = " "

            ' For sector 1 the departure is replaced, for later sectors their destination, so the
            ' label text stands where that sector's place would be.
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

            ' Pax and Taxi replace the separator, so the role word sits between the two places,
            ' e.g. "AAA Pax BBB".
            If SectorDuty1 = "Pax" Then Separator1 = " Pax "
            If SectorDuty2 = "Pax" Then Separator2 = " Pax "
            If SectorDuty3 = "Pax" Then Separator3 = " Pax "
            If SectorDuty4 = "Pax" Then Separator4 = " Pax "
            If SectorDuty5 = "Pax" Then Separator5 = " Pax "
            If SectorDuty6 = "Pax" Then Separator6 = " Pax "
            If SectorDuty1 = "Taxi" Then Separator1 = " Taxi "
            If SectorDuty2 = "Taxi" Then Separator2 = " Taxi "
            If SectorDuty3 = "Taxi" Then Separator3 = " Taxi "
            If SectorDuty4 = "Taxi" Then Separator4 = " Taxi "
            If SectorDuty5 = "Taxi" Then Separator5 = " Taxi "
            If SectorDuty6 = "Taxi" Then Separator6 = " Taxi "


            CurrentZone = System.TimeZone.CurrentTimeZone
            LocalDate = CurrentZone.ToLocalTime(StartDate2)
            ' DSTSupport is added to the report hour below, so 06:15 in a daylight saving day
            ' shows as 07:15.
            If Not (CurrentZone.IsDaylightSavingTime(LocalDate)) Then DSTSupport = 0 Else DSTSupport = 1

            ' Day words such as Off, LO or Previous, and any other text that is not a time, carry no
            ' clock time and must be caught here, as CDate on them below would fail.
            If Not IsDate(StartDuty) Then
                ' Day words get fixed all-day texts. Previous continues the prior day and ends at
                ' that day's stored off-duty time. Any other word is shown as it is, with no end
                ' text.
                Select Case StartDuty
                    Case "LO"
                        DutyText = "00:00  Lay Over"
                        EndDuty = "23:59 (LO)"
                    Case "DODR"
                        DutyText = "00:00  Day Off Down Route"
                        EndDuty = "23:59 (LO)"
                    Case "DFOD"
                        DutyText = "00:00  Day Free Of Duty"
                        EndDuty = "23:59"
                    Case "Previous"
                        DutyText = "00:00  Previous Day's Duty"
                        EndDuty = YesterdaysOffDuty
                    Case Else
                        DutyText = StartDuty
                        EndDuty = ""
                End Select
            Else
                If Not BWDuty = "" Then
                    ' A non-empty field 104 adds the BW tag to the end text.
                    DateDuty = "BW "
                Else
                    DateDuty = ""
                End If

                ' Each later test overrides the earlier ones, so the result is the field just
                ' before the first blank one in the chain Sec1Des, Sec2Des, Sec3Des,
                ' Sec4Des, Sec5Des, Sec6Des. With Sec1Des and Sec2Des set and Sec3Des blank,
                ' Sec2Des is taken whatever the later fields hold.
                Dim LastPlace As String = Sec6Des
                If Sec6Des = "" Then
                    LastPlace = Sec5Des
                End If
                If Sec5Des = "" Then
                    LastPlace = Sec4Des
                End If
                If Sec4Des = "" Then
                    LastPlace = Sec3Des
                End If
                If Sec3Des = "" Then
                    LastPlace = Sec2Des
                End If
                If Sec2Des = "" Then
                    LastPlace = Sec1Des
                End If
                ' A duty ending at any place other than the two values from Details.rld is tagged
                ' LO.
                If (Not LastPlace = RampTime) And (Not LastPlace = SimBase) Then
                    Offduty = "LO"
                Else
                    Offduty = ""
                End If

                Dim ReportTime As Date
                ReportTime = CDate(StartDuty)
                ' AddHours wraps past midnight, so a 23:30 report in daylight saving gives 0:30;
                ' the minute comes from the unshifted time.
                LocalReport = CDate(Hour(ReportTime.AddHours(DSTSupport)) & ":" & Minute(CDate(StartDuty)))
                ' The duty length is read as a clock time and added in minutes, so 06:15 plus 9:45
                ' gives 16:00.
                OffDutyTime = LocalReport.AddMinutes(Minute(CDate(DutyLength)) + Hour(CDate(DutyLength)) * 60)
                ' Kept for the next day's Previous entry.
                YesterdaysOffDuty = Format(OffDutyTime, "t")

                ' Hours and minutes are summed, so a 20:50 report with a 4:30 duty gives 25.33 and
                ' the note that it ends the next day, at 01:20.
                If Hour(LocalReport) + (Minute(LocalReport) / 60) + Hour(CDate(DutyLength)) + (Minute(CDate(DutyLength)) / 60) > 24 Then
                    ' Names the next day, abbreviated, using Monday-first numbering for both
                    ' Weekday and WeekdayName so they agree.
                    EndsNextDay = " (Duty ends " & WeekdayName(Weekday(StartDate2.AddDays(1), FirstDayOfWeek.Monday), True, FirstDayOfWeek.Monday) & ")"

                Else
                    EndsNextDay = ""
                End If
                ' E.g. a 06:15 report with Place1 "AAA", Separator1 " " and Place2 "BBB" gives
                ' "06:15  AAA BBB", followed by any next-day note.
                DutyText = Format(LocalReport, "t") & "  " & Place1 & Separator1 & Place2 & Separator2 & Place3 & Separator3 & Place4 & Separator4 & Place5 & Separator5 & Place6 & Separator6 & Place7 & EndsNextDay
                ' Past 26.5 hours the duty ends after 02:30 next day, so the next day's file
                ' decides whether the end is shown here. "(Fly)" is added only when the day is not
                ' LO.
                If Hour(LocalReport) + (Minute(LocalReport) / 60) + Hour(CDate(DutyLength)) + (Minute(CDate(DutyLength)) / 60) > 26.5 Then
                    If Offduty = "" Then
                        DoneFly = "(Fly)"
                    Else
                        DoneFly = ""
                    End If
                    FieldNo = 1
                    Try
                        ' Only the first three fields are read, which is enough for the next day's
                        ' duty length and report value.
                        Dim bg As New System.IO.StreamReader("My Documents\RosterLog\Logbook\" & Format(StartDate2.AddDays(1), "yy MM dd") & ".rld")
                        Array.Clear(Fields, 1, 5)
                        Try
                            Do While FieldNo <> 4
                                If (bg.Peek = 34) Or (bg.Peek = 35) Then CharCode = bg.Read
                                If bg.Peek = 34 Then CharCode = bg.Read
                                Do While bg.Peek <> 44
                                    CharCode = bg.Read
                                    Temp = Temp + Chr(CharCode)
                                    If (bg.Peek = 34) Or (bg.Peek = 35) Then CharCode = bg.Read
                                Loop
                                CharCode = bg.Read
                                Fields(FieldNo) = Temp
                                Temp = ""
                                FieldNo = FieldNo + 1
                            Loop
                        Catch ex As Exception
                            Temp = ""

                        End Try
                        bg.Close()
                        DutyLength = Fields(1)
                        StartDuty = Fields(3)
                    Catch cantfind As System.IO.FileNotFoundException
                        ' With no next day file the end text falls back to the normal off-duty
                        ' time.
                        StartDuty = "Off"
                    End Try
                    If StartDuty = "Previous" Then
                        ' When the next day is Previous, its row carries the real end, so this row
                        ' ends at 23:59.
                        EndDuty = "23:59 " & DateDuty & Offduty & DoneFly
                    Else
                        EndDuty = Format(OffDutyTime, "t") & " " & DateDuty & Offduty
                    End If

                Else
                    ' The normal end text is the off-duty time with BW and LO tags as set above.
                    EndDuty = Format(OffDutyTime, "t") & " " & DateDuty & Offduty
                End If
            End If

            ' Each day gets a date label at x 0, then on the next row the duty text at x 5 and the
            ' end text at x 190.
            Dim LabelF As New Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
            LabelDates = New Label
            LabelDates.Location = New Point(0, LabelTop)
            LabelDates.Height = 12
            LabelDates.Width = 150
            LabelDates.Font = LabelF
            LabelDates.ForeColor = System.Drawing.Color.DarkBlue
            LabelDates.Text = Format(StartDate2, "ddd dd MMM")

            LabelTop = LabelTop + 12
            SubLabelHours = New Label
            SubLabelHours.Location = New Point(5, LabelTop)
            SubLabelHours.Height = 12
            SubLabelHours.Width = 185
            SubLabelHours.Font = LabelF
            SubLabelHours.ForeColor = System.Drawing.Color.Blue
            SubLabelHours.Text = DutyText

            TimeLabel = New Label
            TimeLabel.Location = New Point(190, LabelTop)
            TimeLabel.Height = 12
            TimeLabel.Width = 100
            TimeLabel.Font = LabelF
            TimeLabel.ForeColor = System.Drawing.Color.Blue
            TimeLabel.Text = EndDuty

            Panel1.Controls.Add(LabelDates)
            Panel1.Controls.Add(SubLabelHours)
            Panel1.Controls.Add(TimeLabel)
            ' With the 12 added above, each day takes 34 pixels, so seven days reach 5 + 7 × 34 =
            ' 243.
            LabelTop = LabelTop + 22

            StartDate2 = StartDate2.AddDays(1)
        Loop
' Target of the early exit taken when Details.rld cannot be read.
quick:

    End Function

    Private Sub CloseRoster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseRoster.Click
        ' Closes the form; the panel's labels are disposed along with it.
        Me.Close()
    End Sub
End Class
