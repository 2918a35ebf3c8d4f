' Works out rolling duty and flying totals for the report date and colours each against its
' limits, turns a split-duty gap into a rest time, and drives the date buttons and sector entry
' panel of the flight report form. GetRollingTotals first has RollingDutyTotals read the duty and
' flying times from the daily logbook files before the report date and add them to today's
' figures, then grades the 7, 14 and 28 day sums. The six sector buttons swap the shared sector
' fields through SaveSectorB4, GoBlankSector and the per-sector Sec fields, with SectorB4 naming
' the sector on screen. The time buttons step actual departure and arrival by one or five minutes,
' wrapping at midnight.
Imports System
Imports System.IO
Imports Microsoft.WindowsCE.Forms
Imports System.Drawing


Partial Public Class FlightReport
    Inherits System.Windows.Forms.Form

#Region " ROLLING TOTALS CALCULATIONS "

    ''' <summary>
    ''' Fills the totals first, then grades them. Warning stays 0 until a red result, so a later
    ''' orange result cannot turn a red banner back to orange, while an orange banner set earlier is
    ''' overwritten by a later red one.
    ''' </summary>
    Private Sub GetRollingTotals()

        RollingDutyTotals()


        Dim Warning As Integer
        ' The limits are whole numbers and the totals are also passed through CInt, which rounds
        ' halves to even before comparing.
        Dim Week4Legal1 As Integer = CInt(Week4Legal)
        Dim Monthly1 As Integer = CInt(MonthlyOTimeXtxt)

        If CInt(Duty28.Text) > Week4Legal1 Then
            Duty28.ForeColor = Color.Red
            Duty28lbl.ForeColor = Color.Red
            Duty28Marker = "Red"
            FltRptWarn.Visible = True
            FltRptWarn.BackColor = Color.Red
            Warning = 1
        ElseIf CInt(Duty28.Text) > (Week4Legal1 - 10) Then
            Duty28.ForeColor = Color.DarkOrange
            Duty28lbl.ForeColor = Color.DarkOrange
            Duty28Marker = "Orange"
            If Warning = 0 Then
                FltRptWarn.Visible = True
                FltRptWarn.BackColor = Color.DarkOrange
            End If
        Else
            Duty28.ForeColor = Color.Navy
            Duty28lbl.ForeColor = Color.Navy
            ' The marker strings record the grade apart from the colour; the normal grade is
            ' stored as "Black" although the text is drawn Navy.
            Duty28Marker = "Black"
        End If

        ' The 14-day duty limits are fixed: above 95 is red, above 85 up to 95 is orange.
        If CInt(Duty14.Text) > 95 Then
            Duty14.ForeColor = Color.Red
            Duty14lbl.ForeColor = Color.Red
            Duty14Marker = "Red"
            FltRptWarn.Visible = True
            FltRptWarn.BackColor = Color.Red
            Warning = 1
        ElseIf CInt(Duty14.Text) > 85 Then
            Duty14.ForeColor = Color.DarkOrange
            Duty14lbl.ForeColor = Color.DarkOrange
            Duty14Marker = "Orange"
            If Warning = 0 Then
                FltRptWarn.Visible = True
                FltRptWarn.BackColor = Color.DarkOrange
            End If
        Else
            Duty14.ForeColor = Color.Navy
            Duty14lbl.ForeColor = Color.Navy
            Duty14Marker = "Black"
        End If

        ' Rounding matters here: a 7-day total shown as 55.4 compares as 55 and is orange, while
        ' 55.5 compares as 56 and is red.
        If CInt(Duty7.Text) > 55 Then
            Duty7.ForeColor = Color.Red
            Duty7lbl.ForeColor = Color.Red
            Duty7Marker = "Red"
            FltRptWarn.Visible = True
            FltRptWarn.BackColor = Color.Red
            Warning = 1
        ElseIf CInt(Duty7.Text) > 50 Then
            Duty7.ForeColor = Color.DarkOrange
            Duty7lbl.ForeColor = Color.DarkOrange
            Duty7Marker = "Orange"
            If Warning = 0 Then
                FltRptWarn.Visible = True
                FltRptWarn.BackColor = Color.DarkOrange
            End If
        Else
            Duty7.ForeColor = Color.Navy
            Duty7lbl.ForeColor = Color.Navy
            Duty7Marker = "Black"
        End If

        ' Flying is graded against two separate numbers: above 100 is red, and above Monthly1 but
        ' not above 100 is orange, so the orange band exists only while Monthly1 is below 100.
        If CInt(Fly28.Text) > 100 Then
            Fly28.ForeColor = Color.Red
            Fly28lbl.ForeColor = Color.Red
            Fly28Marker = "Red"
            FltRptWarn.Visible = True
            FltRptWarn.BackColor = Color.Red
            Warning = 1
        ElseIf CInt(Fly28.Text) > Monthly1 Then
            Fly28.ForeColor = Color.DarkOrange
            Fly28lbl.ForeColor = Color.DarkOrange
            Fly28Marker = "Orange"
            If Warning = 0 Then
                FltRptWarn.Visible = True
                FltRptWarn.BackColor = Color.DarkOrange
            End If
        Else
            Fly28.ForeColor = Color.Navy
            Fly28lbl.ForeColor = Color.Navy
            Fly28Marker = "Black"
        End If

    End Sub

    ''' <summary>
    ''' Walks back one logbook file per day from the day before RptDate, adding each day's duty and
    ''' flying time to today's figures, and writes the running sums out once they cover 7, 14 and 28
    ''' days. All 30 earlier days are read although only the first 27 reach a total.
    ''' </summary>
    Public Function RollingDutyTotals() As String

        Dim DutyToday1 As Date = DutyToday.Text
        ' Clock text becomes decimal hours, e.g. 10:45 gives 10 + 45/60 = 10.75. Only the hour and
        ' minute of a time of day are used, so each value must parse as a time under 24 hours.
        Dim DutyToday2 As Single = Hour(DutyToday1) + Minute(DutyToday1) / 60
        Dim FlyToday1 As Date = FlyToday.Text
        Dim Duty2day, Fly2day As String
        Dim FlyToday2 As Single = Hour(FlyToday1) + Minute(FlyToday1) / 60

        ' DayCounter is how many days before the report date the current file lies, from 1 up to
        ' 30.
        Dim DayCounter As Integer = 1

        Do
            Dim FieldNo As Integer = 1
            Dim TempDate As Date = RptDate.Text
            ' Daily files are named by date in the form yy MM dd with an .rld extension; a day
            ' with no file counts as zero duty and zero flying.
            Dim FileExists As Boolean = File.Exists(Replace("My Documents\RosterLog\Logbook\" & Format(TempDate.AddDays(DayCounter * -1), "yy MM dd") & ".rld", "\", "/"))
            If FileExists = True Then
                Try
                    Dim DayFile As StreamReader = New StreamReader("My Documents\RosterLog\Logbook\" & Format(TempDate.AddDays(DayCounter * -1), "yy MM dd") & ".rld")
                    ' Stringy is shared, so slots 1 to 4 are cleared for each file; a field the
                    ' parse fails to reach then reads as empty for this day instead of keeping the
                    ' previous day's value.
                    Array.Clear(Stringy, 1, 4)
                    ' Any read error lands in the Catch, keeping whatever fields were already
                    ' stored for that day and dropping the unfinished one.
                    Try
                        ' Reads the first two comma-separated fields. Codes 34 and 44 are the
                        ' double quote and the comma, so quotes around and inside a field are
                        ' skipped and the closing comma is consumed: "09:30","07:10" yields 09:30
                        ' and 07:10.
                        Do Until FieldNo = 3
                            If DayFile.Peek = 34 Then
                                OneInteg = DayFile.Read
                            End If
                            If DayFile.Peek = 34 Then
                                OneInteg = DayFile.Read
                            End If
                            Do Until DayFile.Peek = 44
                                OneInteg = DayFile.Read
                                ' String1 is a class field, so it must be emptied after each field
                                ' and in the Catch or its text would carry into the next field or
                                ' file.
                                String1 = String1 & Chr(OneInteg)
                                If DayFile.Peek = 34 Then
                                    OneInteg = DayFile.Read
                                End If
                            Loop
                            OneInteg = DayFile.Read
                            Stringy(FieldNo) = String1
                            String1 = ""
                            FieldNo = FieldNo + 1
                        Loop
                    Catch e As Exception
                        String1 = ""
                    End Try
                    DayFile.Close()

                    ' Field 1 is taken as the day's duty time and field 2 as its flying time; a
                    ' cleared or empty field counts as 00:00.
                    Duty2day = Stringy(1)
                    Fly2day = Stringy(2)
                    If Duty2day = "" Then
                        Duty2day = "00:00"
                    End If
                    If Fly2day = "" Then
                        Fly2day = "00:00"
                    End If

                Catch e As Exception
                    ' A file that exists but cannot be opened also counts as a zero day.
                    Duty2day = "00:00"
                    Fly2day = "00:00"
                End Try
            Else
                Duty2day = "00:00"
                Fly2day = "00:00"
            End If
            ' These conversions sit outside both Try blocks, so a first or second field that is
            ' not a valid time raises out of this method.
            Dim Duty2dt As Date = Duty2day
            Dim Duty2dayUp1 As Single = Hour(Duty2dt) + Minute(Duty2dt) / 60

            DutyToday2 = DutyToday2 + Duty2dayUp1
            ' Today's figure is already in the sum, so after 6 earlier days it covers 7 days,
            ' after 13 it covers 14 and after 27 it covers 28.
            If DayCounter = 6 Then
                Duty7.Text = Format$(DutyToday2, "0.0")
            End If
            If DayCounter = 13 Then
                Duty14.Text = Format$(DutyToday2, "0.0")
            End If
            If DayCounter = 27 Then
                Duty28.Text = Format$(DutyToday2, "0.0")
            End If

            Dim Fly2dy As Date = Fly2day
            Dim Fly2dayUp2 As Single = Hour(Fly2dy) + Minute(Fly2dy) / 60

            FlyToday2 = FlyToday2 + Fly2dayUp2
            If DayCounter = 27 Then
                Fly28.Text = Format$(FlyToday2, "0.0")
            End If
            ' Each of the 30 passes adds 2, 60 in all; the bar's starting value and maximum must
            ' leave room for that, since setting Value out of range throws.
            ProgBar1.Value = ProgBar1.Value + 2

            DayCounter = DayCounter + 1

            '//lets not have an endless loop :-)

            If DayCounter = 31 Then
                Exit Do
            End If
        Loop

    End Function

#End Region

#Region " Split Calculation "

    ''' <summary>
    ''' Returns half of the gap between split start and end after 30 minutes are set aside, as a
    ''' time of day. An end earlier than the start is taken to fall on the next day: 22:00 to 02:30
    ''' is 270 minutes, and (270 - 30) / 2 gives 120 minutes, shown as 02:00.
    ''' </summary>
    Public Function GetSplit(ByVal SplitStart As Date, ByVal SplitEnd As Date) As Date

        Dim StandBy As New Date
        Dim MinsDiff As Long
        Dim Rest As Long

        If SplitEnd < SplitStart Then
            SplitEnd = SplitEnd.AddDays(1)
        End If

        MinsDiff = DateDiff(DateInterval.Minute, SplitStart, SplitEnd)
        ' The division yields a Double and storing it in a Long rounds halves to even: a 61-minute
        ' gap gives 15.5, stored as 16.
        Rest = (MinsDiff - 30) / 2

        ' This builds a Date whose time of day is the rest period; only the time part means
        ' anything. A gap under 30 minutes gives a negative tick count, which the Date
        ' constructor rejects.
        StandBy = New Date(Rest * TimeSpan.TicksPerMinute)

        Return StandBy

    End Function


#End Region

#Region " SECTOR CALCULATIONS "

    ''' <summary>
    ''' Focusing the flight number blanks the sector's text fields and registration list so a new
    ''' sector starts empty; the type, night time and check boxes keep their values.
    ''' </summary>
    Private Sub SFltNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SFltNo.GotFocus

        SFltNo.Text = ""
        SDty.Text = ""
        SDep.Text = ""
        SDes.Text = ""
        SSTA.Text = ""
        SSTD.Text = ""
        SATD.Text = ""
        SATA.Text = ""
        SReg.Items.Clear()
        SCrew.Text = ""
        SFltTime.Text = ""

    End Sub

    ''' <summary>
    ''' Reloads the registration choices when the type is left holding a value: one registration per
    ''' line of the .rla file named after the type in the Aircraft folder under Path, stopping at
    ''' the first empty line. A type with no file leaves the list empty; other read errors are not
    ''' caught.
    ''' </summary>
    Private Sub SType_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles SType.Validated

        If SType.Text = "" Then
        Else
            SReg.Items.Clear()
            Try
                Dim objReader3 As System.IO.StreamReader
                Dim strLine3 As String
                objReader3 = System.IO.File.OpenText(Path + "Aircraft\" + SType.Text + ".rla")
                strLine3 = objReader3.ReadLine()
                ' ReadLine returns Nothing at end of file, and VB treats Nothing as equal to "",
                ' so the loop also stops there.
                Do While strLine3 <> ""
                    SReg.Items.Add(strLine3)
                    strLine3 = objReader3.ReadLine()
                Loop
                objReader3.Close()
            Catch e1 As System.IO.FileNotFoundException
            End Try
        End If

    End Sub

    ''' <summary>
    ''' An empty actual departure starts from the scheduled one; after that each press adds 5
    ''' minutes. Only the short time is written back, so 23:58 becomes 00:03 with no date carried.
    ''' </summary>
    Private Sub S1DMore5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S1DMore5.Click

        If SATD.Text = "" Then
            SATD.Text = SSTD.Text
        Else
            Dim DateHolder As Date = SATD.Text
            SATD.Text = Format(DateHolder.AddMinutes(5), "t")
        End If

    End Sub

    ''' <summary>
    ''' Same as the 5-minute button with a one-minute step.
    ''' </summary>
    Private Sub S1DMore1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S1DMore1.Click

        If SATD.Text = "" Then
            SATD.Text = SSTD.Text
        Else
            Dim DateHolder As Date = SATD.Text
            SATD.Text = Format(DateHolder.AddMinutes(1), "t")
        End If

    End Sub

    Private Sub S1DLess5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S1DLess5.Click

        If SATD.Text = "" Then
            SATD.Text = SSTD.Text
        ElseIf SATD.Text < "00:05" Then
            SATD.Text = Format(CDate(SATD.Text).AddMinutes(1435), "t")
        Else
            Dim DateHolder As Date = SATD.Text
            SATD.Text = Format(DateHolder.AddMinutes(-5), "t")
        End If

    End Sub

    Private Sub S1DLess1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S1DLess1.Click

        If SATD.Text = "" Then
            SATD.Text = SSTD.Text
        ElseIf SATD.Text = "00:00" Then
            SATD.Text = "23:59"
        Else
            Dim DateHolder As Date = SATD.Text
            SATD.Text = Format(DateHolder.AddMinutes(-1), "t")
        End If

    End Sub

    ''' <summary>
    ''' An empty arrival is first estimated: actual departure plus flight time when both are present
    ''' and flight time is not 00:00, otherwise the scheduled arrival. ATD 10:20 with flight time
    ''' 01:35 adds 95 minutes, giving 11:55.
    ''' </summary>
    Private Sub S1AMore5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S1AMore5.Click

        Dim DateHolder As Date
        If SATA.Text = "" Then
            If SATD.Text = "" Or SFltTime.Text = "" Or SFltTime.Text = "00:00" Then
                SATA.Text = SSTA.Text
            Else
                Dim SFltTime2 As Date = SFltTime.Text
                Dim SFltTime3 As Integer = Minute(SFltTime2) + (Hour(SFltTime2) * 60)
                SATA.Text = Format(DateAdd(DateInterval.Minute, SFltTime3, CDate(SATD.Text)), "t")
            End If
        Else
            DateHolder = SATA.Text
            SATA.Text = Format(DateHolder.AddMinutes(5), "t")
        End If


    End Sub

    ''' <summary>
    ''' Same estimate as the 5-minute arrival button; afterwards each press adds one minute.
    ''' </summary>
    Private Sub S1AMore1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S1AMore1.Click

        Dim DateHolder As Date
        If SATA.Text = "" Then
            If SATD.Text = "" Or SFltTime.Text = "" Or SFltTime.Text = "00:00" Then
                SATA.Text = SSTA.Text
            Else
                Dim SFltTime2 As Date = SFltTime.Text
                Dim SFltTime3 As Integer = Minute(SFltTime2) + (Hour(SFltTime2) * 60)
                SATA.Text = Format(DateAdd(DateInterval.Minute, SFltTime3, CDate(SATD.Text)), "t")
            End If
        Else
            DateHolder = SATA.Text
            SATA.Text = Format(DateHolder.AddMinutes(1), "t")
        End If

    End Sub

    ''' <summary>
    ''' Arrival counterpart of S1DLess5_Click with the same wrap below 00:05; an empty arrival
    ''' simply takes the scheduled one, with no estimate from flight time.
    ''' </summary>
    Private Sub S1ALess5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S1ALess5.Click

        If SATA.Text = "" Then
            SATA.Text = SSTA.Text
        ElseIf SATA.Text < "00:05" Then
            SATA.Text = Format(CDate(SATA.Text).AddMinutes(1435), "t")
        Else
            Dim DateHolder As Date = SATA.Text
            SATA.Text = Format(DateHolder.AddMinutes(-5), "t")
        End If

    End Sub

    ''' <summary>
    ''' Arrival counterpart of S1DLess1_Click, wrapping 00:00 to 23:59.
    ''' </summary>
    Private Sub S1ALess1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S1ALess1.Click

        If SATA.Text = "" Then
            SATA.Text = SSTA.Text
        ElseIf SATA.Text = "00:00" Then
            SATA.Text = "23:59"
        Else
            Dim DateHolder As Date = SATA.Text
            SATA.Text = Format(DateHolder.AddMinutes(-1), "t")
        End If

    End Sub

#End Region

    ''' <summary>
    ''' The report date is parsed back from its own text on every press, so the ddd dd MMM yy form
    ''' written here must stay one that CDate can read.
    ''' </summary>
    Private Sub BackDaybtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackDaybtn.Click


        RptDate.Text = Format(CDate(RptDate.Text).AddDays(-1), "ddd dd MMM yy")

    End Sub

    Private Sub BackWeekbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackWeekbtn.Click

        RptDate.Text = Format(CDate(RptDate.Text).AddDays(-7), "ddd dd MMM yy")

    End Sub

    ''' <summary>
    ''' A month step is exactly 28 days, the same span as the longest rolling totals.
    ''' </summary>
    Private Sub BackMonthbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackMonthbtn.Click


        RptDate.Text = Format(CDate(RptDate.Text).AddDays(-28), "ddd dd MMM yy")


    End Sub

    Private Sub ForwardDaybtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForwardDaybtn.Click


        RptDate.Text = Format(CDate(RptDate.Text).AddDays(1), "ddd dd MMM yy")

    End Sub

    Private Sub ForwardWeekbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForwardWeekbtn.Click

        RptDate.Text = Format(CDate(RptDate.Text).AddDays(7), "ddd dd MMM yy")

    End Sub

    Private Sub ForwardMonthbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForwardMonthbtn.Click

        RptDate.Text = Format(CDate(RptDate.Text).AddDays(28), "ddd dd MMM yy")

    End Sub

    ''' <summary>
    ''' Clicking the date resets it to today in the same display form.
    ''' </summary>
    Private Sub RptDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RptDate.Click

        RptDate.Text = Format(System.DateTime.Today, "ddd dd MMM yy")

    End Sub

    ''' <summary>
    ''' SaveSectorB4 runs while the form still shows the previous sector, before anything is blanked
    ''' or reloaded. The chosen sector's button is drawn taller, 20 against 13.
    ''' </summary>
    Private Sub S1btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S1btn.Click

        SaveSectorB4()
        S1btn.Height = 20
        S2btn.Height = 13
        S3btn.Height = 13
        S4btn.Height = 13
        S5btn.Height = 13
        S6btn.Height = 13
        GoBlankSector()
        SFltNo.Text = Sec1FltNo
        SDty.Text = Sec1Dty
        SDep.Text = Sec1Dep
        SDes.Text = Sec1Des
        SSTD.Text = Sec1STD
        SSTA.Text = Sec1STA
        SATD.Text = Sec1ATD
        SATA.Text = Sec1ATA
        SFltTime.Text = Sec1FltTime
        SNight.Text = Sec1Night
        SType.Text = Sec1Type
        ' Setting SType.Text from code does not raise Validated, so the registration list is
        ' reloaded here, and it must be filled before SReg.Text is set.
        If SType.Text = "" Then
        Else
            SReg.Items.Clear()
            Try
                Dim objReader3 As System.IO.StreamReader
                Dim strLine3 As String
                objReader3 = System.IO.File.OpenText(Path + "Aircraft\" + SType.Text + ".rla")
                strLine3 = objReader3.ReadLine()
                Do While strLine3 <> ""
                    SReg.Items.Add(strLine3)
                    strLine3 = objReader3.ReadLine()
                Loop
                objReader3.Close()
            Catch e1 As System.IO.FileNotFoundException
            End Try
        End If
        SReg.Text = Sec1Reg
        SCrew.Text = Sec1Crew
        Autoland.Checked = Autoland1
        Split.Checked = Split1
        ' SectorB4 names the sector now on screen and changes only after its fields are loaded.
        SectorB4 = "1"

    End Sub

    ''' <summary>
    ''' Same hand-over as S1btn_Click, for sector 2 and its Sec2 fields.
    ''' </summary>
    Private Sub S2btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S2btn.Click

        SaveSectorB4()
        S1btn.Height = 13
        S2btn.Height = 20
        S3btn.Height = 13
        S4btn.Height = 13
        S5btn.Height = 13
        S6btn.Height = 13
        GoBlankSector()
        SFltNo.Text = Sec2FltNo
        SDty.Text = Sec2Dty
        SDep.Text = Sec2Dep
        SDes.Text = Sec2Des
        SSTD.Text = Sec2STD
        SSTA.Text = Sec2STA
        SATD.Text = Sec2ATD
        SATA.Text = Sec2ATA
        SFltTime.Text = Sec2FltTime
        SNight.Text = Sec2Night
        SType.Text = Sec2Type
        If SType.Text = "" Then
        Else
            SReg.Items.Clear()
            Try
                Dim objReader3 As System.IO.StreamReader
                Dim strLine3 As String
                objReader3 = System.IO.File.OpenText(Path + "Aircraft\" + SType.Text + ".rla")
                strLine3 = objReader3.ReadLine()
                Do While strLine3 <> ""
                    SReg.Items.Add(strLine3)
                    strLine3 = objReader3.ReadLine()
                Loop
                objReader3.Close()
            Catch e2 As System.IO.FileNotFoundException
            End Try
        End If
        SReg.Text = Sec2Reg
        SCrew.Text = Sec2Crew
        Autoland.Checked = Autoland2
        Split.Checked = Split2
        SectorB4 = "2"

    End Sub

    ''' <summary>
    ''' Same hand-over as S1btn_Click, for sector 3.
    ''' </summary>
    Private Sub S3btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S3btn.Click

        SaveSectorB4()
        S1btn.Height = 13
        S2btn.Height = 13
        S3btn.Height = 20
        S4btn.Height = 13
        S5btn.Height = 13
        S6btn.Height = 13
        GoBlankSector()
        SFltNo.Text = Sec3FltNo
        SDty.Text = Sec3Dty
        SDep.Text = Sec3Dep
        SDes.Text = Sec3Des
        SSTD.Text = Sec3STD
        SSTA.Text = Sec3STA
        SATD.Text = Sec3ATD
        SATA.Text = Sec3ATA
        SFltTime.Text = Sec3FltTime
        SNight.Text = Sec3Night
        SType.Text = Sec3Type
        If SType.Text = "" Then
        Else
            SReg.Items.Clear()
            Try
                Dim objReader3 As System.IO.StreamReader
                Dim strLine3 As String
                objReader3 = System.IO.File.OpenText(Path + "Aircraft\" + SType.Text + ".rla")
                strLine3 = objReader3.ReadLine()
                Do While strLine3 <> ""
                    SReg.Items.Add(strLine3)
                    strLine3 = objReader3.ReadLine()
                Loop
                objReader3.Close()
            Catch e3 As System.IO.FileNotFoundException
            End Try
        End If
        SReg.Text = Sec3Reg
        SCrew.Text = Sec3Crew
        Autoland.Checked = Autoland3
        Split.Checked = Split3
        SectorB4 = "3"

    End Sub

    ''' <summary>
    ''' Same hand-over as S1btn_Click, for sector 4.
    ''' </summary>
    Private Sub S4btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S4btn.Click

        SaveSectorB4()
        S1btn.Height = 13
        S2btn.Height = 13
        S3btn.Height = 13
        S4btn.Height = 20
        S5btn.Height = 13
        S6btn.Height = 13
        GoBlankSector()
        SFltNo.Text = Sec4FltNo
        SDty.Text = Sec4Dty
        SDep.Text = Sec4Dep
        SDes.Text = Sec4Des
        SSTD.Text = Sec4STD
        SSTA.Text = Sec4STA
        SATD.Text = Sec4ATD
        SATA.Text = Sec4ATA
        SFltTime.Text = Sec4FltTime
        SNight.Text = Sec4Night
        SType.Text = Sec4Type
        If SType.Text = "" Then
        Else
            SReg.Items.Clear()
            Try
                Dim objReader3 As System.IO.StreamReader
                Dim strLine3 As String
                objReader3 = System.IO.File.OpenText(Path + "Aircraft\" + SType.Text + ".rla")
                strLine3 = objReader3.ReadLine()
                Do While strLine3 <> ""
                    SReg.Items.Add(strLine3)
                    strLine3 = objReader3.ReadLine()
                Loop
                objReader3.Close()
            Catch e4 As System.IO.FileNotFoundException
            End Try
        End If
        SReg.Text = Sec4Reg
        SCrew.Text = Sec4Crew
        Autoland.Checked = Autoland4
        Split.Checked = Split4
        SectorB4 = "4"

    End Sub

    ''' <summary>
    ''' Same hand-over as S1btn_Click, for sector 5.
    ''' </summary>
    Private Sub S5btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S5btn.Click

        SaveSectorB4()
        S1btn.Height = 13
        S2btn.Height = 13
        S3btn.Height = 13
        S4btn.Height = 13
        S5btn.Height = 20
        S6btn.Height = 13
        GoBlankSector()
        SFltNo.Text = Sec5FltNo
        SDty.Text = Sec5Dty
        SDep.Text = Sec5Dep
        SDes.Text = Sec5Des
        SSTD.Text = Sec5STD
        SSTA.Text = Sec5STA
        SATD.Text = Sec5ATD
        SATA.Text = Sec5ATA
        SFltTime.Text = Sec5FltTime
        SNight.Text = Sec5Night
        SType.Text = Sec5Type
        If SType.Text = "" Then
        Else
            SReg.Items.Clear()
            Try
                Dim objReader3 As System.IO.StreamReader
                Dim strLine3 As String
                objReader3 = System.IO.File.OpenText(Path + "Aircraft\" + SType.Text + ".rla")
                strLine3 = objReader3.ReadLine()
                Do While strLine3 <> ""
                    SReg.Items.Add(strLine3)
                    strLine3 = objReader3.ReadLine()
                Loop
                objReader3.Close()
            Catch e5 As System.IO.FileNotFoundException
            End Try
        End If
        SReg.Text = Sec5Reg
        SCrew.Text = Sec5Crew
        Autoland.Checked = Autoland5
        Split.Checked = Split5
        SectorB4 = "5"

    End Sub

    ''' <summary>
    ''' Same hand-over as S1btn_Click, for sector 6.
    ''' </summary>
    Private Sub S6btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S6btn.Click

        SaveSectorB4()
        S1btn.Height = 13
        S2btn.Height = 13
        S3btn.Height = 13
        S4btn.Height = 13
        S5btn.Height = 13
        S6btn.Height = 20
        GoBlankSector()
        SFltNo.Text = Sec6FltNo
        SDty.Text = Sec6Dty
        SDep.Text = Sec6Dep
        SDes.Text = Sec6Des
        SSTD.Text = Sec6STD
        SSTA.Text = Sec6STA
        SATD.Text = Sec6ATD
        SATA.Text = Sec6ATA
        SFltTime.Text = Sec6FltTime
        SNight.Text = Sec6Night
        SType.Text = Sec6Type
        If SType.Text = "" Then
        Else
            SReg.Items.Clear()
            Try
                Dim objReader3 As System.IO.StreamReader
                Dim strLine3 As String
                objReader3 = System.IO.File.OpenText(Path + "Aircraft\" + SType.Text + ".rla")
                strLine3 = objReader3.ReadLine()
                Do While strLine3 <> ""
                    SReg.Items.Add(strLine3)
                    strLine3 = objReader3.ReadLine()
                Loop
                objReader3.Close()
            Catch e6 As System.IO.FileNotFoundException
            End Try
        End If
        SReg.Text = Sec6Reg
        SCrew.Text = Sec6Crew
        Autoland.Checked = Autoland6
        SectorB4 = "6"

    End Sub

End Class
