Imports System.Windows.Forms

''' <summary>
''' Each test opens the timetable viewer from its own started program and loads one flight number.
''' </summary>
Public Class ViewTimetableTests
    Inherits FormTest

    Private Function OpenTimetable(ByVal FltNo As String) As ViewTimetable
        Dim Main As FlightReport = StartProgram()
        Main.MenuItem7.PerformClick()
        Dim View As ViewTimetable = Application.OpenForms.OfType(Of ViewTimetable)().Single()
        ' Clearing Shown drops the trial notice, so only messages from loading are counted.
        Shown.Clear()
        View.FltNo.Text = FltNo
        View.LoadTimetable.PerformClick()
        Return View
    End Function

    <Fact>
    Public Sub LoadShowsTheRouteAndTodaysPeriod()
        Dim View As ViewTimetable = OpenTimetable("123")
        ' The route line carries the timetable's 01/12/2026 date, and the period combo shows the
        ' period for today.
        Assert.Equal("LHR - EDI" & vbCrLf & "Timetable 01/12/2026", View.Routelbl.Text)
        Assert.Equal("01/01/2026 - 31/12/2027", View.Periodscmbo.Text)
        Assert.Contains(Format(Today, "ddd") & "  07:00 - 08:20", View.Dayslbl.Text)
        Assert.Empty(Shown)
    End Sub

    <Fact>
    Public Sub ANumberWithNoFileGivesItsMessage()
        Dim View As ViewTimetable = OpenTimetable("999")
        Assert.Equal({"RosterLog - 999 Not Found: 999 is not saved in the timetable."}, Shown)
        ' A missing file leaves the route and days blank.
        Assert.Equal("", View.Routelbl.Text & View.Dayslbl.Text)
    End Sub

    <Fact>
    Public Sub ATimetableDatedAfterTheSubscriptionIsRefused()
        Dim Text As String = IO.File.ReadAllText("My Documents/RosterLog/Timetable/123.rlt")
        ' Moving the timetable's date to 01/01/2091 puts it after the subscription. The load is
        ' refused with one message, and nothing is loaded.
        IO.File.WriteAllText("My Documents/RosterLog/Timetable/777.rlt", Text.Replace("""01/12/2026""", """01/01/2091"""))
        Dim View As ViewTimetable = OpenTimetable("777")
        Assert.Single(Shown)
        Assert.StartsWith("RosterLog - Update Subscription Expired", Shown(0))
        Assert.Equal("", View.Routelbl.Text & View.Dayslbl.Text)
        Assert.Equal(0, View.Periodscmbo.Items.Count)
    End Sub
End Class
