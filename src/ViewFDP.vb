''' <summary>
''' Works out a flight duty period from a report time, GMT &gt; Local hours and a sector count, and
''' the next time available from an off-duty time and a minimum rest. Each stepper button changes
''' one text field by a fixed number of minutes, or by one, and puts in a default when the field is
''' empty. It then calls ClearScreen, so results from an earlier Calculate are never shown next to
''' changed inputs. The arrival buttons also keep OffDuty at last arrival plus 30 minutes.
''' Calculatebtn_Click fills defaults, picks the maximum duty from a table of report-time bands, and
''' writes the three results.
''' </summary>
Public Class ViewFDP

    ''' <summary>
    ''' GMTBST is the number of hours, 0 or 1, that GMT > Local shows when the form opens.
    ''' </summary>
    Private GMTBST As Double

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        'Mono takes the empty menu's height off the client area once shown (ControlBox is set before Menu)
        Me.ClientSize = Me.ClientSize

    End Sub

    ''' <summary>
    ''' Steps the report time back half an hour; an empty field gets 06:00 instead of a step.
    ''' </summary>
    Private Sub RptLess30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RptLess30.Click
        If LocalReportTime.Text = "" Then
            LocalReportTime.Text = "06:00"
        Else
            ' The test compares text, not times, so it picks out times before 00:30 while the
            ' field holds two-digit hours such as "00:10". A time-only text converts to a Date on
            ' its minimum day, so subtracting 30 minutes there would go below that day. Adding
            ' 1410 minutes (23:30) gives the same clock time instead: 00:10 becomes 23:40.
            If LocalReportTime.Text < "00:30" Then
                Dim tmpdate As Date
                tmpdate = LocalReportTime.Text
                LocalReportTime.Text = Format(tmpdate.AddMinutes(1410), "t")

            Else
                Dim tmpdate As Date
                tmpdate = LocalReportTime.Text
                LocalReportTime.Text = Format(tmpdate.AddMinutes(-30), "t")
            End If
        End If
        ' Every input change blanks the three results, so they show again only after the next
        ' Calculate.
        ClearScreen()

    End Sub

    Private Sub RptLess5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RptLess5.Click
        If LocalReportTime.Text = "" Then
            LocalReportTime.Text = "06:00"
        Else
            ' Before 00:05, stepping back would go below Date.MinValue, so 23:55 is added
            ' instead, for example 00:03 becomes 23:58.
            If LocalReportTime.Text < "00:05" Then
                LocalReportTime.Text = Format(CDate(LocalReportTime.Text).AddMinutes(1435), "t")
            Else
                Dim tmpdate As Date
                tmpdate = LocalReportTime.Text
                LocalReportTime.Text = Format(tmpdate.AddMinutes(-5), "t")
            End If
        End If
        ClearScreen()

    End Sub

    ''' <summary>
    ''' Forward steps need no wrap: the Date simply moves into the next day, and "t" formats only
    ''' its time of day. So 23:58 becomes 00:03.
    ''' </summary>
    Private Sub Rptmore5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RptMore5.Click
        If LocalReportTime.Text = "" Then
            LocalReportTime.Text = "06:00"
        Else
            Dim tmpdate As Date
            tmpdate = LocalReportTime.Text
            LocalReportTime.Text = Format(tmpdate.AddMinutes(5), "t")
        End If
        ClearScreen()

    End Sub

    Private Sub Rptmore30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RptMore30.Click
        If LocalReportTime.Text = "" Then
            LocalReportTime.Text = "06:00"
        Else
            Dim tmpdate As Date
            tmpdate = LocalReportTime.Text
            LocalReportTime.Text = Format(tmpdate.AddMinutes(30), "t")
        End If
        ClearScreen()

    End Sub

    ''' <summary>
    ''' Steps GMT &gt; Local down by one hour but not below 1; an empty field becomes 1.
    ''' </summary>
    Private Sub gmtlocalLess1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMTLocalLess1.Click
        If GMTLocal.Text = "" Then
            GMTLocal.Text = "1"
        Else
            If GMTLocal.Text = "1" Then
                GMTLocal.Text = "1"
            Else
                GMTLocal.Text = CInt(GMTLocal.Text) - 1
            End If
        End If
        ClearScreen()

    End Sub

    ''' <summary>
    ''' Steps GMT &gt; Local up with no upper limit; an empty field becomes 1.
    ''' </summary>
    Private Sub GMTLocalMore1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GMTLocalMore1.Click
        If GMTLocal.Text = "" Then
            GMTLocal.Text = "1"
        Else
            GMTLocal.Text = CInt(GMTLocal.Text) + 1
        End If
        ClearScreen()

    End Sub

    ''' <summary>
    ''' Steps the sector count down, stopping at 1, and may fill a default last arrival as well.
    ''' </summary>
    Private Sub SectorsLess1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SectorsLess1.Click
        If NumberOfSectors.Text = "" Then
            NumberOfSectors.Text = "1"
        Else
            If NumberOfSectors.Text = "1" Then
                NumberOfSectors.Text = "1"
            Else
                NumberOfSectors.Text = CInt(NumberOfSectors.Text) - 1
            End If
        End If
        If LastArrivalTime.Text = "" And LocalReportTime.Text <> "" Then
            ' The default last arrival is report time plus 9 hours, so 06:00 gives 15:00. It is
            ' filled only when the field is empty and a report time is entered.
            LastArrivalTime.Text = Format(CDate(LocalReportTime.Text).AddHours(9), "t")
        End If
        ClearScreen()

    End Sub

    ''' <summary>
    ''' Steps the sector count up with no limit here, while Calculatebtn_Click's table has entries
    ''' only for 0 to 6 sectors.
    ''' </summary>
    Private Sub SectorsMore1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SectorsMore1.Click
        If NumberOfSectors.Text = "" Then
            NumberOfSectors.Text = "1"
        Else
            NumberOfSectors.Text = CInt(NumberOfSectors.Text) + 1
        End If
        If LastArrivalTime.Text = "" And LocalReportTime.Text <> "" Then
            LastArrivalTime.Text = Format(CDate(LocalReportTime.Text).AddHours(9), "t")
        End If
        ClearScreen()

    End Sub

    ''' <summary>
    ''' Steps last arrival back half an hour; before 00:30 it wraps by adding 23:30, and an empty
    ''' field becomes 15:00.
    ''' </summary>
    Private Sub ArrLess30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrLess30.Click
        If LastArrivalTime.Text = "" Then
            LastArrivalTime.Text = "15:00"
        Else
            If LastArrivalTime.Text < "00:30" Then
                Dim tmpdate As Date
                tmpdate = LastArrivalTime.Text
                LastArrivalTime.Text = Format(tmpdate.AddMinutes(1410), "t")

            Else
                Dim tmpdate As Date
                tmpdate = LastArrivalTime.Text
                LastArrivalTime.Text = Format(tmpdate.AddMinutes(-30), "t")
            End If
        End If
        ' Each arrival button resets OffDuty to the new arrival plus 30 minutes, so 15:00 gives
        ' 15:30. This overwrites any value set with the off-duty buttons, so the arrival time must
        ' be set before off duty is fine-tuned.
        OffDuty.Text = Format(CDate(LastArrivalTime.Text).AddMinutes(30), "t")
        ClearScreen()

    End Sub

    Private Sub ArrLess5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrLess5.Click
        If LastArrivalTime.Text = "" Then
            LastArrivalTime.Text = "15:00"
        Else
            If LastArrivalTime.Text < "00:05" Then
                LastArrivalTime.Text = Format(CDate(LastArrivalTime.Text).AddMinutes(1435), "t")
            Else
                Dim tmpdate As Date
                tmpdate = LastArrivalTime.Text
                LastArrivalTime.Text = Format(tmpdate.AddMinutes(-5), "t")
            End If
        End If
        OffDuty.Text = Format(CDate(LastArrivalTime.Text).AddMinutes(30), "t")
        ClearScreen()

    End Sub

    ''' <summary>
    ''' For a one-minute step, 00:00 is the only value that would go below the minimum Date, so it
    ''' maps straight to 23:59.
    ''' </summary>
    Private Sub ArrLess1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrLess1.Click
        If LastArrivalTime.Text = "" Then
            LastArrivalTime.Text = "15:00"
        Else
            If LastArrivalTime.Text = "00:00" Then
                LastArrivalTime.Text = "23:59"
            Else
                Dim tmpdate As Date
                tmpdate = LastArrivalTime.Text
                LastArrivalTime.Text = Format(tmpdate.AddMinutes(-1), "t")
            End If
        End If
        OffDuty.Text = Format(CDate(LastArrivalTime.Text).AddMinutes(30), "t")
        ClearScreen()

    End Sub

    ''' <summary>
    ''' Adds one minute; 23:59 rolls to 00:00 because only the time of day is shown.
    ''' </summary>
    Private Sub Arrmore1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrMore1.Click
        If LastArrivalTime.Text = "" Then
            LastArrivalTime.Text = "15:00"
        Else
            Dim tmpdate As Date
            tmpdate = LastArrivalTime.Text
            LastArrivalTime.Text = Format(tmpdate.AddMinutes(1), "t")
        End If
        OffDuty.Text = Format(CDate(LastArrivalTime.Text).AddMinutes(30), "t")
        ClearScreen()

    End Sub

    Private Sub Arrmore5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrMore5.Click
        If LastArrivalTime.Text = "" Then
            LastArrivalTime.Text = "15:00"
        Else
            Dim tmpdate As Date
            tmpdate = LastArrivalTime.Text
            LastArrivalTime.Text = Format(tmpdate.AddMinutes(5), "t")
        End If
        OffDuty.Text = Format(CDate(LastArrivalTime.Text).AddMinutes(30), "t")
        ClearScreen()

    End Sub

    Private Sub Arrmore30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrMore30.Click
        If LastArrivalTime.Text = "" Then
            LastArrivalTime.Text = "15:00"
        Else
            Dim tmpdate As Date
            tmpdate = LastArrivalTime.Text
            LastArrivalTime.Text = Format(tmpdate.AddMinutes(30), "t")
        End If
        OffDuty.Text = Format(CDate(LastArrivalTime.Text).AddMinutes(30), "t")
        ClearScreen()

    End Sub

    ''' <summary>
    ''' Adjusts OffDuty on its own and leaves LastArrivalTime unchanged; an empty field becomes
    ''' 15:00.
    ''' </summary>
    Private Sub OffDutyLess30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OffDutyLess30.Click
        If OffDuty.Text = "" Then
            OffDuty.Text = "15:00"
        Else
            If OffDuty.Text < "00:30" Then
                Dim tmpdate As Date
                tmpdate = OffDuty.Text
                OffDuty.Text = Format(tmpdate.AddMinutes(1410), "t")

            Else
                Dim tmpdate As Date
                tmpdate = OffDuty.Text
                OffDuty.Text = Format(tmpdate.AddMinutes(-30), "t")
            End If
        End If
        ClearScreen()

    End Sub

    Private Sub OffDutyLess5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OffDutyLess5.Click
        If OffDuty.Text = "" Then
            OffDuty.Text = "15:00"
        Else
            ' Same text test and wrap as the report-time buttons: 00:02 becomes 23:57.
            If OffDuty.Text < "00:05" Then
                OffDuty.Text = Format(CDate(OffDuty.Text).AddMinutes(1435), "t")
            Else
                Dim tmpdate As Date
                tmpdate = OffDuty.Text
                OffDuty.Text = Format(tmpdate.AddMinutes(-5), "t")
            End If
        End If
        ClearScreen()

    End Sub

    Private Sub OffDutymore5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OffDutyMore5.Click
        If OffDuty.Text = "" Then
            OffDuty.Text = "15:00"
        Else
            Dim tmpdate As Date
            tmpdate = OffDuty.Text
            OffDuty.Text = Format(tmpdate.AddMinutes(5), "t")
        End If
        ClearScreen()

    End Sub

    Private Sub OffDutymore30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OffDutyMore30.Click
        If OffDuty.Text = "" Then
            OffDuty.Text = "15:00"
        Else
            Dim tmpdate As Date
            tmpdate = OffDuty.Text
            OffDuty.Text = Format(tmpdate.AddMinutes(30), "t")
        End If
        ClearScreen()

    End Sub

    ''' <summary>
    ''' Steps minimum rest down half an hour; an empty field becomes 12:30.
    ''' </summary>
    Private Sub MinRestless30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinRestLess30.Click
        If MinRest.Text = "" Then
            MinRest.Text = "12:30"
        Else
            Dim tmpdate As Date
            tmpdate = MinRest.Text
            ' MinRest is held as a time of day, so it can only represent 00:00 to 23:59. Values
            ' outside that range wrap: before 00:30, 23:30 is added instead.
            If MinRest.Text < "00:30" Then
                MinRest.Text = Format(tmpdate.AddMinutes(1410), "t")
            Else
                MinRest.Text = Format(tmpdate.AddMinutes(-30), "t")
            End If
        End If
        ClearScreen()

    End Sub

    ''' <summary>
    ''' Steps minimum rest up; 23:45 becomes 00:15, because only the time of day is formatted.
    ''' </summary>
    Private Sub MinRestmore30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinRestMore30.Click
        If MinRest.Text = "" Then
            MinRest.Text = "12:30"
        Else
            Dim tmpdate As Date
            tmpdate = MinRest.Text
            MinRest.Text = Format(tmpdate.AddMinutes(30), "t")
        End If
        ClearScreen()

    End Sub

    Private Sub Calculatebtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calculatebtn.Click
        ' Holds a duty length as a time of day, such as 11:30 for eleven and a half hours.
        Dim tempmaxfdp As Date

        ' Each Try here only checks that the text converts to a Date and puts in a default if it
        ' doesn't; the parsed value is thrown away.
        Try
            Dim ParsedTime As Date = LocalReportTime.Text

        Catch ex As Exception
            LocalReportTime.Text = "06:00"

        End Try


        ' Here an empty GMT > Local becomes 0, while the stepper buttons start an empty field at
        ' 1.
        If GMTLocal.Text = "" Then
            GMTLocal.Text = "0"
        End If


        If NumberOfSectors.Text = "" Then
            NumberOfSectors.Text = "1"
        End If

        ' This check must come before the OffDuty one, since OffDuty's default is computed from
        ' LastArrivalTime.
        Try
            Dim ParsedTime As Date = LastArrivalTime.Text

        Catch ex As Exception
            LastArrivalTime.Text = "15:00"

        End Try

        Try
            Dim ParsedTime As Date = MinRest.Text

        Catch ex As Exception
            MinRest.Text = "12:30"

        End Try

        ' Off duty defaults as the arrival buttons set it, last arrival plus 30 minutes.
        Try
            Dim ParsedTime As Date = OffDuty.Text

        Catch ex As Exception
            OffDuty.Text = Format(CDate(LastArrivalTime.Text).AddMinutes(30), "t")

        End Try

        Dim sects As Integer
        ' The text is converted implicitly to a whole number and is used to pick a row of the
        ' table below.
        sects = NumberOfSectors.Text
        Dim tempstarttime As Date

        tempstarttime = LocalReportTime.Text
        ' The GMT report time is shifted by the GMT > Local hours before it is banded, so 05:30 with
        ' 1 becomes 06:30 and falls in the 06:00 band. Past midnight the date part moves to the next
        ' day, so the time sorts after every band limit and lands in the Else band, whose values
        ' match the before-06:00 band.
        tempstarttime = tempstarttime.AddHours(GMTLocal.Text)
        ' Bands are tested from the earliest limit up, so each ElseIf sees only times at or after
        ' the previous limit; the 08:00 test covers 06:00 to 07:59. CDate of a time-only text has
        ' the same minimum date part, so same-day values compare by time of day. For example,
        ' report 07:15 with 0 hours and 3 sectors lands in the second band and gives 11:30.
        If tempstarttime < CDate("06:00") Then
            ' Zero sectors sets the default Date. A count above 6 matches no line and also leaves
            ' that default, so the maximum then shows the default Date's time of day.
            If sects = 0 Then tempmaxfdp = Nothing
            If sects = 1 Then tempmaxfdp = CDate("11:00")
            If sects = 2 Then tempmaxfdp = CDate("10:15")
            If sects = 3 Then tempmaxfdp = CDate("9:30")
            If sects = 4 Then tempmaxfdp = CDate("9:00")
            If sects = 5 Then tempmaxfdp = CDate("9:00")
            If sects = 6 Then tempmaxfdp = CDate("9:00")

        ElseIf tempstarttime < CDate("08:00") Then
            If sects = 0 Then tempmaxfdp = Nothing
            If sects = 1 Then tempmaxfdp = CDate("13:00")
            If sects = 2 Then tempmaxfdp = CDate("12:15")
            If sects = 3 Then tempmaxfdp = CDate("11:30")
            If sects = 4 Then tempmaxfdp = CDate("10:45")
            If sects = 5 Then tempmaxfdp = CDate("10:00")
            If sects = 6 Then tempmaxfdp = CDate("9:30")


        ElseIf tempstarttime < CDate("13:00") Then

            If sects = 0 Then tempmaxfdp = Nothing
            If sects = 1 Then tempmaxfdp = CDate("14:00")
            If sects = 2 Then tempmaxfdp = CDate("13:15")
            If sects = 3 Then tempmaxfdp = CDate("12:30")
            If sects = 4 Then tempmaxfdp = CDate("11:45")
            If sects = 5 Then tempmaxfdp = CDate("11:00")
            If sects = 6 Then tempmaxfdp = CDate("10:30")

        ElseIf tempstarttime < CDate("18:00") Then

            If sects = 0 Then tempmaxfdp = Nothing
            If sects = 1 Then tempmaxfdp = CDate("13:00")
            If sects = 2 Then tempmaxfdp = CDate("12:15")
            If sects = 3 Then tempmaxfdp = CDate("11:30")
            If sects = 4 Then tempmaxfdp = CDate("10:45")
            If sects = 5 Then tempmaxfdp = CDate("10:00")
            If sects = 6 Then tempmaxfdp = CDate("9:30")

        ElseIf tempstarttime < CDate("22:00") Then

            If sects = 0 Then tempmaxfdp = Nothing
            If sects = 1 Then tempmaxfdp = CDate("12:00")
            If sects = 2 Then tempmaxfdp = CDate("11:15")
            If sects = 3 Then tempmaxfdp = CDate("10:30")
            If sects = 4 Then tempmaxfdp = CDate("9:45")
            If sects = 5 Then tempmaxfdp = CDate("9:00")
            If sects = 6 Then tempmaxfdp = CDate("9:00")

        Else
            If sects = 0 Then tempmaxfdp = Nothing
            If sects = 1 Then tempmaxfdp = CDate("11:00")
            If sects = 2 Then tempmaxfdp = CDate("10:15")
            If sects = 3 Then tempmaxfdp = CDate("9:30")
            If sects = 4 Then tempmaxfdp = CDate("9:00")
            If sects = 5 Then tempmaxfdp = CDate("9:00")
            If sects = 6 Then tempmaxfdp = CDate("9:00")

        End If


        ' The duration is shown as a clock time.
        MaxFDPlbl.Text = Format(tempmaxfdp, "t")
        Dim tempactualfdp As Date

        Try
            ' DateDiff gives whole minutes, and the new Date's time of day is the duty length. For
            ' example, report 06:00 and arrival 15:00 give 540 minutes, which shows as 09:00. An
            ' arrival earlier in the day than the report is on the next day, so a day (1440 minutes)
            ' is added: report 20:00 and arrival 02:00 give 06:00.
            tempactualfdp = New Date(((DateDiff(DateInterval.Minute, CDate(LocalReportTime.Text), CDate(LastArrivalTime.Text)) + 1440) Mod 1440) * TimeSpan.TicksPerMinute)
            ' Only the Date's time of day is shown, so the result stays within 00:00 to 23:59.
            ActualFDP.Text = Format(tempactualfdp, "t")
        Catch ex As Exception
            ' Shown if either time fails to convert; ActualFDP then keeps its previous text, which
            ' the steppers have blanked.
            MessageBox.Show("Error in calculating Duty Period.", "Pocket RosterLog", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try

        ' MinRest's hours and minutes are turned into minutes and added to OffDuty. For example,
        ' off duty 15:30 plus rest 12:30 (750 minutes) gives 04:00; the next day is not shown,
        ' because only the time is formatted.
        NextAvail.Text = Format(CDate(OffDuty.Text).AddMinutes((Hour(CDate(MinRest.Text)) * 60) + Minute(CDate(MinRest.Text))), "t")

    End Sub

    ''' <summary>
    ''' Blanks the three result fields; every stepper handler calls it, and each caller ignores the
    ''' return value.
    ''' </summary>
    Private Function ClearScreen() As String
        MaxFDPlbl.Text = ""
        ActualFDP.Text = ""
        NextAvail.Text = ""
    End Function

    Private Sub ViewFDP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CurrentZone As TimeZone = System.TimeZone.CurrentTimeZone
        Dim LocalNow As Date = CurrentZone.ToLocalTime(Now)

        ' GMTBST, the starting GMT > Local, is fixed once, when the form loads. It comes from
        ' whether the device's zone is in daylight saving at that moment, not on the report date.
        If CurrentZone.IsDaylightSavingTime(LocalNow) = False Then
            GMTBST = 0
        Else
            GMTBST = 1
        End If

        ' GMTLocal starts as the text "0" or "1" to match, and Calculatebtn_Click then reads this
        ' value unless a stepper changes it.
        If GMTBST = 0 Then
            GMTLocal.Text = "0"
        Else
            GMTLocal.Text = "1"
        End If


    End Sub

    ''' <summary>
    ''' Closes the form; the entered values are held only in its controls, so nothing is kept here.
    ''' </summary>
    Private Sub CloseFDP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseFDP.Click
        Me.Close()

    End Sub
End Class
