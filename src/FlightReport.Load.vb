' Initialises the flight report form as it loads by reading a series of comma-separated settings
' files from the RosterLog folder into class-level fields. Each file is parsed character by
' character into the shared Stringy array, and each block copies its results out before the next
' block clears and reuses that array, so the blocks must run in this order. Registration fields
' set FullName, DenySave and the Subscription date. Crew details set the base, fleet, and
' turnaround and rest limits, and productivity fields set start dates and weekly limits. Any file
' that cannot be opened shows a message and ends Load early, which leaves later settings
' unassigned.
Imports Microsoft.WindowsCE.Forms
Imports System.IO

Partial Public Class FlightReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs as the form loads. Every block writes to class-level fields such as Stringy, String1,
    ''' OneInteg and the settings rather than returning values, so the rest of the class sees
    ''' whatever was reached before any early Return.
    ''' </summary>
    Private Sub FlightReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label10.BackColor = System.Drawing.Color.LightBlue
        Label12.BackColor = System.Drawing.Color.LightBlue
        ' Turns off the Windows CE soft input panel while the form starts.
        InputPanel1.Enabled = False
        ' The progress bar is brought to the front and set to 1. Nothing in this method advances
        ' it or hides it again, including the early Return paths.
        ProgBar1.Visible = True
        ProgBar1.BringToFront()
        ProgBar1.Value = 1
        ' The file paths below are written out in full and do not use Path.
        Path = "My Documents\RosterLog\"
        Dim Reg1, Reg2, Reg3, Reg4, Reg5, Reg6, Reg7, Reg8, RegDateCode As String
        Dim FieldNo As Integer = 1
        Dim FirstReg3 As String
        Try
            ' Each field is comma-terminated text. Up to two leading double quotes (code 34) are
            ' skipped, then characters are appended until a comma (code 44) is next, with any
            ' quote after a character dropped, and finally the comma is consumed. For example, the
            ' input "A","B", yields field 1 = A and field 2 = B.
            Dim sr9 As New StreamReader("My Documents\RosterLog\Logbook\Registration.rld")
            ' Indices 1 to 11 are blanked first so that fields the file does not supply stay empty
            ' instead of holding values from an earlier read. Index 0 is never used.
            Array.Clear(Stringy, 1, 11)
            Try
                ' FieldNo runs from 1 to 25, so at most 25 fields are read, although only the
                ' first nine are used below.
                While Not FieldNo = 26
                    If sr9.Peek() = 34 Then OneInteg = sr9.Read()
                    If sr9.Peek() = 34 Then OneInteg = sr9.Read()
                    While Not sr9.Peek() = 44
                        OneInteg = sr9.Read()
                        String1 += Chr(OneInteg)
                        If sr9.Peek() = 34 Then OneInteg = sr9.Read()
                    End While
                    ' Consumes the comma so that the next field starts on its own first character.
                    OneInteg = sr9.Read()
                    Stringy(FieldNo) = String1
                    String1 = ""
                    FieldNo = FieldNo + 1
                End While
            Catch ex As Exception
            End Try
            ' The inner handler swallows any read error, so a short or malformed file still
            ' reaches Close with the fields read so far.
            sr9.Close()
        Catch ex As Exception
            ' Errors outside the inner handler, such as the file failing to open, return before
            ' any registration value is set.
            MessageBox.Show("A problem was encountered finding Registration.rld.", "Pocket RosterLog File Error")
            Return
        End Try
        Reg1 = Stringy(1)
        Reg2 = Stringy(2)
        Reg3 = Stringy(3)
        Reg4 = Stringy(4)
        Reg5 = Stringy(5)
        Reg6 = Stringy(6)
        Reg7 = Stringy(7)
        Reg8 = Stringy(8)
        RegDateCode = Stringy(9)
        ' DenySave starts at 0, and only the trial and unrecognised branches below set it to 1.
        DenySave = 0

        ' Fields 1 to 6 are joined with single spaces into one key, and fields 7 to 9 are joined
        ' the same way into the date key. A Case applies only on an exact match, spaces included,
        ' so an empty field leaves two adjacent spaces and matches nothing.
        FirstReg3 = Reg1 & " " & Reg2 & " " & Reg3 & " " & Reg4 & " " & Reg5 & " " & Reg6
        RegDateCode = Reg7 & " " & Reg8 & " " & RegDateCode
        ' The whole key is compared as a string with no numeric parsing, and each recognised key
        ' selects a numbered pilot name.
        Select Case FirstReg3
            Case "80 108 116 48 48 49"
                FullName = "Pilot 01"
            Case "80 108 116 48 48 50"
                FullName = "Pilot 02"
            Case "80 108 116 48 48 51"
                FullName = "Pilot 03"
            Case "80 108 116 48 48 52"
                FullName = "Pilot 04"
            Case "80 108 116 48 48 53"
                FullName = "Pilot 05"
            Case "80 108 116 48 48 54"
                FullName = "Pilot 06"
            Case "80 108 116 48 48 55"
                FullName = "Pilot 07"
            Case "80 108 116 48 48 56"
                FullName = "Pilot 08"
            Case "80 108 116 48 48 57"
                FullName = "Pilot 09"
            Case "80 108 116 48 49 48"
                FullName = "Pilot 10"
            Case "80 108 116 48 49 49"
                FullName = "Pilot 11"
            Case "80 108 116 48 49 50"
                FullName = "Pilot 12"
            Case "80 108 116 48 49 51"
                FullName = "Pilot 13"
            Case "80 108 116 48 49 52"
                FullName = "Pilot 14"
            Case "80 108 116 48 49 53"
                FullName = "Pilot 15"
            Case "80 108 116 48 49 54"
                FullName = "Pilot 16"
            Case "80 108 116 48 49 55"
                FullName = "Pilot 17"
            Case "80 108 116 48 49 56"
                FullName = "Pilot 18"
            Case "80 108 116 48 49 57"
                FullName = "Pilot 19"
            Case "80 108 116 48 50 48"
                FullName = "Pilot 20"
            Case "80 108 116 48 50 49"
                FullName = "Pilot 21"
            Case "80 108 116 48 50 50"
                FullName = "Pilot 22"
            Case "80 108 116 48 50 51"
                FullName = "Pilot 23"
            Case "80 108 116 48 50 52"
                FullName = "Pilot 24"
            Case "80 108 116 48 50 53"
                FullName = "Pilot 25"
            Case "80 108 116 48 50 54"
                FullName = "Pilot 26"
            Case "80 108 116 48 50 55"
                FullName = "Pilot 27"
            Case "80 108 116 48 50 56"
                FullName = "Pilot 28"
            Case "80 108 116 48 50 57"
                FullName = "Pilot 29"
            Case "80 108 116 48 51 48"
                FullName = "Pilot 30"
            Case "80 108 116 48 51 49"
                FullName = "Pilot 31"
            Case "80 108 116 48 51 50"
                FullName = "Pilot 32"
            Case "80 108 116 48 51 51"
                FullName = "Pilot 33"
            Case "80 108 116 48 51 52"
                FullName = "Pilot 34"
            Case "80 108 116 48 51 53"
                FullName = "Pilot 35"
            Case "80 108 116 48 51 54"
                FullName = "Pilot 36"
            Case "80 108 116 48 51 55"
                FullName = "Pilot 37"
            Case "80 108 116 48 51 56"
                FullName = "Pilot 38"
            Case "80 108 116 48 51 57"
                FullName = "Pilot 39"
            Case "80 108 116 48 52 48"
                FullName = "Pilot 40"
            Case "80 108 116 48 52 49"
                FullName = "Pilot 41"
            Case "80 108 116 48 52 50"
                FullName = "Pilot 42"
            Case "80 108 116 48 52 51"
                FullName = "Pilot 43"
            Case "80 108 116 48 52 52"
                FullName = "Pilot 44"
            Case "80 108 116 48 52 53"
                FullName = "Pilot 45"
            Case "80 108 116 48 52 54"
                FullName = "Pilot 46"
            Case "80 108 116 48 52 55"
                FullName = "Pilot 47"
            Case "80 108 116 48 52 56"
                FullName = "Pilot 48"
            Case "80 108 116 48 52 57"
                FullName = "Pilot 49"
            Case "80 108 116 48 53 48"
                FullName = "Pilot 50"
            Case "80 108 116 48 53 49"
                FullName = "Pilot 51"
            Case "80 108 116 48 53 50"
                FullName = "Pilot 52"
            Case "80 108 116 48 53 51"
                FullName = "Pilot 53"
            Case "80 108 116 48 53 52"
                FullName = "Pilot 54"
            Case "80 108 116 48 53 53"
                FullName = "Pilot 55"
            Case "80 108 116 48 53 54"
                FullName = "Pilot 56"
            Case "80 108 116 48 53 55"
                FullName = "Pilot 57"
            Case "80 108 116 48 53 56"
                FullName = "Pilot 58"
            Case "80 108 116 48 53 57"
                FullName = "Pilot 59"
            Case "80 108 116 48 54 48"
                FullName = "Pilot 60"
            Case "80 108 116 48 54 49"
                FullName = "Pilot 61"
            Case "80 108 116 48 54 50"
                FullName = "Pilot 62"
            Case "80 108 116 48 54 51"
                FullName = "Pilot 63"
            Case "80 108 116 48 54 52"
                FullName = "Pilot 64"
            Case "80 108 116 48 54 53"
                FullName = "Pilot 65"
            Case "80 108 116 48 54 54"
                FullName = "Pilot 66"
            Case "80 108 116 48 54 55"
                FullName = "Pilot 67"
            Case "80 108 116 48 54 56"
                FullName = "Pilot 68"
            Case "80 108 116 48 54 57"
                FullName = "Pilot 69"
            Case "80 108 116 48 55 48"
                FullName = "Pilot 70"
            Case "80 108 116 48 55 49"
                FullName = "Pilot 71"
            Case "80 108 116 48 55 50"
                FullName = "Pilot 72"
            Case "80 108 116 48 55 51"
                FullName = "Pilot 73"
            Case "80 108 116 48 55 52"
                FullName = "Pilot 74"
            Case "80 108 116 48 55 53"
                FullName = "Pilot 75"
            Case "80 108 116 48 55 54"
                FullName = "Pilot 76"
            Case "80 108 116 48 55 55"
                FullName = "Pilot 77"
            Case "80 108 116 48 55 56"
                FullName = "Pilot 78"
            Case "80 108 116 48 55 57"
                FullName = "Pilot 79"
            Case "80 108 116 48 56 48"
                FullName = "Pilot 80"
            Case "80 108 116 48 56 49"
                FullName = "Pilot 81"
            Case "80 108 116 48 56 50"
                FullName = "Pilot 82"
            Case "80 108 116 48 56 51"
                FullName = "Pilot 83"
            ' The program still runs fully with this key, but the message and DenySave = 1 mark
            ' that nothing will be saved.
            Case "1 2 3 4 5 6" 'Trial Version
                FullName = "Trial Version"
                MessageBox.Show("This is the Trial version of the program." & vbCrLf & vbCrLf & _
                    "The program will run fully but no information will be saved." & vbCrLf & vbCrLf & _
                    "Please contact support@crewlog.example for a new code.", "Pocket RosterLog", _
                    MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
                DenySave = 1
            Case "82 101 103 105 115 116"
                FullName = "Registered User"
            ' Any key not listed, including one from a short or empty file, names the user Unknown
            ' and blocks saving in the same way as the trial.
            Case Else
                FullName = "Unknown"
                MessageBox.Show("The Registration code is not recognised." & vbCrLf & vbCrLf & _
                    "The program will run fully but no information will be saved." & vbCrLf & vbCrLf & _
                    "Please contact support@crewlog.example for a new code.", "Pocket RosterLog", _
                    MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
                DenySave = 1
        End Select
        Me.Text = "Pocket RosterLog v2 20Jan09"

        ' The date key selects the Subscription date. An unlisted key only shows that key in a
        ' message and leaves Subscription as it was.
        Select Case RegDateCode
            Case "65 70 105"
                Subscription = #10/30/2005#
            Case "83 83 105"
                Subscription = #3/26/2006#
            Case "65 83 105"
                Subscription = #10/29/2006#
            Case "83 83 101"
                Subscription = #3/24/2007#
            Case "65 83 101"
                Subscription = #10/29/2007#
            Case "83 69 105"
                Subscription = #3/24/2008#
            Case "65 69 105"
                Subscription = #10/29/2008#
            Case "83 78 105"
                Subscription = #3/24/2009#
            Case "65 78 105"
                Subscription = #10/29/2009#
            Case "83 84 101"
                Subscription = #3/24/2010#
            Case "65 84 101"
                Subscription = #10/29/2010#
            Case "83 69 108"
                Subscription = #3/24/2011#
            Case "65 69 108"
                Subscription = #10/29/2011#
            Case "7 8 9"
                Subscription = #1/1/2090#
            Case Else
                MessageBox.Show("Please contact support@crewlog.example quoting Error DateCode not known." & _
                vbCrLf & "DateCode - " & RegDateCode, "Pocket RosterLog Error")
        End Select
        ' FieldNo is reset because the same counter, Stringy and String1 are reused for
        ' Details.rld. The registration values needed later have already been copied out above.
        FieldNo = 1
        Try
            Dim st9 As New StreamReader("My Documents\RosterLog\Logbook\Details.rld")
            ' Indices 1 to 27 are cleared so that stale registration values cannot stand in for
            ' missing detail fields.
            Array.Clear(Stringy, 1, 27)
            Try
                While Not FieldNo = 26
                    If st9.Peek() = 34 Then OneInteg = st9.Read()
                    If st9.Peek() = 34 Then OneInteg = st9.Read()
                    While Not st9.Peek() = 44
                        OneInteg = st9.Read()
                        String1 += Chr(OneInteg)
                        If st9.Peek() = 34 Then OneInteg = st9.Read()
                    End While
                    OneInteg = st9.Read()
                    Stringy(FieldNo) = String1
                    String1 = ""
                    FieldNo = FieldNo + 1
                End While
            Catch ex As Exception
                ' String1 is cleared here so that a field cut short by an error does not carry
                ' into the first field of the next file.
                String1 = ""
            End Try
            st9.Close()
        Catch ex As Exception
            MessageBox.Show("A problem was encountered finding Details.rld.", "Pocket RosterLog File Error")
            Return
        End Try
        ' Fields 5 to 8 are read but not used here. The per-type turnaround pairs come from fields
        ' 16 to 25.
        MiBase = Stringy(1)
        MiJT = Stringy(2)
        MiFleet = Stringy(3)
        Rank = Stringy(4)
        DefaultDuty = Stringy(9)
        ' Fields 10 and 11 go through CDate outside any Try, so each must hold a parseable time
        ' or the exception leaves Load.
        MiMinRestBase = CDate(Stringy(10))
        MiMinRestAway = CDate(Stringy(11))
        MinTR = Stringy(12)
        MaxTR = Stringy(13)
        MinTR319 = Stringy(16)
        MaxTR319 = Stringy(17)
        MinTR320 = Stringy(18)
        MaxTR320 = Stringy(19)
        MinTR321 = Stringy(20)
        MaxTR321 = Stringy(21)
        MinTR330 = Stringy(22)
        MaxTR330 = Stringy(23)
        MinTR737 = Stringy(24)
        MaxTR737 = Stringy(25)
        ' If MinTR, MaxTR or either maximum rest (fields 14 and 15) fails, every turnaround limit
        ' and both maximum rests are replaced together, even valid per-type values. The minimum
        ' rests are not reset.
        Try
            ' BlahDate only tests that MinTR and MaxTR parse as times. The per-type values are
            ' never tested.
            BlahDate = CDate(MinTR)
            BlahDate = CDate(MaxTR)
            MaxRestBase = CDate(Stringy(14))
            MaxRestAway = CDate(Stringy(15))
        Catch ex As Exception
            MinTR = "0:45"
            MaxTR = "1:00"
            MaxRestBase = #3:00:00 PM#
            MaxRestAway = #3:00:00 PM#
            MinTR319 = "0:40"
            MaxTR319 = "1:00"
            MinTR320 = "0:45"
            MaxTR320 = "1:00"
            MinTR321 = "0:50"
            MaxTR321 = "1:00"
            MinTR330 = "2:00"
            MaxTR330 = "3:00"
            MinTR737 = "0:30"
            MaxTR737 = "1:00"
        End Try
        ' Both differences are in minutes, counted from the minimum rest to the maximum rest. With
        ' MiMinRestAway at 10:00 and MaxRestAway at its default of 15:00, MaxAwayMin is 300, and a
        ' minimum later than the maximum gives a negative result.
        MaxAwayMin = DateDiff(DateInterval.Minute, MiMinRestAway, MaxRestAway)
        MaxBaseMin = DateDiff(DateInterval.Minute, MiMinRestBase, MaxRestBase)

        FieldNo = 1
        Try
            ' Productivity.rld is parsed the same way but for 46 fields, stopping when FieldNo
            ' reaches 47.
            Dim sp9 As New StreamReader("My Documents\RosterLog\Logbook\Productivity.rld")
            ' Array.Clear needs Stringy to hold at least 51 elements here. Otherwise it throws,
            ' and the file-error message below is shown.
            Array.Clear(Stringy, 1, 50)
            Try
                While Not FieldNo = 47
                    If sp9.Peek() = 34 Then OneInteg = sp9.Read()
                    If sp9.Peek() = 34 Then OneInteg = sp9.Read()
                    While Not sp9.Peek() = 44
                        OneInteg = sp9.Read()
                        String1 += Chr(OneInteg)
                        If sp9.Peek() = 34 Then OneInteg = sp9.Read()
                    End While
                    OneInteg = sp9.Read()
                    Stringy(FieldNo) = String1
                    String1 = ""
                    FieldNo = FieldNo + 1
                End While
            Catch ex As Exception
                String1 = ""
            End Try
            sp9.Close()
        Catch ex As Exception
            MessageBox.Show("A problem was encountered finding Productivity.rld.", "Pocket RosterLog File Error")
            Return
        End Try
        ' The file holds three groups of eleven fields, starting at 1, 12 and 23, and each group
        ' begins with a start date and a monthly text value. The three dates go through CDate
        ' outside any Try, so an unparseable date ends Load with an exception.
        ProStartDate = CDate(Stringy(1))
        MonthlyOTimetxt = Stringy(2)
        ProStartDate2 = CDate(Stringy(12))
        MonthlyOTime2txt = Stringy(13)
        ProStartDate3 = CDate(Stringy(23))
        MonthlyOTime3txt = Stringy(24)
        ' Fields 34 to 45 form four rows of winter, summer and legal values, in the order Week1,
        ' Week2, Week4, Fly28. Field 46 is read but not used.
        Week1Winter = Stringy(34)
        Week1Summer = Stringy(35)
        Week1Legal = Stringy(36)
        Week2Winter = Stringy(37)
        Week2Summer = Stringy(38)
        Week2Legal = Stringy(39)
        Week4Winter = Stringy(40)
        Week4Summer = Stringy(41)
        Week4Legal = Stringy(42)
        Fly28Winter = Stringy(43)
        Fly28Summer = Stringy(44)
        Fly28Legal = Stringy(45)
        ' MiFleet is compared as text, so only the exact strings 0 to 4 select a company. Anything
        ' else, including a blank field, falls back to the same values as 0.
        Select Case MiFleet
            Case "0"
                Company = 0
                CompanyCode = "BD"
            Case "1"
                Company = 1
                CompanyCode = "WW"
            Case "2"
                Company = 2
                CompanyCode = "Flt"
            Case "3"
                Company = 3
                CompanyCode = "VS"
            Case "4"
                Company = 4
                CompanyCode = "TCX"
            Case Else
                Company = 0
                CompanyCode = "BD"
        End Select
        ' The captions are spaced with blank lines, and the first caption of S1lbl1 is the company
        ' code chosen above.
        S1lbl1.Text = CompanyCode & vbCrLf & vbCrLf & "Duty" & vbCrLf & vbCrLf & "Dep" & vbCrLf & vbCrLf & vbCrLf & "Des" & vbCrLf & vbCrLf & "STD" & vbCrLf & vbCrLf & "STA"
        S1lbl2.Text = "Crew" & vbCrLf & vbCrLf & "Aircraft" & vbCrLf & vbCrLf & "Night" & vbCrLf & vbCrLf & vbCrLf & "Time" & vbCrLf & vbCrLf & "ATD" & vbCrLf & vbCrLf & "ATA"

        ' Clearing first means the list holds only the entries read below plus the final blank
        ' one.
        SType.Items.Clear()
        Dim InfileStream As System.IO.StreamReader
        Dim AircraftType As String
        Try
            InfileStream = File.OpenText("My Documents\RosterLog\Aircraft\Aircraft.rla")
        Catch ex As Exception
            MessageBox.Show("A problem was encountered finding Aircraft.rla.", "Pocket RosterLog File Error")
            Return
        End Try
        ' Reading stops at the first empty line, so lines after a blank line are ignored. ReadLine
        ' returns Nothing at end of file, and Nothing compares equal to an empty string in Visual
        ' Basic, so the loop also ends there.
        AircraftType = InfileStream.ReadLine()
        Do Until AircraftType = ""
            SType.Items.Add(AircraftType)
            AircraftType = InfileStream.ReadLine()
        Loop
        InfileStream.Close()
        ' Adding a blank entry last means the list always ends with an empty choice.
        SType.Items.Add("")

        'Check Airport Version
        FieldNo = 1
        Try
            ' FieldNo stops at 3, so two fields are read, and only the first is kept as the
            ' version.
            Dim sr5 As New StreamReader("My Documents\RosterLog\Airports\AirportVersion.rld")
            Array.Clear(Stringy, 1, 3)
            Try
                While Not FieldNo = 3
                    If sr5.Peek() = 34 Then OneInteg = sr5.Read()
                    If sr5.Peek() = 34 Then OneInteg = sr5.Read()
                    While Not sr5.Peek() = 44
                        OneInteg = sr5.Read()
                        String1 += Chr(OneInteg)
                        If sr5.Peek() = 34 Then OneInteg = sr5.Read()
                    End While
                    OneInteg = sr5.Read()
                    Stringy(FieldNo) = String1
                    String1 = ""
                    FieldNo = FieldNo + 1
                End While
            Catch ex As Exception
                String1 = ""
            End Try
            sr5.Close()
            ' This is assigned only after Close inside the outer Try, so if the file fails to
            ' open, AirportVersion is left unchanged before the method returns.
            AirportVersion = Stringy(1)
        Catch ex As Exception
            MessageBox.Show("A problem was encountered finding AirportVersion.rld.", "Pocket RosterLog File Error")
            Return
        End Try

        'Check Timetable Version
        FieldNo = 1
        Try
            ' This uses the same two-field read as the airport version, and only the first field
            ' is kept.
            Dim st5 As New StreamReader("My Documents\RosterLog\Timetable\TimetableVersion.rld")
            Array.Clear(Stringy, 1, 3)
            Try
                While Not FieldNo = 3
                    If st5.Peek() = 34 Then OneInteg = st5.Read()
                    If st5.Peek() = 34 Then OneInteg = st5.Read()
                    While Not st5.Peek() = 44
                        OneInteg = st5.Read()
                        String1 += Chr(OneInteg)
                        If st5.Peek() = 34 Then OneInteg = st5.Read()
                    End While
                    OneInteg = st5.Read()
                    Stringy(FieldNo) = String1
                    String1 = ""
                    FieldNo = FieldNo + 1
                End While
            Catch ex As Exception
                String1 = ""
            End Try
            st5.Close()
            TimetableVersion = Stringy(1)
        Catch ex As Exception
            MessageBox.Show("A problem was encountered finding TimetableVersion.rld.", "Pocket RosterLog File Error")
            Return
        End Try

        ' The report date shows today as abbreviated weekday, two-digit day, abbreviated month
        ' name and two-digit year.
        RptDate.Text = Format(Today, "ddd dd MMM yy")

    End Sub
End Class
