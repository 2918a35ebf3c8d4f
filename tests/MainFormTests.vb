Imports System.Windows.Forms

''' <summary>
''' The jobs of the main form, each as a user runs it on the shipped data.
''' </summary>
Public Class MainFormTests
    Inherits FormTest

    Private ReadOnly Main As FlightReport

    Public Sub New()
        Main = StartProgram()
    End Sub

    <Fact>
    Public Sub TheDayButtonsMoveBetweenDaysAndReloadThem()
        ' Without this, LogDay would not save, and the day buttons would find nothing to reload.
        SetField(Main, "DenySave", 0)
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        ' From Mon 07 Dec 26, a month forward moves 28 days to Mon 04 Jan 27 and keeps the
        ' weekday; each back press returns to 7 Dec.
        Dim Steps As New Dictionary(Of Button, String) From {
            {Main.ForwardMonthbtn, "Mon 04 Jan 27"}, {Main.BackMonthbtn, "Mon 07 Dec 26"},
            {Main.ForwardWeekbtn, "Mon 14 Dec 26"}, {Main.BackWeekbtn, "Mon 07 Dec 26"},
            {Main.ForwardDaybtn, "Tue 08 Dec 26"}, {Main.BackDaybtn, "Mon 07 Dec 26"}}
        For Each Press In Steps
            Press.Key.PerformClick()
            Assert.Equal(Press.Value, Main.RptDate.Text)
            ' Only 7 Dec was saved, so only that day shows flight 123.
            Assert.Equal(If(Press.Value = "Mon 07 Dec 26", "123", ""), Main.S1FltNolbl.Text)
        Next
        ' Clicking the date itself goes back to today.
        Main.RptDate.PerformClick()
        Assert.Equal(Format(Today, "ddd dd MMM yy"), Main.RptDate.Text)
    End Sub

    <Fact>
    Public Sub AFlightNumberFillsTheSectorForTheShownWeekday()
        Main.RptDate.Text = "Mon 07 Dec 26"
        Main.TabControl1.SelectedIndex = 1
        EnterSector(Main, "200", "", "")
        Assert.Equal({"LHR", "CDG", "11:30", "12:40", "PF"}, {Main.SDep.Text, Main.SDes.Text, Main.SSTD.Text, Main.SSTA.Text, Main.SDty.Text})
        ' A timetable file whose last field has no comma leaves nothing for the next flight read.
        Dim Text As String = IO.File.ReadAllText("My Documents/RosterLog/Timetable/123.rlt")
        IO.File.WriteAllText("My Documents/RosterLog/Timetable/777.rlt", Text.TrimEnd(","c) & vbCrLf)
        ' The short file is read first, which checks that flight 200 still loads right after it.
        EnterSector(Main, "777", "", "")
        EnterSector(Main, "200", "", "")
        Assert.Equal("LHR", Main.SDep.Text)
        Main.RptDate.Text = "Sun 13 Dec 26"
        EnterSector(Main, "200", "", "")
        ' 13 Dec is a Sunday, a day on which flight 200 does not run.
        Assert.StartsWith("RosterLog - BD200 Error: BD200 is not scheduled to operate on this day.", Shown.Last())
    End Sub

    <Fact>
    Public Sub ATypeListsItsRegistrations()
        Main.TabControl1.SelectedIndex = 1
        Main.SType.Text = "A320"
        Run(Main, "SType_LostFocus", Main, EventArgs.Empty)
        Assert.Equal({"G-EUUA", "G-EUUB", "G-EUUC"}, Main.SReg.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub TheTimeButtonsSetTheActualTimes()
        Main.RptDate.Text = "Mon 07 Dec 26"
        Main.TabControl1.SelectedIndex = 1
        EnterSector(Main, "123", "", "")
        Dim Times As New List(Of String)
        ' An empty ATD takes 07:00 on the first press rather than being stepped by five. The later
        ' presses step from there: +5, −1, +1, −5, −5.
        For Each Press In {Main.S1DMore5, Main.S1DMore5, Main.S1DLess1, Main.S1DMore1, Main.S1DLess5, Main.S1DLess5}
            Press.PerformClick()
            Times.Add(Main.SATD.Text)
        Next
        ' The arrival side likewise starts at 08:20 on its first press.
        For Each Press In {Main.S1AMore1, Main.S1AMore5, Main.S1ALess1, Main.S1ALess5}
            Press.PerformClick()
            Times.Add(Main.SATA.Text)
        Next
        Assert.Equal({"07:00", "07:05", "07:04", "07:05", "07:00", "06:55", "08:20", "08:25", "08:24", "08:19"}, Times)
        ' Stepping back over midnight wraps: 00:03 − 5 gives 23:58, and 00:02 − 5 gives 23:57.
        Main.SATD.Text = "00:03"
        Main.S1DLess5.PerformClick()
        Main.SATA.Text = "00:02"
        Main.S1ALess5.PerformClick()
        Assert.Equal({"23:58", "23:57"}, {Main.SATD.Text, Main.SATA.Text})
    End Sub

    <Fact>
    Public Sub EachSectorKeepsItsOwnValues()
        Main.RptDate.Text = "Mon 07 Dec 26"
        Main.TabControl1.SelectedIndex = 1
        EnterSector(Main, "123", "07:00", "08:20")
        Main.S2btn.PerformClick()
        EnterSector(Main, "124", "09:00", "10:20")
        ' Switching sectors stores the shown values and loads the other sector's, so sector 1
        ' still holds 123 after 124 was typed into sector 2.
        Main.S1btn.PerformClick()
        Assert.Equal({"123", "LHR", "07:00"}, {Main.SFltNo.Text, Main.SDep.Text, Main.SATD.Text})
        Main.S2btn.PerformClick()
        Assert.Equal({"124", "EDI", "09:00"}, {Main.SFltNo.Text, Main.SDep.Text, Main.SATD.Text})
        Main.BackToFltRptbtn.PerformClick()
        Assert.Equal(0, Main.TabControl1.SelectedIndex)
        Assert.Equal({"123", "124", "LHR EDI", "EDI LHR"}, {Main.S1FltNolbl.Text, Main.S2FltNolbl.Text, Main.S1DepDeslbl.Text, Main.S2DepDeslbl.Text})
    End Sub

    <Fact>
    Public Sub ReturningToTheReportWorksOutTheDay()
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        ' The report is 06:00, one hour before the 07:00 departure. Off duty is 08:50, 30 minutes
        ' after the 08:20 arrival. The actual FDP from 06:00 to 08:20 is 02:20, and next available
        ' is ten hours after off duty.
        Assert.Equal({"06:00", "13:00", "02:20", "08:50", "18:50"}, {Main.RptTime.Text, Main.MFDP.Text, Main.AFDP.Text, Main.ODty.Text, Main.NextAv.Text})
        Assert.Equal({"123", "PF", "LHR EDI", "07:00", "08:20", "01:20"}, {Main.S1FltNolbl.Text, Main.S1Dutylbl.Text, Main.S1DepDeslbl.Text, Main.S1ADeplbl.Text, Main.S1AArrlbl.Text, Main.S1FltTimelbl.Text})
        ' 18 hours at £1.50 gives £27.00.
        Assert.Equal({"06:00", "18", "£1.50", "£27.00"}, {Main.OnDutyTime1.Text, Main.NoHours1.Text, Main.RateValue1.Text, Main.Value1.Text})
    End Sub

    <Fact>
    Public Sub ADayIsSavedOnlyBehindTheLicenceCheckAndReadsBackTheSame()
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        ' DenySave is still 1 from start-up, so nothing was written.
        Assert.False(IO.File.Exists(DayFile(#12/7/2026#)))
        SetField(Main, "DenySave", 0)
        LogDay(Main, #12/8/2026#, "124", "09:05", "10:30")
        Dim Saved As String = IO.File.ReadAllText(DayFile(#12/8/2026#))
        Reload(Main)
        Assert.Equal({"124", "PF", "EDI", "LHR", "09:00", "10:20", "09:05", "10:30"}, {Main.SFltNo.Text, Main.SDty.Text, Main.SDep.Text, Main.SDes.Text, Main.SSTD.Text, Main.SSTA.Text, Main.SATD.Text, Main.SATA.Text})
        Main.TabControl1.SelectedIndex = 1
        Main.TabControl1.SelectedIndex = 0
        ' Saving the reloaded day writes the same text again, so the file round-trips.
        Assert.Equal(Saved, IO.File.ReadAllText(DayFile(#12/8/2026#)))
    End Sub

    ''' <summary>Clicks a check box as a user does: setting Checked raises no CheckStateChanged under Mono.</summary>
    Private Shared Sub Tick(ByVal Box As CheckBox)
        ' OnClick is Protected, so it is reached through the non-public binding in Run.
        Run(Box, "OnClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub ActivatingABlockWindowFillsItFromTheDay()
        Main.TabControl1.SelectedIndex = 3
        Main.TabControl2.SelectedTab = Main.BlockWindowTab
        Tick(Main.BlockWindowchk)
        Assert.Equal("RosterLog - Block Window: There is no duty to Block Window.", Shown.Last())
        ' This second tick clears the box, so the tick after logging turns it on again.
        Tick(Main.BlockWindowchk)
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        Main.TabControl1.SelectedIndex = 3
        Tick(Main.BlockWindowchk)
        ' The window runs from 04:00, two hours before the 06:00 report, to 10:50, two hours after
        ' the 08:50 off duty. The date box takes the current date, not the logged day.
        Assert.Equal({"04:00", "123     ", "10:50", Format(Now, "dd/MM/yy")}, {Main.BlockWindowStarttxt.Text, Main.BlockWindowFlightstxt.Text, Main.BlockWindowEndtxt.Text, Main.BlockWindowDatetxt.Text})
    End Sub

    <Fact>
    Public Sub ADayOffWordIsSavedAndShown()
        SetField(Main, "DenySave", 0)
        ' A flight in sector 1 marks the day as worked, so the word is chosen on a day with none.
        ChooseDayWord(Main, "Mon 07 Dec 26", "Leave")
        ' Reload reads the word back from the file rather than from the text left in the combo.
        Reload(Main)
        Assert.Equal({"Leave", "Leave", ""}, {Main.DaysDutycmbo.Text, Main.RptTime.Text, Main.S1FltNolbl.Text})
        Assert.StartsWith("""00:00"",""00:00"",""Leave"",", IO.File.ReadAllText(DayFile(#12/7/2026#)))
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionsAndExitCloses()
        Main.MenuItem8.PerformClick()
        Assert.Equal("Pocket RosterLog: Pocket RosterLog v2 20Jan09" & vbCrLf & vbCrLf & "Name - Trial Version" & vbCrLf & vbCrLf & "Subs - 01Jan90" & vbCrLf & vbCrLf & "Timetable - 1.0" & vbCrLf & vbCrLf & "Airports - 1.0", Shown.Last())
        Main.MenuItem9.PerformClick()
        ' MenuItem9 closes the main form, which disposes it.
        Assert.True(Main.IsDisposed)
    End Sub
End Class
