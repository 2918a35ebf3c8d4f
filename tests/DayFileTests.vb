Imports System.Windows.Forms

''' <summary>
''' Jobs that look for other saved days. Each test saves behind the licence check.
''' </summary>
Public Class DayFileTests
    Inherits FormTest

    Private ReadOnly Main As FlightReport

    Public Sub New()
        Main = StartProgram()
        ' StartProgram leaves DenySave at 1, which blocks saving, so it is cleared once the form
        ' is up.
        SetField(Main, "DenySave", 0)
    End Sub

    <Fact>
    Public Sub RollingTotalsCountTheSavedDaysBefore()
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        LogDay(Main, #12/8/2026#, "123", "07:00", "08:20")
        LogDay(Main, #12/9/2026#, "123", "07:00", "08:20")
        ' Each day runs from 06:00 to 08:50, which is 02:50. Three such days give 8.5 duty hours
        ' in both the 7-day and 28-day totals, and three 01:20 flights give 4.0.
        Assert.Equal("02:50", Main.DutyToday.Text)
        Assert.Equal("8.5", Main.Duty7.Text)
        Assert.Equal("8.5", Main.Duty28.Text)
        Assert.Equal("4.0", Main.Fly28.Text)
    End Sub

    <Fact>
    Public Sub NextAcShowsTheNextSavedDaysReport()
        ' 8 Dec is saved first, so its file already exists when 7 Dec is worked out.
        LogDay(Main, #12/8/2026#, "123", "07:00", "08:20")
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        Assert.Equal("06:00", Main.NextAc.Text)
    End Sub

    <Fact>
    Public Sub ALayOverDayBetweenSavedDaysGetsItsAllowance()
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        LogDay(Main, #12/9/2026#, "124", "09:00", "10:20")
        ChooseDayWord(Main, "Tue 08 Dec 26", "Lay Over")
        Assert.Equal("LO", Main.RptTime.Text)
        ' 24 hours at £1.50 gives £36.00.
        Assert.Equal("£1.50", Main.RateValue1.Text)
        Assert.Equal("£36.00", Main.Value1.Text)
        Assert.StartsWith("""00:00"",""00:00"",""LO"",", IO.File.ReadAllText(DayFile(#12/8/2026#)))
    End Sub

    <Fact>
    Public Sub DeleteThisDayRemovesTheFileAndLeavesTheFormBlank()
        LogDay(Main, #12/7/2026#, "123", "07:00", "08:20")
        ' Every message box now closes with Yes, which confirms the delete.
        Reply = DialogResult.Yes
        Main.MenuItem13.PerformClick()
        Assert.False(IO.File.Exists(DayFile(#12/7/2026#)))
        Assert.Equal("", Main.S1FltNolbl.Text & Main.S1DepDeslbl.Text.Trim() & Main.S1SDeplbl.Text & Main.SFltNo.Text & Main.SDep.Text & Main.SATD.Text & Main.RptTime.Text)
        Main.TabControl1.SelectedIndex = 1
        Main.TabControl1.SelectedIndex = 0
        ' Leaving and re-entering the report saves the blank day again, so the file returns
        ' without 123.
        Assert.DoesNotContain("123", IO.File.ReadAllText(DayFile(#12/7/2026#)))
    End Sub

    <Fact>
    Public Sub DeleteThisDayOnADayNotSavedSaysSo()
        Main.RptDate.Text = "Sun 20 Dec 26"
        Main.MenuItem13.PerformClick()
        ' Skip(1) passes over the trial notice shown at start-up.
        Assert.Equal({"RosterLog: 20 Dec 26 has not been saved."}, Shown.Skip(1))
    End Sub
End Class
