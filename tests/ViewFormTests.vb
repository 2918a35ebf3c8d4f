Imports System.Windows.Forms

''' <summary>
''' The forms that the View and Edit menus open, each as a user runs it on the shipped data.
''' </summary>
Public Class ViewFormTests
    Inherits FormTest

    Private ReadOnly Main As FlightReport

    Public Sub New()
        Main = StartProgram()
    End Sub

    ''' <summary>
    ''' Last picks the newest open form of type T, which is the one the click just opened, even when
    ''' an earlier one is still open.
    ''' </summary>
    Private Function Opened(Of T As Form)(ByVal Item As MenuItem) As T
        Item.PerformClick()
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' These are the three outputs that Calculate fills: maximum FDP, actual FDP and next
    ''' available.
    ''' </summary>
    Private Shared Function Results(ByVal View As ViewFDP) As String()
        Return {View.MaxFDPlbl.Text, View.ActualFDP.Text, View.NextAvail.Text}
    End Function

    <Fact>
    Public Sub TheFdpButtonsSetTheInputsAndCalculateShowsTheResults()
        Dim View As ViewFDP = Opened(Of ViewFDP)(Main.MenuItem6)
        For Each Press In {View.RptMore5, View.RptLess30, View.RptLess5, View.SectorsMore1, View.SectorsMore1, View.SectorsLess1, View.ArrMore30, View.ArrMore5, View.ArrLess1, View.OffDutyMore30, View.OffDutyLess5, View.MinRestMore30, View.GMTLocalMore1}
            Press.PerformClick()
        Next
        Assert.Equal({"05:30", "1", "1", "15:04", "15:59", "13:00"}, {View.LocalReportTime.Text, View.GMTLocal.Text, View.NumberOfSectors.Text, View.LastArrivalTime.Text, View.OffDuty.Text, View.MinRest.Text})
        View.Calculatebtn.PerformClick()
        ' Actual FDP runs from 05:30 to 15:04, which is 09:34. Next available is 15:59 plus the
        ' 13:00 minimum rest, which is 28:59 and is shown as 04:59.
        Assert.Equal({"13:00", "09:34", "04:59"}, Results(View))
        View.CloseFDP.PerformClick()
        Assert.True(View.IsDisposed)
    End Sub

    <Fact>
    Public Sub CalculateOnTheFdpFormAsItOpensGivesOffDutyItsDefault()
        Dim View As ViewFDP = Opened(Of ViewFDP)(Main.MenuItem6)
        View.Calculatebtn.PerformClick()
        ' Off duty is set 30 minutes after the 15:00 last arrival.
        Assert.Equal({"15:00", "15:30"}, {View.LastArrivalTime.Text, View.OffDuty.Text})
        ' The actual FDP of 09:00 ends at the 15:00 arrival, so the report time on opening is
        ' 06:00.
        Assert.Equal({"00:00", "09:00", "04:00"}, Results(View))
    End Sub

    <Fact>
    Public Sub TheFdpTimesWrapPastMidnightAndAnOvernightDutyCalculates()
        Dim View As ViewFDP = Opened(Of ViewFDP)(Main.MenuItem6)
        View.LocalReportTime.Text = ""
        View.SectorsMore1.PerformClick()
        View.LocalReportTime.Text = "00:04"
        View.RptLess5.PerformClick()
        View.LastArrivalTime.Text = "00:03"
        View.ArrLess5.PerformClick()
        View.OffDuty.Text = "00:02"
        View.OffDutyLess5.PerformClick()
        ' Each five-minute step back from just after midnight wraps to the evening before: 00:04
        ' gives 23:59, 00:03 gives 23:58 and 00:02 gives 23:57.
        Assert.Equal({"23:59", "23:58", "23:57"}, {View.LocalReportTime.Text, View.LastArrivalTime.Text, View.OffDuty.Text})
        View.LocalReportTime.Text = "20:00"
        View.LastArrivalTime.Text = "02:00"
        View.Calculatebtn.PerformClick()
        ' 20:00 to 02:00 crosses midnight, so the span is taken as 06:00 rather than a negative
        ' value.
        Assert.Equal("06:00", View.ActualFDP.Text)
    End Sub

    <Fact>
    Public Sub CalculateBandsTheReportByTheGmtToLocalShown()
        Dim View As ViewFDP = Opened(Of ViewFDP)(Main.MenuItem6)
        View.RptLess30.PerformClick()
        View.SectorsMore1.PerformClick()
        Dim MaxFDP As New List(Of String)
        ' Only the offset changes between passes, yet the maximum FDP moves through 11:00, 13:00
        ' and 14:00. The band is therefore chosen from the report time shifted by the offset.
        For Each Hours In {"0", "1", "5"}
            View.GMTLocal.Text = Hours
            View.Calculatebtn.PerformClick()
            MaxFDP.Add(View.MaxFDPlbl.Text)
        Next
        Assert.Equal({"11:00", "13:00", "14:00"}, MaxFDP)
    End Sub

    <Fact>
    Public Sub TheRosterShowsSevenSavedDaysAndMovesAWeek()
        SetField(Main, "DenySave", 0)
        LogDay(Main, Today.AddDays(1), "123", "07:00", "08:20")
        Dim View As ViewRoster = Opened(Of ViewRoster)(Main.MenuItem14)
        Dim Shows = Function() View.Panel1.Controls.Cast(Of Control)().Select(Function(L) L.Text).ToArray()
        ' There are seven days of three labels each, with the date first.
        Assert.Equal(21, Shows().Length)
        ' Today has no file and shows Off. Tomorrow shows its report and route, then 08:50 LO.
        Assert.Equal({Format(Today, "ddd dd MMM"), "Off", "", Format(Today.AddDays(1), "ddd dd MMM"), "06:00  LHR EDI", "08:50 LO"}, Shows().Take(6))
        View.ForwardAWeek.PerformClick()
        Assert.Equal(Format(Today.AddDays(7), "ddd dd MMM"), Shows()(0))
        View.BackAWeek.PerformClick()
        ' After a week forward and a week back, tomorrow's report and route are in the fifth label
        ' again.
        Assert.Equal("06:00  LHR EDI", Shows()(4))
        View.CloseRoster.PerformClick()
        Assert.True(View.IsDisposed)
    End Sub

    <Fact>
    Public Sub TheRosterShowsADayWithNoReportTimeAndTheDayAfterAShortFile()
        SetField(Main, "DenySave", 0)
        LogDay(Main, Today.AddDays(1), "123", "07:00", "08:20")
        ' Today's file stops after three fields and has no trailing comma.
        IO.File.WriteAllText(DayFile(Today), """00:00"",""00:00"",""Off""")
        ' The third field is empty in this file.
        IO.File.WriteAllText(DayFile(Today.AddDays(2)), """08:00"",""00:00"","""",")
        Dim View As ViewRoster = Opened(Of ViewRoster)(Main.MenuItem14)
        Dim Shows = View.Panel1.Controls.Cast(Of Control)().Select(Function(L) L.Text)
        ' Tomorrow, read after the short file, still shows in full; the day after shows its date
        ' and two blank labels.
        Assert.Equal({"06:00  LHR EDI", "08:50 LO", Format(Today.AddDays(2), "ddd dd MMM"), "", ""}, Shows.Skip(4).Take(5))
    End Sub

    <Fact>
    Public Sub TheRosterAndTheFdpCalculatorShowTheirLastLineWhole()
        Dim Roster As ViewRoster = Opened(Of ViewRoster)(Main.MenuItem14)
        ' Index 19 is the middle label of the seventh day.
        Dim SundaysDuty As Control = Roster.Panel1.Controls(19)
        ' The label's bounds are mapped from panel to screen to form coordinates and must lie
        ' inside the form's client area.
        Assert.True(Roster.ClientRectangle.Contains(Roster.RectangleToClient(Roster.Panel1.RectangleToScreen(SundaysDuty.Bounds))))
        Dim FDP As ViewFDP = Opened(Of ViewFDP)(Main.MenuItem6)
        Assert.True(FDP.ClientRectangle.Contains(FDP.Calculatebtn.Bounds))
    End Sub

    <Fact>
    Public Sub TheAirportBriefShowsAnAirportAndItsAlternatesAndVolmets()
        Dim View As ViewAirports = Opened(Of ViewAirports)(Main.MenuItem5)
        View.Airport.Text = "LHR"
        View.LoadBrief.PerformClick()
        ' Alternates one and three are LGW and EDI, and the runway text ends with a line break.
        Assert.Equal({"London Heathrow" & vbCrLf & "EGLL", "128.075" & vbCrLf & "113.750", "09L" & vbCrLf & "27R" & vbCrLf, "LGW", "EDI"}, {View.AirportNameslbl.Text, View.ATISlbl.Text, View.RunwayDir.Text, View.Alt1.Text, View.Alt3.Text})
        View.AirportVolmetscmbo.SelectedIndex = 1
        Assert.StartsWith("London South", View.Volmetlbl.Text)
        ' Clicking an alternate loads that airport's brief.
        View.Alt3.PerformClick()
        Assert.Equal("Edinburgh" & vbCrLf & "EGPH", View.AirportNameslbl.Text)
        View.EditAirport.PerformClick()
        Assert.Single(Application.OpenForms.OfType(Of EditAirports)())
        View.Airport.Text = "XYZ"
        View.LoadBrief.PerformClick()
        Assert.Equal("Pocket RosterLog: XYZ not found.", Shown.Last())
        ' An unknown code clears the name of the previous airport.
        Assert.Equal("", View.AirportNameslbl.Text)
    End Sub

    <Fact>
    Public Sub EditAirportsSavesWhatTheBriefAndTheDayRead()
        Dim Edit As EditAirports = Opened(Of EditAirports)(Main.MenuItem11)
        Edit.Airport.Text = "LHR"
        Edit.LoadAirport.PerformClick()
        Assert.Equal({"00:00", "01:00", "00:30", "London Heathrow"}, {Edit.UKTimeAdd.Text, Edit.RptFly.Text, Edit.ODFly.Text, Edit.AprtName.Text})
        Edit.TimeZoneMore1btn.PerformClick()
        Edit.TimeZoneMore1btn.PerformClick()
        ' +1, +1 and −1 from 00:00 leave the offset at 01:00.
        Edit.TimeZoneLess1btn.PerformClick()
        Edit.RptFly.Text = "01:30"
        Edit.ATISDep.Text = "127.000"
        Edit.SaveAirport.PerformClick()
        Assert.Equal("RosterLog: LHR saved.", Shown.Last())
        Assert.True(Edit.IsDisposed)
        Dim Again As EditAirports = Opened(Of EditAirports)(Main.MenuItem11)
        Again.Airport.Text = "LHR"
        Again.LoadAirport.PerformClick()
        ' A new form reloads the saved values from the airport file.
        Assert.Equal({"01:00", "01:30", "127.000", "London Heathrow"}, {Again.UKTimeAdd.Text, Again.RptFly.Text, Again.ATISDep.Text, Again.AprtName.Text})
        Dim View As ViewAirports = Opened(Of ViewAirports)(Main.MenuItem5)
        View.Airport.Text = "LHR"
        View.LoadBrief.PerformClick()
        Assert.StartsWith("127.000", View.ATISlbl.Text)
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        ' A report lead of 01:30 before the 07:00 departure now gives 05:30 instead of 06:00.
        Assert.Equal("05:30", Main.RptTime.Text)
    End Sub

    <Fact>
    Public Sub EditAirportsLoadsAnAirportAfterAShortFileAndKeepsTheOffsetAtOrAboveNought()
        Dim Text As String = IO.File.ReadAllText("My Documents/RosterLog/Airports/LHR.rlt")
        ' The copy is LHR's text cut at its first ",#", so its record ends early.
        IO.File.WriteAllText("My Documents/RosterLog/Airports/XXX.rlt", Text.Remove(Text.IndexOf(",#")))
        Dim Edit As EditAirports = Opened(Of EditAirports)(Main.MenuItem11)
        Edit.Airport.Text = "XXX"
        Edit.LoadAirport.PerformClick()
        Edit.Airport.Text = "LHR"
        Edit.LoadAirport.PerformClick()
        ' LHR loads in full after the short XXX record.
        Assert.Equal({"00:00", "London Heathrow"}, {Edit.UKTimeAdd.Text, Edit.AprtName.Text})
        Edit.UKTimeAdd.Text = "00:30"
        Edit.TimeZoneLess1btn.PerformClick()
        ' Taking an hour from 00:30 stops at 00:00 rather than going negative.
        Assert.Equal("00:00", Edit.UKTimeAdd.Text)
    End Sub

    <Fact>
    Public Sub EditAirportsRefusesATimeThatDoesNotParseAndAComma()
        Dim Before As String = IO.File.ReadAllText("My Documents/RosterLog/Airports/LHR.rlt")
        Dim Edit As EditAirports = Opened(Of EditAirports)(Main.MenuItem11)
        Edit.Airport.Text = "LHR"
        Edit.LoadAirport.PerformClick()
        ' 25:70 is not a valid time, so the save is refused.
        Edit.ODPax.Text = "25:70"
        Edit.SaveAirport.PerformClick()
        Assert.StartsWith("RosterLog - Input Error: Please check that all times have", Shown.Last())
        Edit.ODPax.Text = "00:15"
        Edit.AirportNotesTxt.Text = "Stand 5, gate 3"
        Edit.SaveAirport.PerformClick()
        Assert.StartsWith("RosterLog - Input Error: Please remove any commas", Shown.Last())
        ' Neither refused save changed the airport file.
        Assert.Equal(Before, IO.File.ReadAllText("My Documents/RosterLog/Airports/LHR.rlt"))
    End Sub
End Class
