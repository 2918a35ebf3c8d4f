' Handles flight-entry fields on the report form and works out a maximum flight duty period.
' Leaving the flight-number box copies departure, destination and scheduled times from shared
' values after GetDeparture runs, then picks a duty type. Leaving the aircraft-type box reloads
' the registration list from a per-type file. GetMaxFDP walks back through daily logbook files to
' find the last worked duty, derives the rest time up to the current report, shows it in
' LHPrecedingRestlbl, and writes a limit from fixed tables into the MaxFDP field. RptDate.Text and
' GMTReportTime must parse as dates before GetMaxFDP runs.
Option Strict Off
Option Explicit On
Partial Public Class FlightReport
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The four shared values are copied right after GetDeparture runs with the typed code. An
    ''' empty box changes nothing.
    ''' </summary>
    Private Sub SFltNo_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SFltNo.LostFocus
        If SFltNo.Text <> "" Then
            GetDeparture(SFltNo.Text)
            SDep.Text = DepPort
            SDes.Text = DesPort
            SSTD.Text = STDTime
            SSTA.Text = STATime
            ' Standby and training codes map to fixed duty types, and Course, Sim and Taxi keep
            ' their own name. Matching uses the whole text, so any other entry, such as an
            ' ordinary flight number, gets DefaultDuty.
            Select Case SFltNo.Text
                Case "ESM"
                    SDty.Text = "StbyM"
                Case "LSM"
                    SDty.Text = "StbyM"
                Case "SBY"
                    SDty.Text = "StbyM"
                Case "ESA"
                    SDty.Text = "StbyA"
                Case "LSA"
                    SDty.Text = "StbyA"
                Case "ASBY"
                    SDty.Text = "StbyA"
                Case "Course"
                    SDty.Text = "Course"
                Case "Sim"
                    SDty.Text = "Sim"
                Case "Taxi"
                    SDty.Text = "Taxi"
                Case Else
                    SDty.Text = DefaultDuty
            End Select
        End If
    End Sub

	Private Sub SType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SType.LostFocus
		Dim String2 As String
		If SType.Text = "" Then Exit Sub
		
		' The list is cleared before the file is opened, so a type with no file leaves it empty
		' rather than showing the previous type's registrations.
		SReg.Items.Clear()
		
		' Only a missing file is ignored; other I/O errors go up to the caller.
		Try 
			Dim AircraftFile As System.IO.StreamReader = System.IO.File.OpenText(Path & "Aircraft\" & SType.Text & ".rla")
			String2 = AircraftFile.ReadLine
			' Each line is one registration. Reading stops at the first blank line, and also at
			' end of file, because ReadLine then returns Nothing, which VB compares equal to an
			' empty string.
			While String2 <> ""
				SReg.Items.Add(String2)
				String2 = AircraftFile.ReadLine
			End While
			AircraftFile.Close()
		Catch File1 As System.IO.FileNotFoundException
		End Try
	End Sub
	
    ''' <summary>
    ''' ReportTimeFDP must be a time of day only (date part 1 Jan 0001), because the bands below
    ''' compare it with times of day on that date.
    ''' </summary>
    Public Function GetMaxFDP(ByVal ReportTimeFDP As Date, ByVal NoofSectors As Integer) As String

        Dim PrecedingDuty As String = ""
        Dim PrecedingLength As System.TimeSpan
        Dim PrecedingEnd As Date
        Dim PrecedingReport As String
        PrecedingReport = ""
        Dim DayOffset As Integer
        DayOffset = -1

        ' Looks back from yesterday (offset -1) to offset -13 and stops at the first day whose
        ' logbook entry is a worked duty. A day with no file counts as Off.
        While DayOffset <> -14
            Dim FieldNo As Integer
            FieldNo = 1
            If System.IO.File.Exists(Replace(Path & "LogBook\" & Format(CDate(RptDate.Text).AddDays(DayOffset), "yy MM dd") & ".rld", "\", "/")) Then
                Try
                    ' The file name is the date as two-digit year, month and day separated by
                    ' spaces.
                    Dim DayFile As New System.IO.StreamReader(Path & "LogBook\" & Format(CDate(RptDate.Text).AddDays(DayOffset), "yy MM dd") & ".rld")
                    ' Fields 1 to 25 are cleared so that values from an earlier day cannot survive
                    ' into a shorter record.
                    Array.Clear(Stringy, 1, 25)
                    Try
                        ' Reads 24 comma-ended fields into Stringy(1) to Stringy(24). A leading
                        ' quote or hash, plus one more quote after it, is dropped, and any quote
                        ' or hash inside a field is skipped, so quoted text and #...# dates arrive
                        ' bare. If parsing fails part-way, the inner Catch keeps the fields
                        ' already stored.
                        While FieldNo <> 25
                            If DayFile.Peek = 34 Or DayFile.Peek = 35 Then
                                OneInteg = DayFile.Read
                            End If
                            If DayFile.Peek = 34 Then
                                OneInteg = DayFile.Read
                            End If
                            While DayFile.Peek <> 44
                                OneInteg = DayFile.Read
                                String1 = String1 & Chr(OneInteg)
                                If DayFile.Peek = 34 Or DayFile.Peek = 35 Then
                                    OneInteg = DayFile.Read
                                End If
                            End While

                            ' Consumes the comma itself so that the next field starts on its first
                            ' character.
                            OneInteg = DayFile.Read
                            Stringy(FieldNo) = String1
                            String1 = ""
                            FieldNo = FieldNo + 1
                        End While
                    Catch ex As Exception
                        String1 = ""
                    End Try
                    DayFile.Close()
                Catch ex As Exception
                    ' An unreadable file ends the function before MaxFDP is touched.
                    MessageBox.Show("Preceding Rest Error Code 6560.", "RosterLog - File Error")
                    Exit Function
                End Try

                ' Field 1 holds the duty length, and field 3 holds the report time or a status
                ' word.
                PrecedingDuty = Stringy(1)
                PrecedingReport = Stringy(3)
            Else
                PrecedingReport = "Off"
            End If

            ' These status words mean no duty was worked that day, so the search goes one day
            ' further back. Anything else, including a time, ends the search at this DayOffset.
            If PrecedingReport = "Off" Or PrecedingReport = "Leave" Or PrecedingReport = "Sick" Or PrecedingReport = "CDR" Or PrecedingReport = "LO" Or PrecedingReport = "DFOD" Or PrecedingReport = "DODR" Or PrecedingReport = "Previous" Or PrecedingReport = "History" Then
                DayOffset = DayOffset - 1
            Else
                Exit While
            End If
        End While

        ' If all 13 days were rest, an 8-hour duty reporting at 09:00 is assumed, dated 14 days
        ' back.
        If DayOffset = -14 Then
            PrecedingDuty = "08:00"
            PrecedingReport = "09:00"
        End If
        ' A Reserve day is treated as reporting at 08:00, with its length taken from field 1.
        If PrecedingReport = "Reserve" Then PrecedingReport = "08:00"
        Dim PrecedingDate, ReportDateTime As Date
        PrecedingDate = CDate(RptDate.Text).AddDays(DayOffset)
        PrecedingLength = New TimeSpan(Hour(CDate(PrecedingDuty)), Minute(CDate(PrecedingDuty)), 0)
        PrecedingEnd = CDate(PrecedingReport).Add(PrecedingLength)
        ' Example: a 20:00 report with a 06:30 duty gives PrecedingEnd at 02:30 on day 2 of the
        ' base date. Starting from a preceding date of day N, the two AddDays calls below turn
        ' this into day N+1 at 02:30.
        Dim PrecedingRestEnd As Date = New Date(Year(PrecedingDate), Month(PrecedingDate), Day(PrecedingDate), Hour(PrecedingEnd), Minute(PrecedingEnd), 0)
        ' Adding Day(PrecedingEnd) and then taking one away adds the extra day only when
        ' midnight was crossed.
        PrecedingRestEnd = PrecedingRestEnd.AddDays(Day(PrecedingEnd))
        PrecedingRestEnd = PrecedingRestEnd.AddDays(-1)
        ReportDateTime = New Date(Year(CDate(RptDate.Text)), Month(CDate(RptDate.Text)), Day(CDate(RptDate.Text)), Hour(GMTReportTime), Minute(GMTReportTime), 0)

        Dim AcclimatisationLength As Double

        ' Rest in hours runs from the end of that duty to today's report at GMTReportTime. For
        ' example, rest ending at 02:30 with a 06:00 report the next day gives 27.5.
        AcclimatisationLength = DateDiff(DateInterval.Minute, PrecedingRestEnd, ReportDateTime, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) / 60
        ' The label keeps one decimal, and the non-acclimatised branches below compare this
        ' rounded text. So 17.96 hours shows as 18.0 and falls in the 18 to 30 band.
        LHPrecedingRestlbl.Text = Format(AcclimatisationLength, "0.0")
        'Calculation to find AcclimatisationLength

        If LHAcclimatisedchk.Checked = True Then
            ' The report-time bands are before 06:00, before 08:00, before 13:00, before 18:00,
            ' before 22:00, and later. For example, a 07:00 report with 2 sectors gives 12:15.
            If ReportTimeFDP < #6:00# Then
                ' Zero sectors gives a zero limit. A sector count outside 0 to 6 matches no line,
                ' leaving MaxFDP with whatever it held before.
                If NoofSectors = 0 Then MaxFDP = #0:00#
                If NoofSectors = 1 Then MaxFDP = #11:00#
                If NoofSectors = 2 Then MaxFDP = #10:15#
                If NoofSectors = 3 Then MaxFDP = #9:30#
                If NoofSectors = 4 Then MaxFDP = #9:00#
                If NoofSectors = 5 Then MaxFDP = #9:00#
                If NoofSectors = 6 Then MaxFDP = #9:00#
            ElseIf ReportTimeFDP < #8:00# Then
                If NoofSectors = 0 Then MaxFDP = #0:00#
                If NoofSectors = 1 Then MaxFDP = #13:00#
                If NoofSectors = 2 Then MaxFDP = #12:15#
                If NoofSectors = 3 Then MaxFDP = #11:30#
                If NoofSectors = 4 Then MaxFDP = #10:45#
                If NoofSectors = 5 Then MaxFDP = #10:00#
                If NoofSectors = 6 Then MaxFDP = #9:30#
            ElseIf ReportTimeFDP < #13:00# Then
                If NoofSectors = 0 Then MaxFDP = #0:00#
                If NoofSectors = 1 Then MaxFDP = #14:00#
                If NoofSectors = 2 Then MaxFDP = #13:15#
                If NoofSectors = 3 Then MaxFDP = #12:30#
                If NoofSectors = 4 Then MaxFDP = #11:45#
                If NoofSectors = 5 Then MaxFDP = #11:00#
                If NoofSectors = 6 Then MaxFDP = #10:30#
            ElseIf ReportTimeFDP < #18:00# Then
                If NoofSectors = 0 Then MaxFDP = #0:00#
                If NoofSectors = 1 Then MaxFDP = #13:00#
                If NoofSectors = 2 Then MaxFDP = #12:15#
                If NoofSectors = 3 Then MaxFDP = #11:30#
                If NoofSectors = 4 Then MaxFDP = #10:45#
                If NoofSectors = 5 Then MaxFDP = #10:00#
                If NoofSectors = 6 Then MaxFDP = #9:30#
            ElseIf ReportTimeFDP < #22:00# Then
                If NoofSectors = 0 Then MaxFDP = #0:00#
                If NoofSectors = 1 Then MaxFDP = #12:00#
                If NoofSectors = 2 Then MaxFDP = #11:15#
                If NoofSectors = 3 Then MaxFDP = #10:30#
                If NoofSectors = 4 Then MaxFDP = #9:45#
                If NoofSectors = 5 Then MaxFDP = #9:00#
                If NoofSectors = 6 Then MaxFDP = #9:00#
            Else
                If NoofSectors = 0 Then MaxFDP = #0:00#
                If NoofSectors = 1 Then MaxFDP = #11:00#
                If NoofSectors = 2 Then MaxFDP = #10:15#
                If NoofSectors = 3 Then MaxFDP = #9:30#
                If NoofSectors = 4 Then MaxFDP = #9:00#
                If NoofSectors = 5 Then MaxFDP = #9:00#
                If NoofSectors = 6 Then MaxFDP = #9:00#
            End If
        ElseIf LHPrecedingRestlbl.Text < 18 Then
            If NoofSectors = 0 Then MaxFDP = #0:00#
            If NoofSectors = 1 Then MaxFDP = #13:00#
            If NoofSectors = 2 Then MaxFDP = #12:15#
            If NoofSectors = 3 Then MaxFDP = #11:30#
            If NoofSectors = 4 Then MaxFDP = #10:45#
            If NoofSectors = 5 Then MaxFDP = #10:00#
            If NoofSectors = 6 Then MaxFDP = #9:15#
        ElseIf LHPrecedingRestlbl.Text >= 18 And LHPrecedingRestlbl.Text <= 30 Then
            If NoofSectors = 0 Then MaxFDP = #0:00#
            If NoofSectors = 1 Then MaxFDP = #11:30#
            If NoofSectors = 2 Then MaxFDP = #11:00#
            If NoofSectors = 3 Then MaxFDP = #10:30#
            If NoofSectors = 4 Then MaxFDP = #9:45#
            If NoofSectors = 5 Then MaxFDP = #9:00#
            If NoofSectors = 6 Then MaxFDP = #9:00#
        ElseIf LHPrecedingRestlbl.Text > 30 Then
            If NoofSectors = 0 Then MaxFDP = #0:00#
            If NoofSectors = 1 Then MaxFDP = #13:00#
            If NoofSectors = 2 Then MaxFDP = #12:15#
            If NoofSectors = 3 Then MaxFDP = #11:30#
            If NoofSectors = 4 Then MaxFDP = #10:45#
            If NoofSectors = 5 Then MaxFDP = #10:00#
            If NoofSectors = 6 Then MaxFDP = #9:15#
        End If

    End Function
End Class
