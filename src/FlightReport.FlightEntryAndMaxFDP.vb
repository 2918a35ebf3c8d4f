Option Strict Off
Option Explicit On
Partial Public Class FlightReport
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When a flight number is entered, this fills route, times and duty type. Nothing is changed
    ''' when the box is left empty.
    ''' </summary>
    Private Sub SFltNo_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SFltNo.LostFocus
        If SFltNo.Text <> "" Then
            ' The four route fields are read straight after this call, so GetDeparture must leave
            ' DepPort, DesPort, STDTime and STATime set for this flight number.
            GetDeparture(SFltNo.Text)
            SDep.Text = DepPort
            SDes.Text = DesPort
            SSTD.Text = STDTime
            SSTA.Text = STATime
            ' Standby, course, simulator and taxi codes entered as the flight number set their own
            ' duty. Any other entry takes DefaultDuty.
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

	''' <summary>
	''' Loads the registrations for the chosen aircraft type from "Aircraft\&lt;type&gt;.rla", one
	''' per line.
	''' </summary>
	Private Sub SType_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SType.LostFocus
		Dim String2 As String
		If SType.Text = "" Then Exit Sub
		
		' Cleared before the file is opened, so a type with no file leaves an empty list rather
		' than the previous type's registrations.
		SReg.Items.Clear()
		
		Try 
			Dim FructiferousSm As System.IO.StreamReader = System.IO.File.OpenText(Path & "Aircraft\" & SType.Text & ".rla")
			String2 = FructiferousSm.ReadLine
			' Reading stops at the first blank line as well as at end of file, so lines after a
			' blank one are never listed.
			While String2 <> ""
				SReg.Items.Add(CObj(String2))
				String2 = FructiferousSm.ReadLine
			End While
			FructiferousSm.Close()
		Catch File1 As System.IO.FileNotFoundException
		End Try
	End Sub
	
    ''' <summary>
    ''' ReportTimeFDP must be a time of day only (date part 1 Jan 0001), because the bands below
    ''' compare it with tick counts measured from that date.
    ''' </summary>
    Public Function GetMaxFDP(ByVal ReportTimeFDP As Date, ByVal NoofSectors As Integer) As String

        Dim PrecedingDuty As String = ""
        Dim c As System.TimeSpan
        Dim d As Date
        Dim DutyPrECedingDuty As String
        DutyPrECedingDuty = ""
        Dim Loopy As Integer
        Loopy = -1

        ' Looks back from yesterday over at most 13 days for the last day that held a real duty.
        ' Days with no log file count as "Off".
        While Loopy <> -14
            Dim masterloop As Integer
            masterloop = 1
            If System.IO.File.Exists(Replace(Path & "LogBook\" & Format(CDate(RptDate.Text).AddDays(Loopy), "yy MM dd") & ".rld", "\", "/")) Then
                Try
                    Dim File2 As New System.IO.StreamReader(Path & "LogBook\" & Format(CDate(RptDate.Text).AddDays(Loopy), "yy MM dd") & ".rld")
                    Array.Clear(Stringy, 1, 25)
                    Try
                        While masterloop <> 25
                            ' Fields are split on commas (44). Quote (34) and hash (35) characters
                            ' are dropped, and up to 24 fields go into Stringy(1) to Stringy(24).
                            If File2.Peek = 34 Or File2.Peek = 35 Then
                                OneInteg = File2.Read
                            End If
                            If File2.Peek = 34 Then
                                OneInteg = File2.Read
                            End If
                            While File2.Peek <> 44
                                OneInteg = File2.Read
                                String1 = String1 & Chr(OneInteg)
                                If File2.Peek = 34 Or File2.Peek = 35 Then
                                    OneInteg = File2.Read
                                End If
                            End While

                            OneInteg = File2.Read
                            Stringy(masterloop) = String1
                            String1 = ""
                            masterloop = masterloop + 1
                        End While
                    Catch ex As Exception
                        String1 = ""
                    End Try
                    File2.Close()
                Catch ex As Exception
                    MessageBox.Show("Preceding Rest Error Code 6560.", "RosterLog - File Error")
                    Exit Function
                End Try

                ' Field 1 is the length of that day's duty and field 3 its start time, or a code
                ' word such as "Off".
                PrecedingDuty = Stringy(1)
                DutyPrECedingDuty = Stringy(3)
            Else
                DutyPrECedingDuty = "Off"
            End If

            ' Days off, leave, sickness and similar codes are skipped.
            If DutyPrECedingDuty = "Off" Or DutyPrECedingDuty = "Leave" Or DutyPrECedingDuty = "Sick" Or DutyPrECedingDuty = "CDR" Or DutyPrECedingDuty = "LO" Or DutyPrECedingDuty = "DFOD" Or DutyPrECedingDuty = "DODR" Or DutyPrECedingDuty = "Previous" Or DutyPrECedingDuty = "History" Then
                Loopy = Loopy - 1
            Else
                Exit While
            End If
        End While

        ' After 13 skipped days, a duty of 08:00 starting at 09:00 on day -14 is assumed, so rest
        ' is counted from 17:00 that day.
        If Loopy = -14 Then
            PrecedingDuty = "08:00"
            DutyPrECedingDuty = "09:00"
        End If
        ' A "Reserve" day is treated as starting at 08:00.
        If DutyPrECedingDuty = "Reserve" Then DutyPrECedingDuty = "08:00"
        Dim TempVar1, TempVar2 As Date
        TempVar1 = CDate(RptDate.Text).AddDays(Loopy)
        c = New TimeSpan(Hour(CDate(PrecedingDuty)), Minute(CDate(PrecedingDuty)), 0)
        ' Start plus length moves onto day 2 when the duty crosses midnight. For example, 20:00
        ' plus 06:00 gives 2 Jan 02:00.
        d = CDate(DutyPrECedingDuty).Add(c)
        Dim PrecedingRestEnd As Date = New Date(Year(TempVar1), Month(TempVar1), Day(TempVar1), Hour(d), Minute(d), 0)
        ' Adding Day(d) and then taking one away adds the extra day only when midnight was
        ' crossed.
        PrecedingRestEnd = PrecedingRestEnd.AddDays(Day(d))
        PrecedingRestEnd = PrecedingRestEnd.AddDays(-1)
        TempVar2 = New Date(Year(CDate(RptDate.Text)), Month(CDate(RptDate.Text)), Day(CDate(RptDate.Text)), Hour(GMTReportTime), Minute(GMTReportTime), 0)

        Dim AcclimatisationLength As Double

        ' This is the rest in hours from the end of that duty to today's GMT report time.
        AcclimatisationLength = DateDiff(DateInterval.Minute, PrecedingRestEnd, TempVar2, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) / 60
        LHPrecedingRestlbl.Text = Format(AcclimatisationLength, "0.0")
        'Calculation to find AcclimatisationLength

        If LHAcclimatisedchk.Checked = True Then
            ' 36,000,000,000 ticks make one hour. The report-time bands are before 06:00, before
            ' 08:00, before 13:00, before 18:00, before 22:00, and later. For example, a 07:00
            ' report with 2 sectors gives 441000000000 ticks, which is 12:15.
            If ReportTimeFDP < New Date(216000000000) Then
                ' Zero sectors gives 00:00. A count above 6 leaves MaxFDP as it was.
                If NoofSectors = 0 Then MaxFDP = New Date(0)
                If NoofSectors = 1 Then MaxFDP = New Date(396000000000)
                If NoofSectors = 2 Then MaxFDP = New Date(369000000000)
                If NoofSectors = 3 Then MaxFDP = New Date(342000000000)
                If NoofSectors = 4 Then MaxFDP = New Date(324000000000)
                If NoofSectors = 5 Then MaxFDP = New Date(324000000000)
                If NoofSectors = 6 Then MaxFDP = New Date(324000000000)
            ElseIf ReportTimeFDP < New Date(288000000000) Then
                If NoofSectors = 0 Then MaxFDP = New Date(0)
                If NoofSectors = 1 Then MaxFDP = New Date(468000000000)
                If NoofSectors = 2 Then MaxFDP = New Date(441000000000)
                If NoofSectors = 3 Then MaxFDP = New Date(414000000000)
                If NoofSectors = 4 Then MaxFDP = New Date(387000000000)
                If NoofSectors = 5 Then MaxFDP = New Date(360000000000)
                If NoofSectors = 6 Then MaxFDP = New Date(342000000000)
            ElseIf ReportTimeFDP < New Date(468000000000) Then
                If NoofSectors = 0 Then MaxFDP = New Date(0)
                If NoofSectors = 1 Then MaxFDP = New Date(504000000000)
                If NoofSectors = 2 Then MaxFDP = New Date(477000000000)
                If NoofSectors = 3 Then MaxFDP = New Date(450000000000)
                If NoofSectors = 4 Then MaxFDP = New Date(423000000000)
                If NoofSectors = 5 Then MaxFDP = New Date(396000000000)
                If NoofSectors = 6 Then MaxFDP = New Date(378000000000)
            ElseIf ReportTimeFDP < New Date(648000000000) Then
                If NoofSectors = 0 Then MaxFDP = New Date(0)
                If NoofSectors = 1 Then MaxFDP = New Date(468000000000)
                If NoofSectors = 2 Then MaxFDP = New Date(441000000000)
                If NoofSectors = 3 Then MaxFDP = New Date(414000000000)
                If NoofSectors = 4 Then MaxFDP = New Date(387000000000)
                If NoofSectors = 5 Then MaxFDP = New Date(360000000000)
                If NoofSectors = 6 Then MaxFDP = New Date(342000000000)
            ElseIf ReportTimeFDP < New Date(792000000000) Then
                If NoofSectors = 0 Then MaxFDP = New Date(0)
                If NoofSectors = 1 Then MaxFDP = New Date(432000000000)
                If NoofSectors = 2 Then MaxFDP = New Date(405000000000)
                If NoofSectors = 3 Then MaxFDP = New Date(378000000000)
                If NoofSectors = 4 Then MaxFDP = New Date(351000000000)
                If NoofSectors = 5 Then MaxFDP = New Date(324000000000)
                If NoofSectors = 6 Then MaxFDP = New Date(324000000000)
            Else
                If NoofSectors = 0 Then MaxFDP = New Date(0)
                If NoofSectors = 1 Then MaxFDP = New Date(396000000000)
                If NoofSectors = 2 Then MaxFDP = New Date(369000000000)
                If NoofSectors = 3 Then MaxFDP = New Date(342000000000)
                If NoofSectors = 4 Then MaxFDP = New Date(324000000000)
                If NoofSectors = 5 Then MaxFDP = New Date(324000000000)
                If NoofSectors = 6 Then MaxFDP = New Date(324000000000)
            End If
        ElseIf LHPrecedingRestlbl.Text < 18 Then
            If NoofSectors = 0 Then MaxFDP = New Date(0)
            If NoofSectors = 1 Then MaxFDP = New Date(468000000000)
            If NoofSectors = 2 Then MaxFDP = New Date(441000000000)
            If NoofSectors = 3 Then MaxFDP = New Date(414000000000)
            If NoofSectors = 4 Then MaxFDP = New Date(387000000000)
            If NoofSectors = 5 Then MaxFDP = New Date(360000000000)
            If NoofSectors = 6 Then MaxFDP = New Date(333000000000)
        ElseIf LHPrecedingRestlbl.Text >= 18 And LHPrecedingRestlbl.Text <= 30 Then
            If NoofSectors = 0 Then MaxFDP = New Date(0)
            If NoofSectors = 1 Then MaxFDP = New Date(414000000000)
            If NoofSectors = 2 Then MaxFDP = New Date(396000000000)
            If NoofSectors = 3 Then MaxFDP = New Date(378000000000)
            If NoofSectors = 4 Then MaxFDP = New Date(351000000000)
            If NoofSectors = 5 Then MaxFDP = New Date(324000000000)
            If NoofSectors = 6 Then MaxFDP = New Date(324000000000)
        ElseIf LHPrecedingRestlbl.Text > 30 Then
            If NoofSectors = 0 Then MaxFDP = New Date(0)
            If NoofSectors = 1 Then MaxFDP = New Date(468000000000)
            If NoofSectors = 2 Then MaxFDP = New Date(441000000000)
            If NoofSectors = 3 Then MaxFDP = New Date(414000000000)
            If NoofSectors = 4 Then MaxFDP = New Date(387000000000)
            If NoofSectors = 5 Then MaxFDP = New Date(360000000000)
            If NoofSectors = 6 Then MaxFDP = New Date(333000000000)
        End If

    End Function
End Class
