Imports System.Windows.Forms

''' <summary>
''' Faults once seen in the day's calculation. Each test saves behind the licence check.
''' </summary>
Public Class CalcFaultTests
    Inherits FormTest

    ''' <summary>
    ''' Each test calls Start before using this form, except
    ''' ALayOverAtAnAirportOfNoKnownClassSaysSo, which edits a data file first.
    ''' </summary>
    Private Main As FlightReport

    Private Sub Start()
        Main = StartProgram()
        ' DenySave is set on the form that StartProgram returns, so this step has to come after
        ' it.
        SetField(Main, "DenySave", 0)
    End Sub

    ''' <summary>Saves a day as Off and turns it into a History day with its own totals.</summary>
    Private Sub SaveHistoryDay(ByVal Day As Date)
        Main.RptDate.Text = Format(Day, "ddd dd MMM yy")
        Main.TabControl1.SelectedIndex = 2
        Main.TabControl1.SelectedIndex = 0
        ' Everything before the first ," after the first "Off" is replaced. For example,
        ' "a","b","Off","x",... becomes "05:00","03:00","History","x",...
        Dim Text As String = IO.File.ReadAllText(DayFile(Day))
        IO.File.WriteAllText(DayFile(Day), """05:00"",""03:00"",""History""" & Text.Substring(Text.IndexOf(",""", Text.IndexOf("Off"))))
    End Sub

    ''' <summary>Logs a standby at LHR from the given time to 11:00, then flight 200, and calculates the day.</summary>
    Private Sub LogStandbyThenFlight(ByVal Day As String, ByVal Code As String, ByVal From As String)
        Main.RptDate.Text = Day
        Main.TabControl1.SelectedIndex = 1
        ' The standby is entered with no times. Its airports and times are then typed into the S
        ' fields and committed with S2btn, before flight 200 follows at 11:30.
        EnterSector(Main, Code, "", "")
        Main.SDep.Text = "LHR"
        Main.SDes.Text = "LHR"
        Main.SSTD.Text = From
        Main.SSTA.Text = "11:00"
        Main.S2btn.PerformClick()
        EnterSector(Main, "200", "11:30", "12:40")
        Main.TabControl1.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub SectorOnesNightStaysWithItsDay()
        Start()
        Main.RptDate.Text = "Mon 07 Dec 26"
        Main.TabControl1.SelectedIndex = 1
        EnterSector(Main, "123", "07:00", "08:20")
        ' 00:10 is typed as the night time of the only sector on 7 Dec.
        Main.SNight.Text = "00:10"
        Main.TabControl1.SelectedIndex = 0
        ' Going to 8 Dec must show an empty night field, and coming back must restore 00:10 from 7
        ' Dec.
        Main.ForwardDaybtn.PerformClick()
        Assert.Equal("", Main.SNight.Text)
        Main.BackDaybtn.PerformClick()
        Assert.Equal("00:10", Main.SNight.Text)
        Main.TabControl1.SelectedIndex = 1
        Main.TabControl1.SelectedIndex = 0
        ' 07:00 to 08:20 gives the 01:20 block, and 00:10 is expected six fields after it in the
        ' saved day.
        Assert.Contains("""01:20"","""","""","""","""","""",""00:10"",", IO.File.ReadAllText(DayFile(#12/7/2026#)))
    End Sub

    <Fact>
    Public Sub ALayOverAfterSixSectorsIsPaidAtSectorSixsDestination()
        Start()
        ' Fields(0) is dropped by Skip(1), so the day file gets fields 1 to 112, each quoted,
        ' joined by "," and ending in a comma.
        Dim Fields(112) As String
        Fields(1) = "10:00"
        Fields(2) = "08:00"
        Fields(3) = "06:00"
        Dim Route() As String = {"LHR", "EDI", "EDI", "LHR", "LHR", "EDI", "EDI", "LHR", "LHR", "EDI", "LHR", "CDG"}
        ' The route fills fields 16 to 27 as six departure and destination pairs, so sector six
        ' runs LHR to CDG.
        Array.Copy(Route, 0, Fields, 16, 12)
        IO.File.WriteAllText(DayFile(#12/7/2026#), """" & String.Join(""",""", Fields.Skip(1)) & """,")
        LogDay(Main, #12/9/2026#, "201", "13:30", "14:40")
        ChooseDayWord(Main, "Tue 08 Dec 26", "Lay Over")
        ' The Lay Over on 8 Dec sits between the written 7 Dec and the logged 9 Dec.
        Assert.Equal("£2.50", Main.RateValue1.Text)
    End Sub

    <Fact>
    Public Sub ALayOverIsSavedWithNoDayBeforeItOrAfterIt()
        Start()
        ChooseDayWord(Main, "Tue 08 Dec 26", "Lay Over")
        ' Saved again, the day's own file holds LO.
        ChooseDayWord(Main, "Tue 08 Dec 26", "Lay Over")
        Assert.Contains("RosterLog - Error: Layover Airport not found.  Error Code 6586", Shown)
        ' With no day on either side, the day is saved with zero times and LO.
        Assert.StartsWith("""00:00"",""00:00"",""LO"",", IO.File.ReadAllText(DayFile(#12/8/2026#)))
        ' Once 7 Dec exists, the same Lay Over finds an airport and a rate.
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        ChooseDayWord(Main, "Tue 08 Dec 26", "Lay Over")
        Assert.Equal("£1.50", Main.RateValue1.Text)
        Assert.DoesNotContain(Shown, Function(Text) Text.Contains("Unable to locate"))
    End Sub

    <Fact>
    Public Sub ALayOverAtAnAirportOfNoKnownClassSaysSo()
        Dim Airport As String = "My Documents/RosterLog/Airports/EDI.rlt"
        ' The first character of EDI's airport file is set to 3, and the rest of the file is kept.
        IO.File.WriteAllText(Airport, "3" & IO.File.ReadAllText(Airport).Substring(1))
        Start()
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        ChooseDayWord(Main, "Tue 08 Dec 26", "Lay Over")
        ' Shown.Last() is the newest message, so the error must come after everything else shown.
        Assert.Equal("RosterLog - Error: Layover Allowance Rate not recognised.  Error Code 8685", Shown.Last())
        Assert.Equal("", Main.RateValue1.Text)
    End Sub

    <Fact>
    Public Sub AnAirportStandbyOfOverThreeHoursAddsASector()
        Start()
        LogStandbyThenFlight("Mon 07 Dec 26", "ESA", "08:00")
        Assert.Contains("Airport Standby for more than 3 hours", Main.NotesText.Text)
    End Sub

    <Fact>
    Public Sub DaysAroundAHistoryDayCalculate()
        Start()
        ' 8 Dec becomes a History day before its neighbours are calculated.
        SaveHistoryDay(#12/8/2026#)
        LogDay(Main, #12/9/2026#, "123", "07:00", "08:20")
        Assert.Equal("06:00", Main.RptTime.Text)
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        Assert.True(IO.File.Exists(DayFile(#12/7/2026#)))
        Assert.True(IO.File.Exists(DayFile(#12/9/2026#)))
    End Sub

    <Fact>
    Public Sub AHistoryDayKeepsItsTotalsWhenSavedAgain()
        Start()
        SaveHistoryDay(#12/8/2026#)
        ' After the reload, the tab switch saves the History day again. Its totals and leading
        ' fields must survive that save.
        Reload(Main)
        Main.TabControl1.SelectedIndex = 2
        Main.TabControl1.SelectedIndex = 0
        Assert.Equal("05:00", Main.DutyToday.Text)
        Assert.StartsWith("""05:00"",""03:00"",""History"",", IO.File.ReadAllText(DayFile(#12/8/2026#)))
    End Sub

    <Fact>
    Public Sub FleetOneSectorPayShowsTheRate()
        Dim Details As String = "My Documents/RosterLog/Logbook/Details.rld"
        ' Before Start, MAN's "0" entry in Details.rld is changed to "1". A single sector is then
        ' expected to show the £12.00 rate.
        IO.File.WriteAllText(Details, IO.File.ReadAllText(Details).Replace("""MAN"",""0""", """MAN"",""1"""))
        Start()
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        Assert.Equal("£12.00", Main.RateValue1.Text)
    End Sub

    <Fact>
    Public Sub RosteredOffDutyKeepsTheMinutesOfTheOffDutyTime()
        Start()
        ' 9 Dec is logged first, so 7 Dec is calculated with a later day already saved.
        LogDay(Main, #12/9/2026#, "123", "07:00", "08:20")
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        Assert.Equal("08:50", Main.RosOffDuty.Text)
    End Sub

    <Fact>
    Public Sub AHomeStandbysPrecedingRestIsMeasuredToItsOwnReport()
        Start()
        LogDay(Main, #12/8/2026#, "123", "07:00", "08:20")
        LogDay(Main, #12/10/2026#, "200", "11:30", "12:40")
        ' The home standby on 9 Dec falls between flights saved on 8 and 10 Dec.
        LogStandbyThenFlight("Wed 09 Dec 26", "ESM", "05:00")
        Dim Rest As String = Main.LHPrecedingRestlbl.Text
        Main.ForwardDaybtn.PerformClick()
        ' Going forward and back recalculates 9 Dec, and the rest label must read the same as
        ' before.
        Main.BackDaybtn.PerformClick()
        Assert.Equal(Rest, Main.LHPrecedingRestlbl.Text)
        Assert.Equal("20.2", Rest)
    End Sub

    <Fact>
    Public Sub AFlightNotInTheTimetableLeavesTheRouteBlank()
        Start()
        Main.TabControl1.SelectedIndex = 1
        EnterSector(Main, "123", "", "")
        ' Sector 123 first fills the route. An empty route afterwards shows that 999 did not keep
        ' 123's airports.
        EnterSector(Main, "999", "", "")
        Assert.Equal("", Main.SDep.Text & Main.SDes.Text)
        Assert.StartsWith("RosterLog - BD999 Not Found: BD999 is not saved in the timetable.", Shown.Last())
    End Sub
End Class
