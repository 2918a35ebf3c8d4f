''' <summary>
''' Starts the program on a fresh copy of the shipped data and checks what loading sets, including
''' the trial name, DenySave at 1 and a single trial notice, and that a blank maximum rest falls
''' back to 15:00.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub LoadsTheShippedDataAsTheTrialVersion()
        Dim Main As FlightReport = StartProgram()
        Assert.Equal("Pocket RosterLog v2 20Jan09", Main.Text)
        Assert.Equal(Format(Today, "ddd dd MMM yy"), Main.RptDate.Text)
        Assert.Equal({"A319", "A320", "A321", ""}, Main.SType.Items.Cast(Of String)().ToArray())
        Assert.Equal("Trial Version", Field(Main, "FullName"))
        Assert.Equal(1, Field(Main, "DenySave"))
        Assert.Single(Shown)
        Assert.StartsWith("Pocket RosterLog: This is the Trial version", Shown(0))
    End Sub

    <Fact>
    Public Sub ABlankMaximumRestInTheDetailsTakesTheDefaults()
        Dim Details As String = "My Documents/RosterLog/Logbook/Details.rld"
        ' Blanks the pair of 15:00 values in Details.rld before StartProgram reads it.
        IO.File.WriteAllText(Details, IO.File.ReadAllText(Details).Replace("""15:00"",""15:00""", """"","""""))
        Dim Main As FlightReport = StartProgram()
        Assert.Equal(#3:00:00 PM#, Field(Main, "MaxRestAway"))
        Assert.Equal(Format(Today, "ddd dd MMM yy"), Main.RptDate.Text)
    End Sub
End Class
