' Works out one day's duty record for a flight-crew logbook form from the day's sector fields,
' airport and allowance files and the neighbouring days' logbook files, then fills the report
' boxes, colours the warnings and saves the day. Non-working days clear the sector data, and
' layover days look back through earlier day files for the station. Working days run from sector
' times through report time, maximum and actual FDP, duty today and rest to the next report, on to
' allowances and time free of duty. All file reads share the Stringy array, so fields must be
' copied out before the next read. Failures jump to the end labels and skip the save.
Partial Public Class FlightReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads RptDate.Text as the day being calculated and the Sec1–Sec6 fields as its sectors. It
    ''' leaves its results in form controls and in form-level fields such as MaxFDP, GMTReport,
    ''' GMTOffDuty and the colour markers, and never assigns a return value. Every exit through
    ''' NoDuty or slightadjustment leaves the progress bar showing and SaveMarker unchanged; only a
    ''' run that reaches the end hides the bar and resets SaveMarker.
    ''' </summary>
    Private Function Calc() As String
        ' The bar steps by 5 six times on the working path and three times on the non-working
        ' path. A ProgressBar throws if Value goes past its Maximum, so the starting value plus
        ' these steps must fit within it.
        ProgBar1.Value = ProgBar1.Value + 5
        ProgBar1.Visible = True
        ProgBar1.BringToFront()
        Dim RptDateLocal As DateTime
        Dim PreviousExists As Boolean
        Dim RptLocalBST As DateTime
        ' Daylight saving is decided by the machine's own time zone, not by either airport's zone.
        Dim CurrentZone As TimeZone = TimeZone.CurrentTimeZone
        Dim j As Integer
        RptDateLocal = CDate(RptDate.Text)
        ' ToLocalTime treats the parsed report date as UTC and shifts it by the machine's offset
        ' before the daylight-saving test, so a date at midnight is tested at a shifted time on
        ' that day or a neighbouring one.
        RptLocalBST = CurrentZone.ToLocalTime(RptDateLocal)
        If CurrentZone.IsDaylightSavingTime(RptLocalBST) = False Then
            ' GMTBST ends up as either a zero time or 01:00, and later code reads only
            ' Hour(GMTBST), so it adds 0 or 1 hour when GMT times are turned into local ones.
            ' Example: a date inside daylight saving gives 01:00, so a 05:30 GMT report reads as
            ' 06:30.
            GMTBST = Nothing
        Else
            GMTBST = #1:00:00 AM#
        End If
        'allowances
        If CDate(RptDate.Text) > ProStartDate2 Then
            ' Chooses which set of pay rates and overtime values is in force for the report date;
            ' the X fields hold the chosen set. The tests run in order with strict greater-than:
            ' set 2 wins whenever the date is after ProStartDate2, set 3 applies only to dates
            ' after ProStartDate3 but not after ProStartDate2, and a report falling on a start
            ' date itself still gets the earlier set.
            MonthlyOTimeXtxt = MonthlyOTime2txt
            MCAXRate = MCA2Rate
            MCBXRate = MCB2Rate
            MFAXRate = MFA2Rate
            MFBXRate = MFB2Rate
            AnnualOTimeXtxt = AnnualOTime2txt
            ACAXRate = ACA2Rate
            ACBXRate = ACB2Rate
            AFAXRate = AFA2Rate
            AFBXRate = AFB2Rate
        ElseIf CDate(RptDate.Text) > ProStartDate3 Then
            MonthlyOTimeXtxt = MonthlyOTime3txt
            MCAXRate = MCA3Rate
            MCBXRate = MCB3Rate
            MFAXRate = MFA3Rate
            MFBXRate = MFB3Rate
            AnnualOTimeXtxt = AnnualOTime3txt
            ACAXRate = ACA3Rate
            ACBXRate = ACB3Rate
            AFAXRate = AFA3Rate
            AFBXRate = AFB3Rate
        Else
            MonthlyOTimeXtxt = MonthlyOTimetxt
            MCAXRate = MCARate
            MCBXRate = MCBRate
            MFAXRate = MFARate
            MFBXRate = MFBRate
            AnnualOTimeXtxt = AnnualOTimetxt
            ACAXRate = ACARate
            ACBXRate = ACBRate
            AFAXRate = AFARate
            AFBXRate = AFBRate
        End If
        ' Restores the normal colours and hides every warning flag before any check runs, so
        ' warnings from the previous run do not linger. Each check below only ever turns its own
        ' warning on, so this reset is the only place they are turned off.
        RosOffDuty.ForeColor = Color.Blue
        RosOffDutylbl.ForeColor = Color.Blue
        RosTFoD.ForeColor = Color.Blue
        RosTFoDlbl.ForeColor = Color.Blue
        ActTFoD.ForeColor = Color.Blue
        ActTFodlbl.ForeColor = Color.Blue
        Duty28lbl.ForeColor = Color.Navy
        Duty14lbl.ForeColor = Color.Navy
        Duty7lbl.ForeColor = Color.Navy
        DutyTodaylbl.ForeColor = Color.Blue
        Fly28lbl.ForeColor = Color.Navy

        FltRptWarn.Visible = False

        CommWarn.Visible = False
        OtherDetailsWarn.Visible = False
        NotesWarn.Visible = False
        TFoDWarn.Visible = False
        BWWarn.Visible = False

        ' Maps the combo's text to the short duty code that is saved as field 3 of the day record
        ' and read back when other days are calculated. An empty combo counts as a day off. Any
        ' text not listed, such as a typed entry, makes the day a working day and rewrites the
        ' combo to "Work".
        Select Case DaysDutycmbo.Text
            Case "Day Off"
                DaysDuty = "Off"
            Case "Leave"
                DaysDuty = "Leave"
            Case "Sick"
                DaysDuty = "Sick"
            Case "CDR"
                DaysDuty = "CDR"
            Case "History"
                DaysDuty = "History"
            Case "Reserve"
                DaysDuty = "Reserve"
            Case "Lay Over"
                DaysDuty = "LO"
            Case "Previous Duty"
                DaysDuty = "Previous"
            Case "Day Free Of Duty (DFOD)"
                DaysDuty = "DFOD"
            Case "Day Off Down Route (DODR)"
                DaysDuty = "DODR"
            Case ""
                DaysDuty = "Off"
            Case Else
                DaysDutycmbo.Text = "Work"
                DaysDuty = "Work"
        End Select

        ' BlankDay set to 1 overrides whatever the combo says.
        If BlankDay = 1 Then
            DaysDuty = "Off"
        End If

        ' Only non-working days whose first flight number is not "Private" take this branch; a
        ' non-working day with a Private first sector falls through to the working branch with its
        ' sectors intact. Everything a working day would display or save is cleared here, so the
        ' saved record holds little more than the duty code.
        If DaysDuty <> "Work" And Sec1FltNo <> "Private" Then
            Sec1FltNo = ""
            Sec2FltNo = ""
            Sec3FltNo = ""
            Sec4FltNo = ""
            Sec5FltNo = ""
            Sec6FltNo = ""
            Sec1Dty = ""
            Sec2Dty = ""
            Sec3Dty = ""
            Sec4Dty = ""
            Sec5Dty = ""
            Sec6Dty = ""
            Sec1Dep = ""
            Sec2Dep = ""
            Sec3Dep = ""
            Sec4Dep = ""
            Sec5Dep = ""
            Sec6Dep = ""
            Sec1Des = ""
            Sec2Des = ""
            Sec3Des = ""
            Sec4Des = ""
            Sec5Des = ""
            Sec6Des = ""
            Sec1STD = ""
            Sec2STD = ""
            Sec3STD = ""
            Sec4STD = ""
            Sec5STD = ""
            Sec6STD = ""
            Sec1STA = ""
            Sec2STA = ""
            Sec3STA = ""
            Sec4STA = ""
            Sec5STA = ""
            Sec6STA = ""
            Sec1ATD = ""
            Sec2ATD = ""
            Sec3ATD = ""
            Sec4ATD = ""
            Sec5ATD = ""
            Sec6ATD = ""
            Sec1ATA = ""
            Sec2ATA = ""
            Sec3ATA = ""
            Sec4ATA = ""
            Sec5ATA = ""
            Sec6ATA = ""
            Sec1Type = ""
            Sec2Type = ""
            Sec3Type = ""
            Sec4Type = ""
            Sec5Type = ""
            Sec6Type = ""
            Sec1Reg = ""
            Sec2Reg = ""
            Sec3Reg = ""
            Sec4Reg = ""
            Sec5Reg = ""
            Sec6Reg = ""
            Sec1Crew = ""
            Sec2Crew = ""
            Sec3Crew = ""
            Sec4Crew = ""
            Sec5Crew = ""
            Sec6Crew = ""
            Sec1FltTime = ""
            Sec2FltTime = ""
            Sec3FltTime = ""
            Sec4FltTime = ""
            Sec5FltTime = ""
            Sec6FltTime = ""
            ' RptTime carries the duty code instead of a report time. It is written as field 3 of
            ' the record, and that field is what the layover walk, the next-day check and the
            ' days-off scan read back from other days.
            RptTime.Text = DaysDuty
            MFDP.Text = ""
            AFDP.Text = ""
            ODty.Text = ""
            NextAv.Text = ""
            NextAc.Text = ""
            Duty28.Text = ""
            Duty14.Text = ""
            Duty7.Text = ""
            Fly28.Text = ""
            OnDutyDate1.Text = ""
            OnDutyTime1.Text = ""
            OffDutyDate1.Text = ""
            OffDutyTime1.Text = ""
            NoHours1.Text = ""
            RateValue1.Text = ""
            Value1.Text = ""
            NonTax681.Text = ""
            Taxable321.Text = ""
            OnDutyDate2.Text = ""
            OnDutyTime2.Text = ""
            OffDutyDate2.Text = ""
            OffDutyTime2.Text = ""
            NoHours2.Text = ""
            RateValue2.Text = ""
            Value2.Text = ""
            NonTax682.Text = ""
            Taxable322.Text = ""
            DaysOff.Text = ""
            LatestOffDuty.Text = ""
            RosOffDuty.Text = ""
            MinTFoD.Text = ""
            RosTFoD.Text = ""
            MinTFoDA.Text = ""
            ActTFoD.Text = ""
            TFoDPayment.Text = ""
            ActOffDuty.Text = ""
            MidnightPay.Text = ""
            Commentstxt.Text = ""
            ChangeReport.Text = ""
            ChangeOffD.Text = ""
            StbyMCall.Text = ""
            ' These flags are held as the text "FALSE" because the save writes them between '#'
            ' marks as literal words.
            Autoland1 = "FALSE"
            Autoland2 = "FALSE"
            Autoland3 = "FALSE"
            Autoland4 = "FALSE"
            Autoland5 = "FALSE"
            Autoland6 = "FALSE"
            Split1 = "FALSE"
            Split2 = "FALSE"
            Split3 = "FALSE"
            Split4 = "FALSE"
            Split5 = "FALSE"
            Sec1Night = ""
            Sec2Night = ""
            Sec3Night = ""
            Sec4Night = ""
            Sec5Night = ""
            Sec6Night = ""

            ' A History day keeps the duty and flying values last held in Duty2day and Fly2day,
            ' which the working path takes from the next day's record. Every other non-working day
            ' counts zero duty and zero flying.
            If DaysDuty = "History" Then
                DutyToday.Text = Duty2day
                FlyToday.Text = Fly2day
            Else
                DutyToday.Text = "00:00"
                FlyToday.Text = "00:00"
            End If

            ' Runs once DutyToday and FlyToday hold this day's values.
            GetRollingTotals()

            If DaysDuty = "LO" Or DaysDuty = "DFOD" Then
                Dim LayOver1 As String = ""
                Dim LayOver2 As String = ""
                Dim LayOver3 As String = ""
                Dim LayOver4 As String = ""
                Dim LayOver5 As String = ""
                Dim LayOver6 As String = ""
                Dim DayCounter As Single
                Dim OtherDayFileName As String
                Dim inFile19 As System.IO.StreamReader
                Dim inFile20 As System.IO.StreamReader
                ' DayCounter is a Single used only as a whole-day offset; -1 means the day before
                ' the report date.
                DayCounter = -1
                ' Walks back a day at a time from the day before, skipping missing files, until a
                ' record's field 3 is not "LO", over at most 27 days. A DFOD day skips this walk.
                Do While DaysDuty = "LO" And DayCounter > -28

                    ' Day files are named by the date as two-digit year, month and day separated
                    ' by spaces, and sit under a path relative to the process's current directory.
                    OtherDayFileName = Format(CDate(RptDate.Text).AddDays(DayCounter), "yy MM dd")

                    ' The existence test uses forward slashes while the open uses backslashes and
                    ' a different letter case. Windows accepts both forms, so both name the same
                    ' file. A missing day is skipped and the walk moves one day further back.
                    If System.IO.File.Exists(Replace("My Documents\RosterLog\LogBook\" & OtherDayFileName & ".rld", "\", "/")) = True Then
                        ' j is the 1-based index of the field the reader fills next.
                        j = 1
                        Try
                            inFile19 = New System.IO.StreamReader("My Documents\RosterLog\Logbook\" & OtherDayFileName & ".rld")
                            ' Clears indexes 1 to 28 so that any field the reader does not reach
                            ' is Nothing, rather than a value left over from an earlier file;
                            ' index 0 is not touched.
                            Array.Clear(Stringy, 1, 28)
                            Try
                                ' The records are comma-separated, with fields wrapped in '"' (34)
                                ' or '#' (35), and those characters are dropped. Each field runs
                                ' to the next comma (44), so a field cannot contain a comma.
                                ' Stringy is 1-based, and "j <> 28" loads fields 1–27.
                                Do While j <> 28
                                    If inFile19.Peek = 34 Or inFile19.Peek = 35 Then
                                        OneInteg = inFile19.Read
                                    End If
                                    ' A second '"' straight after the first is also dropped, so an
                                    ' empty quoted field (two quotes, then a comma) reads as an
                                    ' empty string.
                                    If inFile19.Peek = 34 Then
                                        OneInteg = inFile19.Read
                                    End If
                                    ' Copies characters up to the next comma and drops any '"' or
                                    ' '#' that follows a copied character, which removes the
                                    ' closing delimiter. Example: #TRUE#, yields TRUE.
                                    Do While inFile19.Peek <> 44
                                        OneInteg = inFile19.Read
                                        String1 = String1 & Chr(OneInteg)
                                        If inFile19.Peek = 34 Or inFile19.Peek = 35 Then
                                            OneInteg = inFile19.Read
                                        End If
                                    Loop
                                    ' Consumes the comma so that the next pass starts at the
                                    ' following field's opening delimiter.
                                    OneInteg = inFile19.Read
                                    Stringy(j) = String1
                                    String1 = ""
                                    j = j + 1
                                Loop
                            Catch ex1 As Exception
                                ' A read failure part-way ends the loop. Fields already stored
                                ' stay, later ones stay cleared, and String1 is emptied so the
                                ' partial text does not leak into the next read.
                                String1 = ""
                            End Try
                            inFile19.Close()
                        Catch ex1 As Exception
                            ' Failing to open, read or close the file aborts the whole
                            ' calculation, skipping both the display and the save.
                            MessageBox.Show("Unable to locate the LO file for " & Format(CDate(RptDate.Text).AddDays(DayCounter), "dd MMM yy"), "Pocket RosterLog File Error")
                            GoTo NoDuty
                        End Try

                        ' The odd fields 17 to 27 are the six sector destinations. They are taken
                        ' fresh from each day that is read, so the values left at the end come
                        ' from the day that stopped the walk or, after 27 days, from the last file
                        ' read.
                        DaysDuty = Stringy(3)
                        LayOver1 = Stringy(17)
                        LayOver2 = Stringy(19)
                        LayOver3 = Stringy(21)
                        LayOver4 = Stringy(23)
                        LayOver5 = Stringy(25)
                        LayOver6 = Stringy(27)
                        ' Moving the counter in both branches keeps the 27-day bound even when no
                        ' files exist at all.
                        DayCounter = DayCounter - 1
                    Else
                        DayCounter = DayCounter - 1
                    End If
                Loop

                ' The layover station is the last non-empty of the sector destination fields from
                ' the day that was found, or none.
                If LayOver6 = "" Then
                    If LayOver5 = "" Then
                        If LayOver4 = "" Then
                            If LayOver3 = "" Then
                                If LayOver2 = "" Then
                                    If LayOver1 = "" Then
                                        LayOverHere = ""
                                    Else
                                        LayOverHere = LayOver1
                                    End If
                                Else
                                    LayOverHere = LayOver2
                                End If
                            Else
                                LayOverHere = LayOver3
                            End If
                        Else
                            LayOverHere = LayOver4
                        End If
                    Else
                        LayOverHere = LayOver5
                    End If
                Else
                    LayOverHere = LayOver6
                End If

                ' The next day's record decides DaysDuty for the allowance lookup that follows.
                OtherDayFileName = Format(CDate(RptDate.Text).AddDays(1), "yy MM dd")

                ' A missing next-day file is not an error. The inner catch's filter lets
                ' FileNotFoundException pass to the outer catch, which ignores it and keeps
                ' DaysDuty as the walk left it. Other open failures, including a missing folder,
                ' show the message and abort.
                Try
                    j = 1
                    Try
                        inFile20 = New System.IO.StreamReader("My Documents\RosterLog\Logbook\" & OtherDayFileName & ".rld")
                        Array.Clear(Stringy, 1, 28)
                        Try
                            ' Here j stops at 27, so only fields 1 to 26 load; field 3 is all this
                            ' read needs.
                            Do While j <> 27
                                If inFile20.Peek = 34 Or inFile20.Peek = 35 Then
                                    OneInteg = inFile20.Read
                                End If
                                If inFile20.Peek = 34 Then
                                    OneInteg = inFile20.Read
                                End If
                                Do While inFile20.Peek <> 44
                                    OneInteg = inFile20.Read
                                    String1 = String1 & Chr(OneInteg)
                                    If inFile20.Peek = 34 Or inFile20.Peek = 35 Then
                                        OneInteg = inFile20.Read
                                    End If
                                Loop
                                OneInteg = inFile20.Read
                                Stringy(j) = String1
                                String1 = ""
                                j = j + 1
                            Loop
                        Catch ex1 As Exception
                            String1 = ""
                        End Try
                        inFile20.Close()
                    Catch ex1 As Exception When Not TypeOf ex1 Is System.IO.FileNotFoundException
                        MessageBox.Show("Unable to locate the LO file for " & Format(CDate(RptDate.Text).AddDays(1), "dd MMM yy"), "Pocket RosterLog File Error")
                        GoTo NoDuty
                    End Try

                    ' DaysDuty becomes the next day's field 3: its report time when that day is a
                    ' working day, or its duty code otherwise.
                    DaysDuty = Stringy(3)
                Catch ex1 As System.IO.FileNotFoundException
                    'do nothing
                End Try

                ' CDate tells a report time apart from a duty code, but every outcome calls
                ' GetLayOverAllowances in the same way; a value that parses is also kept in Blah.
                Try
                    Blah = CDate(DaysDuty)
                    GetLayOverAllowances()
                Catch ex As Exception
                    If DaysDuty = "LO" Then
                        GetLayOverAllowances()
                    Else
                        GetLayOverAllowances()
                    End If
                End Try

            Else 'not lay over

                ' Other non-working days clear the allowance and expense boxes, so nothing
                ' claimable is saved with them.
                AptStby.Checked = False
                NonTaxPaid1.Checked = False
                NonTaxPaid2.Checked = False
                Taxable1.Checked = False
                Taxable2.Checked = False
                chbxOtherExpenses.Checked = False
                txtOtherExpenses.Text = ""

            End If

            ' Panels 1, 3, 4, 5 and 7 hold sectors 1 to 5. They are hidden after the display call
            ' so that a non-working day shows no sector boxes.
            DisplayFlightReport()

            Panel1.Visible = False
            Panel3.Visible = False
            Panel4.Visible = False
            Panel5.Visible = False
            Panel7.Visible = False

        Else                  'if working

            ' Several of these are set only on some of the paths below, so they keep the language
            ' defaults of zero or midnight when a path skips them. DifferentRegion in particular
            ' stays 0 unless the two airports' region codes differ.
            Dim LH2NDAcclimatisedPeriod As DateTime
            Dim DifferentRegion As Integer
            Dim RateApplicable1 As Single
            Dim RateApplicable2 As Single
            Dim SecondDay As Integer
            Dim inFile3 As System.IO.StreamReader
            Dim inFile7 As System.IO.StreamReader

            ' A working day with no first flight number cannot be calculated, so the run leaves
            ' without saving.
            If Sec1FltNo = "" Then
                GoTo NoDuty
            End If

            ' Once an actual arrival exists, the actual departure and arrival replace the
            ' scheduled pair, so sector times follow what was flown. STD, STA and Dty are shared
            ' fields overwritten for each sector, so after the sector blocks they hold the last
            ' sector processed.
            If Sec1ATA = "" Then '(Not actual)
                STD = CDate(Sec1STD)
                STA = CDate(Sec1STA)
            Else
                STD = CDate(Sec1ATD)
                STA = CDate(Sec1ATA)
            End If
            Dty = Sec1Dty
            SectorLength = GetFlightTime(STD, STA, Dty)
            ' Sec1FltTime keeps the sector length as short-time text. The FDP count, the
            ' long-sector checks and the night check later parse it back with CDate.
            Sec1FltTime = Format(SectorLength, "t")

            '.....................Sector 1:
            Panel1.Visible = True
            '.............................Sector 2
            If Sec2FltNo = "" Then
                Panel3.Visible = False
            Else

                If Sec2ATA = "" Then '(Not actual)
                    ' The arrival label shows the arrival time followed by that pair's sector
                    ' length. The scheduled label is written when there is no actual arrival and
                    ' the actual label otherwise; the label not written keeps its earlier text.
                    S2SArrlbl.Text = Sec2STA + "   " + Format(GetFlightTime(CDate(Sec2STD), CDate(Sec2STA), Sec2Dty), "t")
                    STD = CDate(Sec2STD)
                    STA = CDate(Sec2STA)
                Else
                    S2AArrlbl.Text = Sec2ATA + "   " + Format(GetFlightTime(CDate(Sec2ATD), CDate(Sec2ATA), Sec2Dty), "t")
                    STD = CDate(Sec2ATD)
                    STA = CDate(Sec2ATA)
                End If
                Dty = Sec2Dty
                SectorLength = GetFlightTime(STD, STA, Dty)
                Sec2FltTime = Format(SectorLength, "t")

                ' GetTurnRoundTimes sets MinTRDec and MaxTRDec, in decimal hours, for this
                ' sector's aircraft type. The gap is tested on scheduled times even when actual
                ' times exist. A gap shorter than the minimum turns both labels dark orange, and
                ' one longer than the maximum turns them green. Example: a 10:00 arrival with a
                ' 0.75 minimum gives 10:45, so a 10:30 departure shows orange.
                GetTurnRoundTimes(Sec2Type)
                If CDate(Sec1STA).AddHours(MinTRDec) > CDate(Sec2STD) Then
                    S1SArrlbl.ForeColor = Color.DarkOrange
                    S2SDeplbl.ForeColor = Color.DarkOrange
                Else
                    If CDate(Sec1STA).AddHours(MaxTRDec) < CDate(Sec2STD) Then
                        S1SArrlbl.ForeColor = Color.Green
                        S2SDeplbl.ForeColor = Color.Green
                    Else
                        S1SArrlbl.ForeColor = Color.Black
                        S2SDeplbl.ForeColor = Color.Black
                    End If
                End If
                Panel3.Visible = True
            End If
            '.........................Sector 3

            If Sec3FltNo = "" Then
                Panel4.Visible = False
            Else

                If Sec3ATA = "" Then 'if flight has not flown
                    S3SArrlbl.Text = Sec3STA + "   " + Format(GetFlightTime(CDate(Sec3STD), CDate(Sec3STA), Sec3Dty), "t")
                    STD = CDate(Sec3STD)
                    STA = CDate(Sec3STA)
                Else
                    S3AArrlbl.Text = Sec3ATA + "   " + Format(GetFlightTime(CDate(Sec3ATD), CDate(Sec3ATA), Sec3Dty), "t")
                    STD = CDate(Sec3ATD)
                    STA = CDate(Sec3ATA)
                End If
                Dty = Sec3Dty
                SectorLength = GetFlightTime(STD, STA, Dty)
                Sec3FltTime = Format(SectorLength, "t")

                ' The turn-round test between sectors 2 and 3 follows the same rule, as do the
                ' later pairs.
                GetTurnRoundTimes(Sec3Type)
                If CDate(Sec2STA).AddHours(MinTRDec) > CDate(Sec3STD) Then
                    S2SArrlbl.ForeColor = Color.DarkOrange
                    S3SDeplbl.ForeColor = Color.DarkOrange
                Else

                    If CDate(Sec2STA).AddHours(MaxTRDec) < CDate(Sec3STD) Then
                        S2SArrlbl.ForeColor = Color.Green
                        S3SDeplbl.ForeColor = Color.Green
                    Else
                        S2SArrlbl.ForeColor = Color.Black
                        S3SDeplbl.ForeColor = Color.Black
                    End If

                End If
                Panel4.Visible = True
            End If
            '.........................Sector 4

            If Sec4FltNo = "" Then
                Panel5.Visible = False
            Else
                If Sec4ATA = "" Then
                    S4SArrlbl.Text = Sec4STA + "   " + Format(GetFlightTime(CDate(Sec4STD), CDate(Sec4STA), Sec4Dty), "t")
                    STD = CDate(Sec4STD)
                    STA = CDate(Sec4STA)
                Else
                    S4AArrlbl.Text = Sec4ATA + "   " + Format(GetFlightTime(CDate(Sec4ATD), CDate(Sec4ATA), Sec4Dty), "t")
                    STD = CDate(Sec4ATD)
                    STA = CDate(Sec4ATA)
                End If
                Dty = Sec4Dty
                SectorLength = GetFlightTime(STD, STA, Dty)
                Sec4FltTime = Format(SectorLength, "t")

                GetTurnRoundTimes(Sec4Type)

                If CDate(Sec3STA).AddHours(MinTRDec) > CDate(Sec4STD) Then
                    S3SArrlbl.ForeColor = Color.DarkOrange
                    S4SDeplbl.ForeColor = Color.DarkOrange
                Else

                    If CDate(Sec3STA).AddHours(MaxTRDec) < CDate(Sec4STD) Then
                        S3SArrlbl.ForeColor = Color.Green
                        S4SDeplbl.ForeColor = Color.Green
                    Else
                        S3SArrlbl.ForeColor = Color.Black
                        S4SDeplbl.ForeColor = Color.Black
                    End If
                End If

                Panel5.Visible = True
            End If
            '......................Sector 5
            If Sec5FltNo = "" Then
                Panel7.Visible = False
            Else
                If Sec5ATA = "" Then
                    S5SArrlbl.Text = Sec5STA + "   " + Format(GetFlightTime(CDate(Sec5STD), CDate(Sec5STA), Sec5Dty), "t")
                    STD = CDate(Sec5STD)
                    STA = CDate(Sec5STA)
                Else
                    S5AArrlbl.Text = Sec5ATA + "   " + Format(GetFlightTime(CDate(Sec5ATD), CDate(Sec5ATA), Sec5Dty), "t")
                    STD = CDate(Sec5ATD)
                    STA = CDate(Sec5ATA)
                End If
                Dty = Sec5Dty
                SectorLength = GetFlightTime(STD, STA, Dty)
                Sec5FltTime = Format(SectorLength, "t")

                GetTurnRoundTimes(Sec5Type)
                If CDate(Sec4STA).AddHours(MinTRDec) > CDate(Sec5STD) Then
                    S4SArrlbl.ForeColor = Color.DarkOrange
                    S5SDeplbl.ForeColor = Color.DarkOrange
                Else

                    If CDate(Sec4STA).AddHours(MaxTRDec) < CDate(Sec5STD) Then
                        S4SArrlbl.ForeColor = Color.Green
                        S5SDeplbl.ForeColor = Color.Green
                    Else
                        S4SArrlbl.ForeColor = Color.Black
                        S5SDeplbl.ForeColor = Color.Black
                    End If
                End If
                Panel7.Visible = True
            End If
            '..................Sector 6

            If Sec6FltNo = "" Then
            Else
                ' Sector 6 has no panel toggled here, but its length and turn-round colours are
                ' still worked out.
                If Sec6ATA = "" Then
                    S6SArrlbl.Text = Sec6STA + "   " + Format(GetFlightTime(CDate(Sec6STD), CDate(Sec6STA), Sec6Dty), "t")
                    STD = CDate(Sec6STD)
                    STA = CDate(Sec6STA)
                Else
                    S6AArrlbl.Text = Sec6ATA + "   " + Format(GetFlightTime(CDate(Sec6ATD), CDate(Sec6ATA), Sec6Dty), "t")
                    STD = CDate(Sec6ATD)
                    STA = CDate(Sec6ATA)
                End If
                Dty = Sec6Dty
                SectorLength = GetFlightTime(STD, STA, Dty)
                Sec6FltTime = Format(SectorLength, "t")

                GetTurnRoundTimes(Sec6Type)
                If CDate(Sec5STA).AddHours(MinTRDec) > CDate(Sec6STD) Then
                    S5SArrlbl.ForeColor = Color.DarkOrange
                    S6SDeplbl.ForeColor = Color.DarkOrange
                Else

                    If CDate(Sec5STA).AddHours(MaxTRDec) < CDate(Sec6STD) Then
                        S5SArrlbl.ForeColor = Color.Green
                        S6SDeplbl.ForeColor = Color.Green
                    Else
                        S5SArrlbl.ForeColor = Color.Black
                        S6SDeplbl.ForeColor = Color.Black
                    End If
                End If

            End If

            'determine the first working sector
            Dim LHSectorDeparture As String
            ' The first sector that is neither empty nor "Private" anchors the report. Its
            ' departure airport, duty type and scheduled departure set the report time, while the
            ' following sector's duty type and departure feed the second-report check. Sector 6
            ' has no following sector, so it is paired with itself.
            Dim LHSectorType As String
            Dim LHSectorDeptime As String
            Dim SecondType As String
            Dim SecondDepTime As String
            If Sec1FltNo <> "Private" And Sec1FltNo <> "" Then
                LHSectorDeparture = Sec1Dep
                LHSectorType = Sec1Dty
                LHSectorDeptime = Sec1STD
                SecondType = Sec2Dty
                SecondDepTime = Sec2STD
            ElseIf Sec2FltNo <> "Private" And Sec2FltNo <> "" Then
                LHSectorDeparture = Sec2Dep
                LHSectorType = Sec2Dty
                LHSectorDeptime = Sec2STD
                SecondType = Sec3Dty
                SecondDepTime = Sec3STD
            ElseIf Sec3FltNo <> "Private" And Sec3FltNo <> "" Then
                LHSectorDeparture = Sec3Dep
                LHSectorType = Sec3Dty
                LHSectorDeptime = Sec3STD
                SecondType = Sec4Dty
                SecondDepTime = Sec4STD
            ElseIf Sec4FltNo <> "Private" And Sec4FltNo <> "" Then
                LHSectorDeparture = Sec4Dep
                LHSectorType = Sec4Dty
                LHSectorDeptime = Sec4STD
                SecondType = Sec5Dty
                SecondDepTime = Sec5STD
            ElseIf Sec5FltNo <> "Private" And Sec5FltNo <> "" Then
                LHSectorDeparture = Sec5Dep
                LHSectorType = Sec5Dty
                LHSectorDeptime = Sec5STD
                SecondType = Sec6Dty
                SecondDepTime = Sec6STD
            ElseIf Sec6FltNo <> "Private" And Sec6FltNo <> "" Then
                LHSectorDeparture = Sec6Dep
                LHSectorType = Sec6Dty
                LHSectorDeptime = Sec6STD
                SecondType = Sec6Dty
                SecondDepTime = Sec6STD
            Else
                ' None of the six sectors is a working sector, so the combo is reset to "Day Off"
                ' and nothing is saved.
                DaysDutycmbo.Text = "Day Off"
                MessageBox.Show("The day will not save due to development issues.")
                GoTo NoDuty
            End If

            'get acclimatised time
            j = 1
            ' The departure airport's file is read for fields 1 to 32. An ArgumentException while
            ' reading is reported as an old-format file, and the run continues with the fields
            ' read so far while the rest stay cleared. Any other failure while opening or reading
            ' aborts.
            Try
                inFile3 = New System.IO.StreamReader("My Documents\RosterLog\Airports\" & LHSectorDeparture & ".rlt")
                Array.Clear(Stringy, 1, 33)
                Try
                    Do While j <> 33
                        If inFile3.Peek = 34 Or inFile3.Peek = 35 Then
                            OneInteg = inFile3.Read
                        End If
                        If inFile3.Peek = 34 Then
                            OneInteg = inFile3.Read
                        End If
                        Do While inFile3.Peek <> 44
                            OneInteg = inFile3.Read
                            String1 = String1 & Chr(OneInteg)
                            If inFile3.Peek = 34 Or inFile3.Peek = 35 Then
                                OneInteg = inFile3.Read
                            End If
                        Loop
                        OneInteg = inFile3.Read
                        Stringy(j) = String1
                        String1 = ""
                        j = j + 1
                    Loop
                Catch ex1 As System.ArgumentException
                    String1 = ""
                    MessageBox.Show("Partial File Load Error. The departure airport file is in an old format." & vbCrLf & "Please use Edit Airport to edit and re-save " & LHSectorDeparture & ".", "Pocket RosterLog Error")
                End Try
                inFile3.Close()
            Catch ex As Exception
                MessageBox.Show("Unable to locate the file for " & LHSectorDeparture, "RosterLog File Error")
                GoTo NoDuty
            End Try

            ' An empty or "False" field 32 becomes "False" so that CBool below gets text it can
            ' convert; CBool of an empty string throws.
            If (Stringy(32) = "") Or (Stringy(32) = "False") Then Stringy(32) = "False"

            Dim LHLat As Integer
            Dim LHBST As DateTime
            Dim LHGMT As DateTime
            Dim LHStby As DateTime
            Dim LHDiv As DateTime
            Dim StbyBase As Boolean
            ' Field 1 is the airport's region code, which later picks the domestic, international
            ' or long-haul rate. Fields 2 to 5 are converted as times, and only their hours and
            ' minutes are used. Any value that fails to convert aborts after a prompt to re-save
            ' the airport, with GoBlank called first.
            Try
                LHLat = CInt(Stringy(1))
                LHBST = CDate(Stringy(2))
                LHGMT = CDate(Stringy(3))
                LHStby = CDate(Stringy(4))
                LHDiv = CDate(Stringy(5))
                StbyBase = CBool(Stringy(32))
            Catch ex As Exception
                MessageBox.Show("The departure airport file is in an old format." & vbCrLf & "Please use Edit Airport to edit and re-save " & LHSectorDeparture & ".", "Pocket RosterLog Error")
                ProgBar1.Visible = False
                GoBlank()
                GoTo NoDuty
            End Try

            'start of calculations!
            Dim LHDeptime As DateTime
            Dim LHMainCrewType As String
            Dim LHDegradeBST As DateTime
            Dim DegradeSpan As TimeSpan
            Dim ReportGMT As DateTime
            Dim ReportPrevDay As Integer

            LHDeptime = CDate(LHSectorDeptime)   'get departure time
            LHMainCrewType = LHSectorType   'get Crew Position
            ' The time before departure is chosen by the anchor sector's duty type. Operating and
            ' observer types use field 3, "Pax" uses field 4, both simulator types use field 5,
            ' and any other type uses zero.
            Select Case LHMainCrewType
                Case "PNF", "PF", "P2", "P1S", "Observer"
                    LHDegradeBST = LHGMT
                    ' Flight numbers are compared as text, so any number that sorts between "899"
                    ' and "999" qualifies. "950" does, and so does "90", which sorts after "899"
                    ' and before "999". This test always looks at sector 1's number, even when a
                    ' later sector anchors the report.
                    If Sec1FltNo > "899" And Sec1FltNo < "999" And LHSectorDeparture = "LHR" Then
                        LHDegradeBST = CDate("01:15")
                    End If
                Case "Pax"
                    LHDegradeBST = LHStby
                Case "Sim", "Sim (Instructor)"
                    LHDegradeBST = LHDiv
                Case Else
                    LHDegradeBST = CDate("00:00")
            End Select

            ' Only the hours and minutes of the chosen time form the span.
            DegradeSpan = New TimeSpan(Hour(LHDegradeBST), Minute(LHDegradeBST), 0)

            ' Times parsed from "hh:mm" text sit on the first day of year 1, so subtracting more
            ' than the time of day goes below DateTime.MinValue and throws. The catch moves the
            ' departure a day on and marks the report as falling on the previous calendar day.
            ' Example: a 00:30 departure with a 01:15 span throws; day 2 at 00:30 minus 1:15 then
            ' gives 23:15 on day 1, with ReportPrevDay set to 1.
            Try
                ReportGMT = LHDeptime.Subtract(DegradeSpan)
                ReportPrevDay = 0
            Catch ex As System.ArgumentOutOfRangeException
                LHDeptime = LHDeptime.AddDays(1)
                ReportGMT = LHDeptime.Subtract(DegradeSpan)
                ReportPrevDay = 1
            End Try

            'second crew member:
            Dim LH2NDDegradeBST As DateTime
            Dim LH2NDDegradeSpan As TimeSpan

            ' The second report is computed only when sector 2 has a flight number. It uses the
            ' following sector's duty type but sector 2's flight number for the special case. An
            ' underflow adds a day as for the first report, and an empty or unparsable departure
            ' falls into the general catch and gives midnight. The result is on the same GMT
            ' footing as ReportGMT.
            If Sec2FltNo <> "" Then

                Select Case SecondType
                    Case "PNF", "PF", "P2", "P1S", "Observer"
                        LH2NDDegradeBST = LHGMT
                        If Sec2FltNo > "899" And Sec2FltNo < "999" And LHSectorDeparture = "LHR" Then
                            LH2NDDegradeBST = CDate("01:15")
                        End If
                    Case "Pax"
                        LH2NDDegradeBST = LHStby
                    Case "Sim", "Sim (Instructor)"
                        LH2NDDegradeBST = LHDiv
                    Case Else
                        LH2NDDegradeBST = CDate("00:00")
                End Select
                LH2NDDegradeSpan = New TimeSpan(Hour(LH2NDDegradeBST), Minute(LH2NDDegradeBST), 0)
                Try
                    LH2NDAcclimatisedPeriod = CDate(SecondDepTime).Subtract(LH2NDDegradeSpan)
                Catch ex As System.ArgumentOutOfRangeException
                    LH2NDAcclimatisedPeriod = CDate(SecondDepTime).AddDays(1).Subtract(LH2NDDegradeSpan)
                Catch ex As Exception
                    LH2NDAcclimatisedPeriod = CDate("00:00")
                End Try

            End If

            'last working sector
            Dim StandbyType As String
            Dim StandbyAirport As String
            Dim StandbyArrTime As String
            Dim StandbyActArrTime As String
            Dim LastSchArrTime As String
            Dim LastArrTime As String
            Dim AddADay As Double
            Dim ArrivalGMT As DateTime
            Dim SchArrivalGMT As DateTime

            ' Scanning back from sector 6, the last sector that is neither empty nor "Private"
            ' supplies the arrival airport, duty type and arrival times for the off-duty time. The
            ' anchor search above already aborted when no such sector exists, so one is always
            ' found here.
            StandbyType = ""
            StandbyAirport = ""
            StandbyArrTime = ""
            StandbyActArrTime = ""

            If Sec6FltNo = "" Or Sec6FltNo = "Private" Then
                If Sec5FltNo = "" Or Sec5FltNo = "Private" Then
                    If Sec4FltNo = "" Or Sec4FltNo = "Private" Then
                        If Sec3FltNo = "" Or Sec3FltNo = "Private" Then
                            If Sec2FltNo = "" Or Sec2FltNo = "Private" Then
                                If Sec1FltNo = "" Or Sec1FltNo = "Private" Then
                                Else
                                    StandbyType = Sec1Dty
                                    StandbyAirport = Sec1Des
                                    StandbyArrTime = Sec1STA
                                    StandbyActArrTime = Sec1ATA
                                End If
                            Else
                                StandbyType = Sec2Dty
                                StandbyAirport = Sec2Des
                                StandbyArrTime = Sec2STA
                                StandbyActArrTime = Sec2ATA
                            End If
                        Else
                            StandbyType = Sec3Dty
                            StandbyAirport = Sec3Des
                            StandbyArrTime = Sec3STA
                            StandbyActArrTime = Sec3ATA
                        End If
                    Else
                        StandbyType = Sec4Dty
                        StandbyAirport = Sec4Des
                        StandbyArrTime = Sec4STA
                        StandbyActArrTime = Sec4ATA
                    End If
                Else
                    StandbyType = Sec5Dty
                    StandbyAirport = Sec5Des
                    StandbyArrTime = Sec5STA
                    StandbyActArrTime = Sec5ATA
                End If
            Else
                StandbyType = Sec6Dty
                StandbyAirport = Sec6Des
                StandbyArrTime = Sec6STA
                StandbyActArrTime = Sec6ATA
            End If
            ' LastSchArrTime keeps the scheduled arrival, while LastArrTime prefers the actual
            ' one.
            LastSchArrTime = StandbyArrTime
            If StandbyActArrTime = "" Then
                LastArrTime = StandbyArrTime
            Else
                LastArrTime = StandbyActArrTime
            End If

            ' The times are compared as text, which follows time order only for zero-padded
            ' "hh:mm" values. An arrival that sorts before the anchor departure means the duty
            ' crossed midnight. Example: departure "22:00" and arrival "03:10" give AddADay 1, so
            ' the arrival is placed on the day after the report date.
            If LastArrTime < LHSectorDeptime Then
                AddADay = 1
            Else
                AddADay = 0
            End If

            ' Both arrivals share the AddADay worked out from the preferred arrival. Each takes
            ' the report date's calendar day, moved on if needed, with the arrival's hour and
            ' minute.
            ArrivalGMT = New DateTime(Year(CDate(RptDate.Text).AddDays(AddADay)), Month(CDate(RptDate.Text).AddDays(AddADay)), Day(CDate(RptDate.Text).AddDays(AddADay)), Hour(CDate(LastArrTime)), Minute(CDate(LastArrTime)), 0)
            SchArrivalGMT = New DateTime(Year(CDate(RptDate.Text).AddDays(AddADay)), Month(CDate(RptDate.Text).AddDays(AddADay)), Day(CDate(RptDate.Text).AddDays(AddADay)), Hour(CDate(LastSchArrTime)), Minute(CDate(LastSchArrTime)), 0)

            ProgBar1.Value = ProgBar1.Value + 5
            j = 1
            ' The arrival airport's fields 1 to 8 replace the departure airport's fields in
            ' Stringy. Every departure value needed later was already copied into local variables,
            ' so this overwrite is safe only because that copy comes first.
            Try
                inFile3 = New System.IO.StreamReader("My Documents\RosterLog\Airports\" & StandbyAirport & ".rlt")
                Array.Clear(Stringy, 1, 9)
                Try
                    Do While j <> 9
                        If inFile3.Peek = 34 Or inFile3.Peek = 35 Then
                            OneInteg = inFile3.Read
                        End If
                        If inFile3.Peek = 34 Then
                            OneInteg = inFile3.Read
                        End If
                        Do While inFile3.Peek <> 44
                            OneInteg = inFile3.Read
                            String1 = String1 & Chr(OneInteg)
                            If inFile3.Peek = 34 Or inFile3.Peek = 35 Then
                                OneInteg = inFile3.Read
                            End If
                        Loop

                        OneInteg = inFile3.Read
                        Stringy(j) = String1
                        String1 = ""

                        j = j + 1
                    Loop

                Catch ex1 As Exception
                    String1 = ""
                    MessageBox.Show("Exception - failed to loop.")

                End Try
                inFile3.Close()

            Catch ex As Exception
                MessageBox.Show("Unable to locate the file for " & StandbyAirport, "RosterLog File Error")
                GoTo NoDuty
            End Try

            'From pocket airport file:
            Dim StandbyLat As Integer
            Dim CrewType As String
            Dim CrewTypepax As String
            Dim CrewTypeSim As String
            Try
                ' Field 1 is the arrival airport's region code. Fields 6, 7 and 8 are the times
                ' allowed after arrival for an operating, a "Pax" and a simulator sector. An
                ' unconvertible region aborts; the three times are only stored here and converted
                ' below.
                StandbyLat = CInt(Stringy(1))

                'get crew type
                CrewType = Stringy(6)
                CrewTypepax = Stringy(7)
                CrewTypeSim = Stringy(8)
            Catch ex As Exception
                MessageBox.Show("An airport file is in an old format." & vbCrLf & "Please use Edit Airport on RosterLog for PCs to edit and re-save " & StandbyAirport & ".", "Pocket RosterLog Error")
                ProgBar1.Visible = False
                GoTo NoDuty
            End Try

            Dim StandbyDiv As DateTime
            Dim OffDutySpan As TimeSpan
            Dim OffDutyGMT As DateTime
            Dim SchOffDutyGMT As DateTime
            Dim ResDate As DateTime
            ' The last sector's duty type picks which time is added after arrival. Example: a
            ' 14:20 arrival with a field-6 value of 00:30 gives off duty at 14:50 on the arrival
            ' day. SchOffDutyTime keeps the scheduled version for the planned-duty figure near the
            ' end.
            Select Case StandbyType
                Case "PNF", "PF", "P2", "P1S", "Observer"
                    StandbyDiv = CDate(CrewType)
                Case "Pax"
                    StandbyDiv = CDate(CrewTypepax)
                Case "Sim", "Sim (Instructor)"
                    StandbyDiv = CDate(CrewTypeSim)
                Case Else
                    StandbyDiv = CDate("00:00")
            End Select

            OffDutySpan = New TimeSpan(Hour(StandbyDiv), Minute(StandbyDiv), 0)
            OffDutyGMT = ArrivalGMT.Add(OffDutySpan)
            SchOffDutyGMT = SchArrivalGMT.Add(OffDutySpan)
            SchOffDutyTime = SchOffDutyGMT

            ' A manually entered off-duty time replaces the computed one. It is placed on the
            ' report date, or on the next day when it is earlier than the anchor departure, and
            ' SchOffDutyTime keeps the scheduled value. Example: a 22:00 departure with an entered
            ' 01:30 gives 01:30 on the following day.
            If ChangeOffD.Text <> "" Then
                If CDate(ChangeOffD.Text) < CDate(LHSectorDeptime) Then
                    AddADay = 1
                Else
                    AddADay = 0
                End If
                ChangeOffDlbl.ForeColor = Color.DarkOrange
                OtherDetailsWarn.Visible = True
                OtherDetailsWarn.BackColor = Color.DarkOrange
                ResDate = New DateTime(Year(CDate(RptDate.Text).AddDays(AddADay)), Month(CDate(RptDate.Text).AddDays(AddADay)), Day(CDate(RptDate.Text).AddDays(AddADay)), Hour(CDate(ChangeOffD.Text)), Minute(CDate(ChangeOffD.Text)), 0)
                OffDutyGMT = ResDate
            End If

            If Commentstxt.Text <> "" Then
                CommWarn.Visible = True
                CommWarn.BackColor = Color.DarkOrange
            End If

            ' GMTOffDuty carries this off-duty time out of the method, and ODty's text is read
            ' back later for the actual time free of duty.
            ODty.Text = Format(OffDutyGMT, "t")

            GMTOffDuty = OffDutyGMT

            Dim PrevDutyChk As Integer
            Dim SumOfCDP As DateTime
            Dim TimeOfFlight As TimeSpan
            Dim REMTimeOfFlight As TimeSpan
            Dim REMTimeOfFlight2 As DateTime
            Dim REMTimeOfFlight3 As DateTime

            ' SumOfCDP starts as a zero DateTime, so adding each sector's length leaves the day's
            ' total flying as its time of day. PrevDutyChk counts the operating, non-Private
            ' sectors and is passed to GetMaxFDP as the sector count; the rules below can add to
            ' it.
            SumOfCDP = Nothing
            PrevDutyChk = 0
            If Sec1Dty = "P2" Or Sec1Dty = "P1S" Or Sec1Dty = "PF" Or Sec1Dty = "PNF" Or Sec1Dty = "Observer" Then
                TimeOfFlight = New TimeSpan(Hour(CDate(Sec1FltTime)), Minute(CDate(Sec1FltTime)), 0)
                If Sec1FltNo = "Private" Then
                Else
                    SumOfCDP = SumOfCDP.Add(TimeOfFlight)

                    PrevDutyChk = PrevDutyChk + 1
                End If
            End If

            ' With Company 0, a long positioning or standby leg followed by another sector counts
            ' as one extra sector. That means a "Pax" leg over 1:45, a "Taxi" leg over 2:45, or an
            ' airport standby lasting over 3:00 until the next departure. Each length is arrival
            ' minus departure as times of day. Example: Pax 09:00 to 11:00 gives 02:00, which is
            ' above 1:45, so the count rises by one. These notes are appended, but the standby or
            ' split-duty notes later can replace them.
            If Company = 0 Then

                If Sec1Dty = "Pax" And Sec2Dty <> "" Then
                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec1STD)), Minute(CDate(Sec1STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec1STA)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #1:45:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "Your Pax flight is longer than 1hr45min, so Max FDP is calculated with an extra sector."
                    End If
                ElseIf Sec1Dty = "Taxi" And Sec2Dty <> "" Then

                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec1STD)), Minute(CDate(Sec1STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec1STA)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #2:45:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "Your Taxi is longer than 2hr45min, so Max FDP is calculated with an extra sector."
                    End If

                ElseIf Sec1Dty = "StbyA" And Sec2Dty <> "" Then
                    ' For airport standby the span runs to the next sector's departure, not to the
                    ' standby's own end time.
                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec1STD)), Minute(CDate(Sec1STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec2STD)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #3:00:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "You were on Airport Standby for more than 3 hours before being called out, so the Max FDP is calculated with an extra sector."
                    End If

                End If
            End If

            ' Sectors 2 to 6 repeat the same two checks. Each checks its own operating time and
            ' looks at the sector after it for the extra-sector rule.
            If Sec2Dty = "P2" Or Sec2Dty = "P1S" Or Sec2Dty = "PF" Or Sec2Dty = "PNF" Or Sec2Dty = "Observer" Then

                TimeOfFlight = New TimeSpan(Hour(CDate(Sec2FltTime)), Minute(CDate(Sec2FltTime)), 0)
                If Sec2FltNo = "Private" Then
                Else
                    SumOfCDP = SumOfCDP.Add(TimeOfFlight)

                    PrevDutyChk = PrevDutyChk + 1
                End If
            End If
            If Company = 0 Then

                If Sec2Dty = "Pax" And Sec3Dty <> "" Then
                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec2STD)), Minute(CDate(Sec2STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec2STA)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #1:45:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "Your Pax flight is longer than 1hr45min, so Max FDP is calculated with an extra sector."
                    End If
                ElseIf Sec2Dty = "Taxi" And Sec3Dty <> "" Then

                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec2STD)), Minute(CDate(Sec2STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec2STA)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #2:45:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "Your Taxi is longer than 2hr45min, so Max FDP is calculated with an extra sector."
                    End If
                ElseIf Sec2Dty = "StbyA" And Sec3Dty <> "" Then

                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec2STD)), Minute(CDate(Sec2STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec3STD)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #3:00:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "You were on Airport Standby for more than 3 hours before being called out, so the Max FDP is calculated with an extra sector."
                    End If

                End If
            End If

            If Sec3Dty = "P2" Or Sec3Dty = "P1S" Or Sec3Dty = "PF" Or Sec3Dty = "PNF" Or Sec3Dty = "Observer" Then

                TimeOfFlight = New TimeSpan(Hour(CDate(Sec3FltTime)), Minute(CDate(Sec3FltTime)), 0)
                If Sec3FltNo = "Private" Then
                Else
                    SumOfCDP = SumOfCDP.Add(TimeOfFlight)

                    PrevDutyChk = PrevDutyChk + 1
                End If
            End If

            If Company = 0 Then
                If Sec3Dty = "Pax" And Sec4Dty <> "" Then
                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec3STD)), Minute(CDate(Sec3STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec3STA)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #1:45:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "Your Pax flight is longer than 1hr45min, so Max FDP is calculated with an extra sector."
                    End If
                ElseIf Sec3Dty = "Taxi" And Sec4Dty <> "" Then

                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec3STD)), Minute(CDate(Sec3STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec3STA)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #2:45:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "Your Taxi is longer than 2hr45min, so Max FDP is calculated with an extra sector."
                    End If
                ElseIf Sec3Dty = "StbyA" And Sec4Dty <> "" Then

                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec3STD)), Minute(CDate(Sec3STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec4STD)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #3:00:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "You were on Airport Standby for more than 3 hours before being called out, so the Max FDP is calculated with an extra sector."
                    End If

                End If
            End If

            If Sec4Dty = "P2" Or Sec4Dty = "P1S" Or Sec4Dty = "PF" Or Sec4Dty = "PNF" Or Sec4Dty = "Observer" Then

                TimeOfFlight = New TimeSpan(Hour(CDate(Sec4FltTime)), Minute(CDate(Sec4FltTime)), 0)
                If Sec4FltNo = "Private" Then
                Else
                    SumOfCDP = SumOfCDP.Add(TimeOfFlight)

                    PrevDutyChk = PrevDutyChk + 1
                End If
            End If

            If Company = 0 Then

                If Sec4Dty = "Pax" And Sec5Dty <> "" Then
                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec4STD)), Minute(CDate(Sec4STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec4STA)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #1:45:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "Your Pax flight is longer than 1hr45min, so Max FDP is calculated with an extra sector."
                    End If
                ElseIf Sec4Dty = "Taxi" And Sec5Dty <> "" Then

                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec4STD)), Minute(CDate(Sec4STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec4STA)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #2:45:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "Your Taxi is longer than 2hr45min, so Max FDP is calculated with an extra sector."
                    End If
                ElseIf Sec4Dty = "StbyA" And Sec5Dty <> "" Then

                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec4STD)), Minute(CDate(Sec4STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec5STD)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #3:00:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "You were on Airport Standby for more than 3 hours before being called out, so the Max FDP is calculated with an extra sector."
                    End If

                End If
            End If

            If Sec5Dty = "P2" Or Sec5Dty = "P1S" Or Sec5Dty = "PF" Or Sec5Dty = "PNF" Or Sec5Dty = "Observer" Then

                TimeOfFlight = New TimeSpan(Hour(CDate(Sec5FltTime)), Minute(CDate(Sec5FltTime)), 0)
                If Sec5FltNo = "Private" Then
                Else
                    SumOfCDP = SumOfCDP.Add(TimeOfFlight)

                    PrevDutyChk = PrevDutyChk + 1
                End If
            End If

            If Company = 0 Then
                If Sec5Dty = "Pax" And Sec6Dty <> "" Then
                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec5STD)), Minute(CDate(Sec5STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec5STA)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #1:45:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "Your Pax flight is longer than 1hr45min, so Max FDP is calculated with an extra sector."
                    End If
                ElseIf Sec5Dty = "Taxi" And Sec6Dty <> "" Then

                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec5STD)), Minute(CDate(Sec5STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec5STA)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #2:45:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "Your Taxi is longer than 2hr45min, so Max FDP is calculated with an extra sector."
                    End If
                ElseIf Sec5Dty = "StbyA" And Sec6Dty <> "" Then
                    REMTimeOfFlight = New TimeSpan(Hour(CDate(Sec5STD)), Minute(CDate(Sec5STD)), 0)
                    REMTimeOfFlight2 = CDate(Sec6STD)
                    REMTimeOfFlight3 = REMTimeOfFlight2.Subtract(REMTimeOfFlight)
                    If REMTimeOfFlight3 > #3:00:00 AM# Then
                        PrevDutyChk = PrevDutyChk + 1
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesText.Text = NotesText.Text & vbCrLf & "You were on Airport Standby for more than 3 hours before being called out, so the Max FDP is calculated with an extra sector."
                    End If

                End If
            End If

            If Sec6Dty = "P2" Or Sec6Dty = "P1S" Or Sec6Dty = "PF" Or Sec6Dty = "PNF" Or Sec6Dty = "Observer" Then

                TimeOfFlight = New TimeSpan(Hour(CDate(Sec6FltTime)), Minute(CDate(Sec6FltTime)), 0)
                If Sec6FltNo = "Private" Then
                Else
                    SumOfCDP = SumOfCDP.Add(TimeOfFlight)

                    PrevDutyChk = PrevDutyChk + 1
                End If
            End If

            ' FlyToday shows the operating total; days with airport standby or instructor work may
            ' raise it later.
            FlyToday.Text = Format(SumOfCDP, "t")

            Dim StbyA As DateTime
            StandbyDuty = Nothing
            ' The standby call-out time must parse as a time, otherwise the day is not saved. A
            ' valid entry is flagged in orange.
            If StbyMCall.Text <> "" Then
                Try
                    StbyA = CDate(StbyMCall.Text)

                Catch
                    MessageBox.Show("Check that the Standby Call Out time in the" & vbCrLf & "Comments Tab time is in the hh:mm format.", "RosterLog - Incorrect Input")
                    GoTo NoDuty
                End Try
                StbyMCall.ForeColor = Color.DarkOrange
                StbyMCalllbl.ForeColor = Color.DarkOrange
                CommWarn.Visible = True
                CommWarn.BackColor = Color.DarkOrange
            End If

            Dim BSTSpan As TimeSpan
            Dim ReportWork As DateTime
            Dim LocalSpan As TimeSpan
            Dim LocalReport As DateTime
            Dim LocalReportDate As DateTime
            Dim StbyMaxFDP As DateTime
            Dim StbyMaxFDP2 As DateTime
            Dim MostLimiting As DateTime
            Dim PSWhereStarted As DateTime
            Dim PSWhereEnded As DateTime
            Dim StbyRule As String
            Dim PSExplanation As String
            Dim Stby8Rule As DateTime

            ' A home standby followed by a real duty gets two maximum FDPs: one for a report at
            ' the standby start, and one for the report before sector 2. The smaller is kept
            ' unless one of the rules below changes it. GMTReportTime records the standby start
            ' before ReportGMT may move.
            If Sec1Dty = "StbyM" And Sec2Dty <> "" And Sec2Dty <> "Private" Then
                'home standby followed by a duty
                GMTReportTime = ReportGMT
                ' Local time is GMT plus the daylight-saving hour, then plus or minus field 2's
                ' whole hours depending on field 32; a subtraction that underflows moves to the
                ' next day. Example: 05:00 GMT with daylight saving on, field 2 at 02:00 and field
                ' 32 False gives 08:00 local.
                BSTSpan = New TimeSpan(Hour(GMTBST), 0, 0)
                ReportWork = ReportGMT.Add(BSTSpan)
                LocalSpan = New TimeSpan(Hour(LHBST), 0, 0)
                If StbyBase = False Then
                    LocalReport = ReportWork.Add(LocalSpan)
                Else
                    Try
                        LocalReport = ReportWork.Subtract(LocalSpan)
                    Catch ex As System.ArgumentOutOfRangeException
                        ReportWork = ReportWork.AddDays(1)
                        LocalReport = ReportWork.Subtract(LocalSpan)
                    End Try
                End If

                ' LongLocalReport keeps the standby start as a full date and time, and the night
                ' credit later reads its hour.
                LocalReportDate = New DateTime(Year(CDate(RptDate.Text)), Month(CDate(RptDate.Text)), Day(CDate(RptDate.Text)), Hour(LocalReport), Minute(LocalReport), 0)
                LongLocalReport = CStr(LocalReportDate)
                ' GetMaxFDP leaves its answer in MaxFDP, so each result is copied out before the
                ' next call overwrites it.
                GetMaxFDP(LocalReport, PrevDutyChk)
                StbyMaxFDP = MaxFDP

                BSTSpan = New TimeSpan(Hour(GMTBST), 0, 0)
                ReportWork = LH2NDAcclimatisedPeriod.Add(BSTSpan)
                LocalSpan = New TimeSpan(Hour(LHBST), 0, 0)
                If StbyBase = False Then
                    SecondLocalReport = ReportWork.Add(LocalSpan)
                Else
                    Try
                        SecondLocalReport = ReportWork.Subtract(LocalSpan)
                    Catch ex As System.ArgumentOutOfRangeException
                        ReportWork = ReportWork.AddDays(1)
                        SecondLocalReport = ReportWork.Subtract(LocalSpan)
                    End Try
                End If

                ' LocalReportDate is rebuilt for the second report but not stored, so
                ' LongLocalReport still names the standby start.
                LocalReportDate = New DateTime(Year(CDate(RptDate.Text)), Month(CDate(RptDate.Text)), Day(CDate(RptDate.Text)), Hour(SecondLocalReport), Minute(SecondLocalReport), 0)
                GetMaxFDP(SecondLocalReport, PrevDutyChk)
                StbyMaxFDP2 = MaxFDP

                If StbyMaxFDP > StbyMaxFDP2 Then
                    MostLimiting = StbyMaxFDP2
                Else
                    MostLimiting = StbyMaxFDP
                End If

                ' Three cases follow: no call-out time, a call-out within 6 hours of the standby
                ' start, or a later call-out. The first two start the duty clock at the second
                ' report and carry the standby length in StandbyDuty; the third starts the clock
                ' at the standby start.
                If StbyMCall.Text = "" Then
                    PSWhereStarted = LH2NDAcclimatisedPeriod
                    PSWhereEnded = SecondLocalReport
                    StbyRule = "Enter the time you were called out in the 'StbyM CallOut' box in the Comments Tab, then click 'Save' again."
                    PSExplanation = "The actual Report time is " & Format(SecondLocalReport, "t") & "L. The Max FDP for a " & Format(SecondLocalReport, "t") & "L report and " & PrevDutyChk & " sectors is " & Format(StbyMaxFDP2, "t") & vbCrLf & vbCrLf & "Therefore the more limiting Max FDP is " & Format(MostLimiting, "t") & ", starting at " & Format(PSWhereEnded, "t") & "L."

                    ' StandbyDuty is the second report minus the standby start's hours, which
                    ' leaves the standby length as a time of day. Example: a standby from 06:00
                    ' local with a 09:30 local report gives 03:30. A second report that is not
                    ' later than the first stops the run.
                    If SecondLocalReport > LocalReport Then
                        StandbyDuty = SecondLocalReport.AddHours((Hour(LocalReport) + Minute(LocalReport) / 60) * -1)
                    Else
                        MessageBox.Show("Check the sector times." & vbCrLf & "Sector 1 currently starts after Sector 2.", "RosterLog - Input Error")
                        GoTo NoDuty
                    End If
                ElseIf Hour(CDate(StbyMCall.Text)) + Minute(CDate(StbyMCall.Text)) / 60 - (Hour(LocalReport) + Minute(LocalReport) / 60) < 5.999999 Then
                    ' This case applies when the hours from standby start to call-out, in decimal
                    ' hours, are under 5.999999, so exactly 6:00 does not count. Example: a 06:00
                    ' start with an 11:45 call-out gives 5.75, so this case applies.
                    PSWhereStarted = LH2NDAcclimatisedPeriod
                    PSWhereEnded = SecondLocalReport
                    ' Stby8Rule is the notice given, worked out as the report time minus the
                    ' call-out time.
                    Stby8Rule = SecondLocalReport.AddHours((Hour(CDate(StbyMCall.Text)) + Minute(CDate(StbyMCall.Text)) / 60) * -1)
                    StbyRule = "You were called out at " & StbyMCall.Text & "L, with " & Format(Stby8Rule, "hh") & " hours " & Format(Stby8Rule, "mm") & " minutes to report."

                    ' With a call-out before 08:00 and at most two hours' notice, the second
                    ' report's own maximum is used even when the standby-start maximum is smaller.
                    ' The test compares against 02:00:01 so that exactly two hours still counts.
                    ' Example: a 06:00 call-out for a 07:30 report gives 1:30 of notice.
                    If CDate(StbyMCall.Text) < #8:00:00 AM# Then
                        'test if less than 2 hours notice
                        If SecondLocalReport.AddHours((Hour(CDate(StbyMCall.Text)) + Minute(CDate(StbyMCall.Text)) / 60) * -1) < #2:00:01 AM# Then
                            MostLimiting = StbyMaxFDP2
                            PSExplanation = "Whilst on Standby between 22:00L and 08:00L, you were given less than 2 hours notice of a report time," & vbCrLf & "so the Max FDP for a " & Format(SecondLocalReport, "t") & "L report and " & PrevDutyChk & " sectors is " & Format(MostLimiting, "t") & "."
                        Else
                            PSExplanation = "The actual Report time is " & Format(SecondLocalReport, "t") & "L.  The Max FDP for a " & Format(SecondLocalReport, "t") & "L report and " & PrevDutyChk & " sectors is " & Format(StbyMaxFDP2, "t") & vbCrLf & vbCrLf & "Therefore the more limiting Max FDP is " & Format(MostLimiting, "t") & ", starting at " & Format(PSWhereEnded, "t") & "L."
                        End If
                    Else
                        PSExplanation = "The actual Report time is " & Format(SecondLocalReport, "t") & "L.  The Max FDP for a " & Format(SecondLocalReport, "t") & "L report and " & PrevDutyChk & " sectors is " & Format(StbyMaxFDP2, "t") & vbCrLf & vbCrLf & "Therefore the more limiting Max FDP is " & Format(MostLimiting, "t") & ", starting at " & Format(PSWhereEnded, "t") & "L."
                    End If

                    If SecondLocalReport > LocalReport Then
                        StandbyDuty = SecondLocalReport.AddHours((Hour(LocalReport) + Minute(LocalReport) / 60) * -1)
                    Else
                        MessageBox.Show("Check the sector times." & vbCrLf & "Sector 1 currently starts after Sector 2.", "RosterLog - Input Error")
                        GoTo NoDuty
                    End If
                Else
                    ' After more than 6 hours of standby the duty clock starts at the standby
                    ' start, so StandbyDuty is zero and the limit is the standby-start maximum
                    ' plus 6 hours. Example: 11:00 becomes 17:00.
                    PSWhereStarted = ReportGMT
                    PSWhereEnded = LocalReport
                    StandbyDuty = Nothing
                    StbyRule = "More than 6 hours of standby elapsed before being called at " & StbyMCall.Text & "L, so the MaxFDP, " & Format(StbyMaxFDP, "t") & ", has 6 hours added to it to make " & Format(StbyMaxFDP.AddHours(6), "t") & ",and the clock starts at the beginning of the standby, " & Format(LocalReport, "t") & "L."
                    PSExplanation = ""
                    MostLimiting = StbyMaxFDP.AddHours(6)
                End If

                ' A zero result writes no note; otherwise this note replaces any earlier notes
                ' text.
                If MostLimiting = #12:00:00 AM# Then
                Else
                    NotesWarn.Visible = True
                    NotesWarn.BackColor = Color.DarkOrange
                    NotesHeading.Text = "Standby Max FDP Calculation"
                    NotesText.Text = "This duty starts with a Home Standby at " & Format(LocalReport, "t") & "L." & vbCrLf & vbCrLf & "The Max FDP for a " & Format(LocalReport, "t") & "L report and " & PrevDutyChk & " sectors is " & Format(StbyMaxFDP, "t") & "." & vbCrLf & vbCrLf & StbyRule & vbCrLf & vbCrLf & PSExplanation
                End If
                ' In the first two cases ReportGMT becomes the second report; in the third it
                ' stays at the standby start.
                ReportGMT = PSWhereStarted
            Else
                ' For a normal report, the local report is found in the same way, and long sectors
                ' raise the sector count before GetMaxFDP is called.
                Dim Over7 As Integer
                Dim Over9 As Integer
                Dim Over11 As Integer

                BSTSpan = New TimeSpan(Hour(GMTBST), 0, 0)
                ReportWork = ReportGMT.Add(BSTSpan)
                LocalSpan = New TimeSpan(Hour(LHBST), 0, 0)
                If StbyBase = False Then
                    LocalReport = ReportWork.Add(LocalSpan)
                Else
                    Try
                        LocalReport = ReportWork.Subtract(LocalSpan)
                    Catch ex As System.ArgumentOutOfRangeException
                        ReportWork = ReportWork.AddDays(1)
                        LocalReport = ReportWork.Subtract(LocalSpan)
                    End Try
                End If

                'long sectors
                Over7 = 0
                Over9 = 0
                Over11 = 0
                ' Each flag is set if any sector's length goes over 7, 9 or 11 hours. An empty
                ' length makes CDate throw, so checking stops at the first sector with no length
                ' and later sectors are not looked at.
                Try
                    If CDate(Sec1FltTime) > CDate("07:00") Then Over7 = 1
                    If CDate(Sec1FltTime) > CDate("09:00") Then Over9 = 1
                    If CDate(Sec1FltTime) > CDate("11:00") Then Over11 = 1
                    If CDate(Sec2FltTime) > CDate("07:00") Then Over7 = 1
                    If CDate(Sec2FltTime) > CDate("09:00") Then Over9 = 1
                    If CDate(Sec2FltTime) > CDate("11:00") Then Over11 = 1
                    If CDate(Sec3FltTime) > CDate("07:00") Then Over7 = 1
                    If CDate(Sec3FltTime) > CDate("09:00") Then Over9 = 1
                    If CDate(Sec3FltTime) > CDate("11:00") Then Over11 = 1
                    If CDate(Sec4FltTime) > CDate("07:00") Then Over7 = 1
                    If CDate(Sec4FltTime) > CDate("09:00") Then Over9 = 1
                    If CDate(Sec4FltTime) > CDate("11:00") Then Over11 = 1
                    If CDate(Sec5FltTime) > CDate("07:00") Then Over7 = 1
                    If CDate(Sec5FltTime) > CDate("09:00") Then Over9 = 1
                    If CDate(Sec5FltTime) > CDate("11:00") Then Over11 = 1
                    If CDate(Sec6FltTime) > CDate("07:00") Then Over7 = 1
                    If CDate(Sec6FltTime) > CDate("09:00") Then Over9 = 1
                    If CDate(Sec6FltTime) > CDate("11:00") Then Over11 = 1
                Catch ex As Exception
                End Try

                ' Without the third-crew box, the longest band adds sectors. Acclimatised crews
                ' add 3, 2 or 1 for over 11, 9 or 7 hours. Crews not acclimatised add 3 for over 7
                ' or 9 hours, and over 11 hours only warns. Example: acclimatised with one 9:30
                ' sector sets the 7 and 9 flags, so the count goes from 1 to 3.
                If ThirdCrewchk.Checked = False Then
                    If LHAcclimatisedchk.Checked Then
                        If Over11 = 1 Then
                            PrevDutyChk = PrevDutyChk + 3
                        ElseIf Over9 = 1 Then
                            PrevDutyChk = PrevDutyChk + 2
                        ElseIf Over7 = 1 Then
                            PrevDutyChk = PrevDutyChk + 1
                        End If
                    Else
                        If Over11 = 1 Then
                            MessageBox.Show("A flight over 11 hours un-acclimatised is not allowed." & vbCrLf & "Part A 7.2.2", "RosterLog - Long Haul Error")
                        ElseIf Over9 = 1 Then
                            PrevDutyChk = PrevDutyChk + 3
                        ElseIf Over7 = 1 Then
                            PrevDutyChk = PrevDutyChk + 3
                        End If
                    End If
                End If

                ' These labels show the inputs and the result of this FDP lookup.
                LHLocalReportlbl.Text = Format(LocalReport, "t")
                LHSectorslbl.Text = CStr(PrevDutyChk)
                GMTReportTime = ReportGMT
                LocalReportDate = New DateTime(Year(CDate(RptDate.Text)), Month(CDate(RptDate.Text)), Day(CDate(RptDate.Text)), Hour(LocalReport), Minute(LocalReport), 0)
                LongLocalReport = CStr(LocalReportDate)
                GetMaxFDP(LocalReport, PrevDutyChk)
                MostLimiting = MaxFDP
                LHMaxFDPlbl.Text = Format(MaxFDP, "t")
            End If

            'delayed report
            Dim OriginalReport As DateTime
            Dim ReportSpan As TimeSpan
            Dim ReportDelay As DateTime
            Dim OldNotes As String
            Dim OriginalFDP As DateTime
            Dim DelayedFDP As DateTime
            Dim DelayedReport As DateTime
            ' A changed report time is in GMT like ReportGMT. A later time under 4 hours away
            ' keeps the original report's maximum but starts the duty at the new time. A time 4 or
            ' more hours later takes the smaller of the two maxima and starts the duty 4 hours
            ' after the original. An earlier or equal time simply becomes the report. Rank "2"
            ' adds an hour to every maximum found here, which the normal path does not do.
            If ChangeReport.Text <> "" Then
                OriginalReport = ReportGMT
                ChangeReport.ForeColor = Color.DarkOrange
                ChangeRptlbl.ForeColor = Color.DarkOrange
                CommWarn.Visible = True
                CommWarn.BringToFront()
                CommWarn.BackColor = Color.DarkOrange
                If ReportGMT < CDate(ChangeReport.Text) Then
                    ' The delay is the new time minus the original's hours and minutes. Example: a
                    ' 06:00 report moved to 08:30 is a 2:30 delay.
                    ReportSpan = New TimeSpan(Hour(ReportGMT), Minute(ReportGMT), 0)
                    ReportDelay = CDate(ChangeReport.Text).Subtract(ReportSpan)
                    If ReportDelay < #4:00:00 AM# Then
                        BSTSpan = New TimeSpan(Hour(GMTBST), 0, 0)
                        ReportWork = ReportGMT.Add(BSTSpan)
                        LocalSpan = New TimeSpan(Hour(LHBST), 0, 0)
                        If StbyBase = False Then
                            LocalReport = ReportWork.Add(LocalSpan)
                        Else
                            Try
                                LocalReport = ReportWork.Subtract(LocalSpan)
                            Catch ex As System.ArgumentOutOfRangeException
                                ReportWork = ReportWork.AddDays(1)
                                LocalReport = ReportWork.Subtract(LocalSpan)
                            End Try
                        End If
                        LHLocalReportlbl.Text = Format(LocalReport, "t")
                        LocalReportDate = New DateTime(Year(CDate(RptDate.Text)), Month(CDate(RptDate.Text)), Day(CDate(RptDate.Text)), Hour(LocalReport), Minute(LocalReport), 0)
                        LongLocalReport = CStr(LocalReportDate)
                        GetMaxFDP(LocalReport, PrevDutyChk)
                        If Rank = "2" Then
                            MaxFDP = MaxFDP.AddHours(1)
                        End If
                        MostLimiting = MaxFDP
                        ' ReportGMT now moves to the delayed time, and the local label and
                        ' LongLocalReport are recomputed for it, while MostLimiting keeps the
                        ' original report's maximum.
                        ReportGMT = CDate(ChangeReport.Text)
                        BSTSpan = New TimeSpan(Hour(GMTBST), 0, 0)
                        ReportWork = ReportGMT.Add(BSTSpan)
                        LocalSpan = New TimeSpan(Hour(LHBST), 0, 0)
                        If StbyBase = False Then
                            LocalReport = ReportWork.Add(LocalSpan)
                        Else
                            Try
                                LocalReport = ReportWork.Subtract(LocalSpan)
                            Catch ex As System.ArgumentOutOfRangeException
                                ReportWork = ReportWork.AddDays(1)
                                LocalReport = ReportWork.Subtract(LocalSpan)
                            End Try
                        End If
                        LHLocalReportlbl.Text = Format(LocalReport, "t")
                        LocalReportDate = New DateTime(Year(CDate(RptDate.Text)), Month(CDate(RptDate.Text)), Day(CDate(RptDate.Text)), Hour(LocalReport), Minute(LocalReport), 0)
                        LongLocalReport = CStr(LocalReportDate)
                        ' The delay note is placed above the notes already present.
                        OldNotes = NotesText.Text
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesHeading.Text = "Delayed Report Max FDP Calculation"
                        NotesText.Text = "The original Report Time of " & Format(OriginalReport, "t") & " was delayed by " & Format(ReportDelay, "h:mm") & " until the Delayed Report Time of " & Format(ReportGMT, "t") & "." & vbCrLf & "As the delay is less than 4 hours, the Max FDP is calculated using the original Report Time, but the duty starts at the Delayed Report Time." & vbCrLf & OldNotes
                    Else
                        ' Both maxima are computed, and MaxFDP is then recalculated for whichever
                        ' report gave the smaller one, so the labels and LongLocalReport match it.
                        ' Example: a 05:00 report moved to 10:00 is a 5:00 delay, and the duty
                        ' then starts at 09:00.
                        BSTSpan = New TimeSpan(Hour(GMTBST), 0, 0)
                        ReportWork = ReportGMT.Add(BSTSpan)
                        LocalSpan = New TimeSpan(Hour(LHBST), 0, 0)
                        If StbyBase = False Then
                            LocalReport = ReportWork.Add(LocalSpan)
                        Else
                            Try
                                LocalReport = ReportWork.Subtract(LocalSpan)
                            Catch ex As System.ArgumentOutOfRangeException
                                ReportWork = ReportWork.AddDays(1)
                                LocalReport = ReportWork.Subtract(LocalSpan)
                            End Try
                        End If
                        GetMaxFDP(LocalReport, PrevDutyChk)
                        If Rank = "2" Then
                            MaxFDP = MaxFDP.AddHours(1)
                        End If
                        OriginalFDP = MaxFDP
                        DelayedReport = CDate(ChangeReport.Text)
                        BSTSpan = New TimeSpan(Hour(GMTBST), 0, 0)
                        ReportWork = DelayedReport.Add(BSTSpan)
                        LocalSpan = New TimeSpan(Hour(LHBST), 0, 0)
                        If StbyBase = False Then
                            LocalReport = ReportWork.Add(LocalSpan)
                        Else
                            Try
                                LocalReport = ReportWork.Subtract(LocalSpan)
                            Catch ex As System.ArgumentOutOfRangeException
                                ReportWork = ReportWork.AddDays(1)
                                LocalReport = ReportWork.Subtract(LocalSpan)
                            End Try
                        End If
                        GetMaxFDP(LocalReport, PrevDutyChk)
                        If Rank = "2" Then
                            MaxFDP = MaxFDP.AddHours(1)
                        End If
                        DelayedFDP = MaxFDP
                        ' A larger delayed maximum means the original is more limiting, so the
                        ' original report is shown again and its maximum kept. Otherwise the
                        ' delayed report and its maximum are used.
                        If DelayedFDP > OriginalFDP Then
                            BSTSpan = New TimeSpan(Hour(GMTBST), 0, 0)
                            ReportWork = ReportGMT.Add(BSTSpan)
                            LocalSpan = New TimeSpan(Hour(LHBST), 0, 0)
                            If StbyBase = False Then
                                LocalReport = ReportWork.Add(LocalSpan)
                            Else
                                Try
                                    LocalReport = ReportWork.Subtract(LocalSpan)
                                Catch ex As System.ArgumentOutOfRangeException
                                    ReportWork = ReportWork.AddDays(1)
                                    LocalReport = ReportWork.Subtract(LocalSpan)
                                End Try
                            End If
                            LHLocalReportlbl.Text = Format(LocalReport, "t")
                            LocalReportDate = New DateTime(Year(CDate(RptDate.Text)), Month(CDate(RptDate.Text)), Day(CDate(RptDate.Text)), Hour(LocalReport), Minute(LocalReport), 0)
                            LongLocalReport = CStr(LocalReportDate)
                            GetMaxFDP(LocalReport, PrevDutyChk)
                            If Rank = "2" Then
                                MaxFDP = MaxFDP.AddHours(1)
                            End If
                            MostLimiting = MaxFDP
                        Else
                            ReportGMT = CDate(ChangeReport.Text)
                            BSTSpan = New TimeSpan(Hour(GMTBST), 0, 0)
                            ReportWork = ReportGMT.Add(BSTSpan)
                            LocalSpan = New TimeSpan(Hour(LHBST), 0, 0)
                            If StbyBase = False Then
                                LocalReport = ReportWork.Add(LocalSpan)
                            Else
                                Try
                                    LocalReport = ReportWork.Subtract(LocalSpan)
                                Catch ex As System.ArgumentOutOfRangeException
                                    ReportWork = ReportWork.AddDays(1)
                                    LocalReport = ReportWork.Subtract(LocalSpan)
                                End Try
                            End If
                            LHLocalReportlbl.Text = Format(LocalReport, "t")
                            LocalReportDate = New DateTime(Year(CDate(RptDate.Text)), Month(CDate(RptDate.Text)), Day(CDate(RptDate.Text)), Hour(LocalReport), Minute(LocalReport), 0)
                            LongLocalReport = CStr(LocalReportDate)
                            GetMaxFDP(LocalReport, PrevDutyChk)
                            If Rank = "2" Then
                                MaxFDP = MaxFDP.AddHours(1)
                            End If
                            MostLimiting = MaxFDP
                        End If
                        ' Whichever maximum won, the duty starts at the original report plus 4
                        ' hours.
                        ReportGMT = OriginalReport.AddHours(4)
                        OldNotes = NotesText.Text
                        NotesWarn.Visible = True
                        NotesWarn.BackColor = Color.DarkOrange
                        NotesHeading.Text = "Delayed Report Max FDP Calculation"
                        NotesText.Text = "The original Report Time of " & Format(OriginalReport, "t") & " was delayed by " & Format(ReportDelay, "h:mm") & " until the delayed Report Time of " & Format(DelayedReport, "t") & "." & vbCrLf & "As the delay is more than 4 hours, the Max FDP is the more limiting of the original Report Time's Max FDP, " & Format(OriginalFDP, "t") & ", and the delayed Report Time's Max FDP, " & Format(DelayedFDP, "t") & ", and the duty starts 4 hours after the original Report Time." & vbCrLf & OldNotes
                    End If
                Else
                    ' A changed time that is not later than the original simply replaces it, and
                    ' the maximum is taken from the new time.
                    ReportGMT = CDate(ChangeReport.Text)
                    BSTSpan = New TimeSpan(Hour(GMTBST), 0, 0)
                    ReportWork = ReportGMT.Add(BSTSpan)
                    LocalSpan = New TimeSpan(Hour(LHBST), 0, 0)
                    If StbyBase = False Then
                        LocalReport = ReportWork.Add(LocalSpan)
                    Else
                        Try
                            LocalReport = ReportWork.Subtract(LocalSpan)
                        Catch ex As System.ArgumentOutOfRangeException
                            ReportWork = ReportWork.AddDays(1)
                            LocalReport = ReportWork.Subtract(LocalSpan)
                        End Try
                    End If
                    LHLocalReportlbl.Text = Format(LocalReport, "t")
                    LocalReportDate = New DateTime(Year(CDate(RptDate.Text)), Month(CDate(RptDate.Text)), Day(CDate(RptDate.Text)), Hour(LocalReport), Minute(LocalReport), 0)
                    LongLocalReport = CStr(LocalReportDate)
                    GetMaxFDP(LocalReport, PrevDutyChk)
                    If Rank = "2" Then
                        MaxFDP = MaxFDP.AddHours(1)
                    End If
                    MostLimiting = MaxFDP
                End If
            End If

            ' MaxFDP is set back to MostLimiting because the GetMaxFDP calls above leave MaxFDP at
            ' whatever they computed last, which on the standby path is not the chosen limit.
            RptTime.Text = Format(ReportGMT, "t")
            GMTReport = ReportGMT
            MaxFDP = MostLimiting

            ' A block-window end earlier than its start crosses midnight, so it moves to the next
            ' day. The end is widened to a full date only to compare it with the off-duty time,
            ' then set back to short-time text for display and for later runs.
            If BlockWindowEnd <> "" Then
                BlockWindowchk.Checked = True
                OtherDetailsWarn.Visible = True
                OtherDetailsWarn.BackColor = Color.DarkOrange
                If CDate(BlockWindowEnd) < CDate(BlockWindowStart) Then
                    AddADay = 1
                Else
                    AddADay = 0
                End If

                ResDate = New DateTime(Year(CDate(RptDate.Text).AddDays(AddADay)), Month(CDate(RptDate.Text).AddDays(AddADay)), Day(CDate(RptDate.Text).AddDays(AddADay)), Hour(CDate(BlockWindowEnd)), Minute(CDate(BlockWindowEnd)), 0)
                BlockWindowEnd = CStr(ResDate)
                If CDate(BlockWindowEnd) < OffDutyGMT Then
                    BlockWindowEnd = Format(CDate(BlockWindowEnd), "t")
                    MessageBox.Show("You are working outside your Block Window" & vbCrLf & "that ends at " & BlockWindowEnd & "G, and your Off Duty" & vbCrLf & "is " & Format(OffDutyGMT, "t") & "G.", "RosterLog - Block Window")
                End If
                BlockWindowEnd = Format(CDate(BlockWindowEnd), "t")
            End If

            ' The start is compared with the report as times of day, after both have passed
            ' through short-time text.
            If BlockWindowStart <> "" Then

                If CDate(BlockWindowStart) > CDate(Format(ReportGMT, "t")) Then
                    MessageBox.Show("You are working outside your Block Window" & vbCrLf & "that starts at " & BlockWindowStart & "G.", "RosterLog - Block Window")
                End If
            End If

            'check to see if preceded by split duty
            Dim SplitDutyStart As String
            Dim SplitDutyEnd As String
            Dim StopWriting As DateTime
            Dim Splitchk As Integer
            Dim ExtraTime As TimeSpan
            Dim ExtraTime2 As DateTime
            ' When several split flags are set, the highest-numbered one wins. The rest period
            ' runs from that sector's arrival to the next sector's departure, using actual times
            ' when the arrival has one.
            SplitDutyStart = ""
            SplitDutyEnd = ""
            StopWriting = Nothing
            Splitchk = 0
            If Split1 = True Then Splitchk = 1
            If Split2 = True Then Splitchk = 2
            If Split3 = True Then Splitchk = 3
            If Split4 = True Then Splitchk = 4
            If Split5 = True Then Splitchk = 5
            If Splitchk = 1 Then
                If Sec1ATA = "" Then
                    SplitDutyStart = Sec1STA
                    SplitDutyEnd = Sec2STD
                Else
                    SplitDutyStart = Sec1ATA
                    SplitDutyEnd = Sec2ATD
                End If
            ElseIf Splitchk = 2 Then

                If Sec2ATA = "" Then
                    SplitDutyStart = Sec2STA
                    SplitDutyEnd = Sec3STD
                Else
                    SplitDutyStart = Sec2ATA
                    SplitDutyEnd = Sec3ATD
                End If
            ElseIf Splitchk = 3 Then
                If Sec3ATA = "" Then
                    SplitDutyStart = Sec3STA
                    SplitDutyEnd = Sec4STD
                Else
                    SplitDutyStart = Sec3ATA
                    SplitDutyEnd = Sec4ATD
                End If

            ElseIf Splitchk = 4 Then
                If Sec4ATA = "" Then
                    SplitDutyStart = Sec4STA
                    SplitDutyEnd = Sec5STD
                Else
                    SplitDutyStart = Sec4ATA
                    SplitDutyEnd = Sec5ATD
                End If

            ElseIf Splitchk = 5 Then
                If Sec5ATA = "" Then
                    SplitDutyStart = Sec5STA
                    SplitDutyEnd = Sec6STD
                Else
                    SplitDutyStart = Sec5ATA
                    SplitDutyEnd = Sec6ATD
                End If
            End If

            If Splitchk <> 0 Then
                ' GetSplit returns the time credited, and only a result over 1:30 extends MaxFDP
                ' by it. Example: a 02:00 result turns a 10:00 maximum into 12:00, and the notes
                ' text is replaced.
                StopWriting = GetSplit(CDate(SplitDutyStart), CDate(SplitDutyEnd))
                If StopWriting > #1:30:00 AM# Then

                    'give extra time
                    ExtraTime = New TimeSpan(Hour(StopWriting), Minute(StopWriting), 0)
                    ExtraTime2 = MaxFDP.Add(ExtraTime)
                    NotesWarn.Visible = True
                    NotesWarn.BackColor = Color.DarkOrange
                    NotesHeading.Text = "Split Duty Max FDP Calculation"
                    NotesText.Text = "Max FDP - " & Format(MaxFDP, "t") & vbCrLf & "1/2 Rest Period - " & Format(StopWriting, "t") & vbCrLf & "New FDP - " & Format(ExtraTime2, "t")
                    MaxFDP = ExtraTime2

                End If

            End If

            ' With no operating sectors, the maximum box is hidden and MaxFDP is set to 04:00. The
            ' actual FDP below is then set to 02:00, which gives a 120-minute margin, so the
            ' normal colours always show.
            If PrevDutyChk = 0 Then
                MFDP.Text = ""
                MaxFDP = #4:00:00 AM#
            Else
                MFDP.Text = Format(MaxFDP, "t")
            End If


            ProgBar1.Value = ProgBar1.Value + 5
            'last operating sector
            Dim CallTime As String
            Dim DeptimeCall As String
            Dim OffTime As String
            CallTime = ""
            DeptimeCall = ""

            ' Each later operating sector overwrites the previous one, so these end up holding the
            ' last operating, non-Private sector's arrival times.
            If Sec1Dty = "PNF" Or Sec1Dty = "PF" Or Sec1Dty = "P2" Or Sec1Dty = "P1S" Or Sec1Dty = "Observer" Then
                If Sec1FltNo <> "Private" Then
                    CallTime = Sec1STA
                    DeptimeCall = Sec1ATA
                End If
            End If

            If Sec2Dty = "PNF" Or Sec2Dty = "PF" Or Sec2Dty = "P2" Or Sec2Dty = "P1S" Or Sec2Dty = "Observer" Then
                If Sec2FltNo <> "Private" Then
                    CallTime = Sec2STA
                    DeptimeCall = Sec2ATA
                End If
            End If

            If Sec3Dty = "PNF" Or Sec3Dty = "PF" Or Sec3Dty = "P2" Or Sec3Dty = "P1S" Or Sec3Dty = "Observer" Then
                If Sec3FltNo <> "Private" Then
                    CallTime = Sec3STA
                    DeptimeCall = Sec3ATA
                End If
            End If

            If Sec4Dty = "PNF" Or Sec4Dty = "PF" Or Sec4Dty = "P2" Or Sec4Dty = "P1S" Or Sec4Dty = "Observer" Then
                If Sec4FltNo <> "Private" Then
                    CallTime = Sec4STA
                    DeptimeCall = Sec4ATA
                End If
            End If

            If Sec5Dty = "PNF" Or Sec5Dty = "PF" Or Sec5Dty = "P2" Or Sec5Dty = "P1S" Or Sec5Dty = "Observer" Then
                If Sec5FltNo <> "Private" Then
                    CallTime = Sec5STA
                    DeptimeCall = Sec5ATA
                End If
            End If

            If Sec6Dty = "PNF" Or Sec6Dty = "PF" Or Sec6Dty = "P2" Or Sec6Dty = "P1S" Or Sec6Dty = "Observer" Then
                If Sec6FltNo <> "Private" Then
                    CallTime = Sec6STA
                    DeptimeCall = Sec6ATA
                End If
            End If


            ' The actual arrival is preferred; with no operating sector at all, the off time
            ' becomes "00:00".
            OffTime = ""
            If DeptimeCall = "" Then
                OffTime = CallTime
            Else
                OffTime = DeptimeCall
            End If

            If OffTime = "" Then
                OffTime = "00:00"
            End If

            ' This uses the same text comparison as for the last arrival: an off time that sorts
            ' before the anchor departure falls after midnight.
            If OffTime < LHSectorDeptime Then
                AddADay = 1
            Else
                AddADay = 0
            End If

            Dim LastArrival As DateTime
            Dim ReportDay As DateTime
            Dim NewReport As DateTime
            Dim DutyMinutes As Long
            Dim ActualFDP As DateTime
            Dim FDPMargin As Long
            Dim RedWarning As Integer
            Dim LimTimeTest As Integer

            ' The actual FDP runs from the report to the last operating arrival, not to off duty.
            ' The report date moves back a day when the report fell before midnight. Example: a
            ' 05:15 report and a 14:45 arrival on the same day give 570 minutes, shown as 09:30.
            LastArrival = New DateTime(Year(CDate(RptDate.Text).AddDays(AddADay)), Month(CDate(RptDate.Text).AddDays(AddADay)), Day(CDate(RptDate.Text).AddDays(AddADay)), Hour(CDate(OffTime)), Minute(CDate(OffTime)), 0)
            If ReportPrevDay = 1 Then
                ReportDay = CDate(RptDate.Text).AddDays(-1)
            Else
                ReportDay = CDate(RptDate.Text)
            End If
            NewReport = New DateTime(Year(ReportDay), Month(ReportDay), Day(ReportDay), Hour(ReportGMT), Minute(ReportGMT), 0)
            ' NewLongReport keeps the full report date and time for the planned-duty figure after
            ' the branches.
            NewLongReport = NewReport
            DutyMinutes = DateDiff(DateInterval.Minute, NewReport, LastArrival)
            ' Counted in ticks, 615 minutes becomes 10:15 on 1 Jan 0001, and "t" shows only that
            ' time of day. A negative minute count throws, so LastArrival must not come before
            ' NewReport. A duty of 24 hours or more shows only the part past whole days.
            ActualFDP = New DateTime(DutyMinutes * TimeSpan.TicksPerMinute)
            If PrevDutyChk = 0 Then
                AFDP.Text = ""
                ActualFDP = #2:00:00 AM#
            Else
                AFDP.Text = Format(ActualFDP, "t")
            End If
            ' Both values sit on the first day of year 1, so the minute difference is the margin.
            ' Under zero is red and sets RedWarning, under 61 is orange, and anything else uses
            ' normal colours; FDPMarker keeps the colour's name. Example: a maximum of 11:00
            ' against an actual 10:15 gives 45, so orange.
            FDPMargin = DateDiff(DateInterval.Minute, ActualFDP, MaxFDP)
            RedWarning = 0
            LimTimeTest = 0
            If FDPMargin < 0 Then
                FDPMarker = "Red"
                AFDP.ForeColor = Color.Red
                AFDPlbl.ForeColor = Color.Red
                FltRptWarn.Visible = True
                FltRptWarn.BackColor = Color.Red
                RedWarning = 1
            ElseIf FDPMargin < 61 Then
                FDPMarker = "Orange"
                AFDP.ForeColor = Color.DarkOrange
                AFDPlbl.ForeColor = Color.DarkOrange
                FltRptWarn.Visible = True
                FltRptWarn.BackColor = Color.DarkOrange
            Else
                FDPMarker = "Black"
                AFDP.ForeColor = Color.Blue
                AFDPlbl.ForeColor = Color.Blue
            End If

            'duty credit for early standby report
            Dim LocalReportTime As DateTime
            Dim NightEnd As DateTime
            Dim NightCredit As Long
            ' LocalReportTime keeps only the time of day of the report held in LongLocalReport.
            LocalReportTime = CDate(LongLocalReport)
            LocalReportTime = CDate(Format(LocalReportTime, "t"))
            ' A home standby starting before 08:00 local earns a credit of half the minutes from
            ' its start to the second report, capped at 08:00. SecondLocalReport is 00:00 when no
            ' second report was computed in this run, because it is reset after duty today is
            ' worked out; that case runs to 08:00. Example: a 05:00 start with a 07:00 report
            ' gives 120 / 2 = 60 minutes.
            If Sec1Dty = "StbyM" And Hour(CDate(LongLocalReport)) < 8 Then
                SecondLocalReport = CDate(Format(SecondLocalReport, "t"))
                If SecondLocalReport = CDate("0:00:00") Then
                    NightEnd = #8:00:00 AM#
                ElseIf SecondLocalReport > #8:00:00 AM# Then
                    NightEnd = #8:00:00 AM#
                Else
                    NightEnd = SecondLocalReport
                End If
                NightCredit = CLng(DateDiff(DateInterval.Minute, LocalReportTime, NightEnd) / 2)
            Else
                NightCredit = 0
            End If

            Dim SchArrival As DateTime
            Dim DegradeHours As Double
            Dim SchOffDutyBase As DateTime
            Dim BSTHours As Double
            Dim RosOffDutyTime As DateTime
            Dim LateLimit As DateTime
            Dim LateCredit As Long
            Dim DutyMins As Long
            Dim DutyTodayTime As DateTime

            ' The rostered off-duty time is the scheduled last arrival plus the time allowed after
            ' arrival, shifted by the daylight-saving hour. A standby-only day whose rostered off
            ' time is 22:00 or later earns half the minutes past 22:00. Example: a rostered 23:00
            ' off gives 30 minutes.
            SchArrival = CDate(StandbyArrTime)
            DegradeHours = Hour(StandbyDiv) + Minute(StandbyDiv) / 60
            SchOffDutyBase = SchArrival.AddHours(DegradeHours)
            BSTHours = Hour(GMTBST)
            RosOffDutyTime = DateAdd(DateInterval.Hour, BSTHours, SchOffDutyBase)
            If Sec1Dty = "StbyM" And Sec2Dty = "" And Hour(RosOffDutyTime) > 21 Then
                LateLimit = #10:00:00 PM#
                LateCredit = CLng(DateDiff(DateInterval.Minute, LateLimit, RosOffDutyTime) / 2)
            Else
                LateCredit = 0
            End If
            ' Duty today runs from report to off duty, plus any standby length, minus both
            ' credits. Example: a 06:00 report and 15:00 off with no standby or credits give 540
            ' minutes, shown as 09:00.
            DutyMins = DateDiff(DateInterval.Minute, NewReport, OffDutyGMT)
            DutyMins = DutyMins + Hour(StandbyDuty) * 60 + Minute(StandbyDuty) - NightCredit - LateCredit
            ' This uses the same tick conversion as the actual FDP, with the same limits.
            DutyTodayTime = New DateTime(DutyMins * TimeSpan.TicksPerMinute)
            DutyToday.Text = Format(DutyTodayTime, "t")
            ' Resetting SecondLocalReport makes the next run see 00:00 unless the standby path
            ' sets it again.
            SecondLocalReport = CDate("00:00:00")

            'next available
            Dim NextAvailable As DateTime
            Dim MinRest As DateTime
            Dim MinRestSecs As Double
            Dim DutySecs As Double
            Dim AwayFlag As Integer
            NextAvailable = Nothing
            ' Rest is the longer of today's duty length and the minimum rest, which is the base or
            ' away value chosen by the arrival airport. Example: 13:00 of duty against a 12:00
            ' minimum puts the next availability 13 hours after off duty.
            If StandbyAirport <> MiBase Then
                MinRest = MiMinRestAway
            Else
                MinRest = MiMinRestBase
            End If
            MinRestSecs = Hour(MinRest) * 3600 + Minute(MinRest) * 60
            DutySecs = Hour(DutyTodayTime) * 3600 + Minute(DutyTodayTime) * 60
            If MinRest < DutyTodayTime Then
                NextAvailable = DateAdd("s", DutySecs, OffDutyGMT)
            Else
                NextAvailable = DateAdd("s", MinRestSecs, OffDutyGMT)
            End If
            NextAv.Text = Format(NextAvailable, "t")
            ' AwayFlag is 0 for MiBase or MiJT and 1 otherwise. It picks the rest limits, the
            ' company duty minimum and the allowance periods.
            If StandbyAirport = MiBase Or StandbyAirport = MiJT Then
                AwayFlag = 0
            Else
                AwayFlag = 1
            End If

            'next day's duty
            Dim NextDay As DateTime
            Dim NextExists As Boolean
            Dim NextDuty As String
            Dim NextReport As DateTime
            Dim RestMinutes As Long
            NextDay = CDate(RptDate.Text).AddDays(1)
            j = 1
            ' Only the first three fields of the next day's record are read: its duty, its flying
            ' and its report time or duty code. The duty and flying values are kept in Duty2day
            ' and Fly2day, and any read failure treats the day as off.
            NextExists = System.IO.File.Exists(Replace("My Documents\RosterLog\LogBook\" & Format(NextDay, "yy MM dd") & ".rld", "\", "/"))
            If NextExists Then
                Try
                    inFile3 = New System.IO.StreamReader("My Documents\RosterLog\LogBook\" & Format(NextDay, "yy MM dd") & ".rld")
                    Array.Clear(Stringy, 1, 4)
                    Try
                        Do While j <> 4
                            If inFile3.Peek = 34 Or inFile3.Peek = 35 Then
                                OneInteg = inFile3.Read
                            End If
                            If inFile3.Peek = 34 Then
                                OneInteg = inFile3.Read
                            End If
                            Do While inFile3.Peek <> 44
                                OneInteg = inFile3.Read
                                String1 = String1 & Chr(OneInteg)
                                If inFile3.Peek = 34 Or inFile3.Peek = 35 Then
                                    OneInteg = inFile3.Read
                                End If
                            Loop
                            OneInteg = inFile3.Read
                            Stringy(j) = String1
                            String1 = ""
                            j = j + 1
                        Loop
                    Catch ex As Exception
                        String1 = ""
                    End Try
                    inFile3.Close()
                    Duty2day = Stringy(1)
                    Fly2day = Stringy(2)
                    NextDuty = Stringy(3)
                    NextAc.Text = NextDuty
                Catch ex As Exception
                    NextAc.Text = "Off"
                    NextDuty = "Off"
                End Try
            Else
                NextAc.Text = "Off"
                NextDuty = "Off"
            End If

            ' A non-working next day has no report to check rest against.
            If NextDuty = "Off" Or NextDuty = "Leave" Or NextDuty = "Sick" Or NextDuty = "CDR" Or NextDuty = "Reserve" Or NextDuty = "LO" Or NextDuty = "DFOD" Or NextDuty = "DODR" Or NextDuty = "Previous" Or NextDuty = "History" Then
                NextAc.Text = NextDuty
                NextAc.ForeColor = Color.Blue
                NextActlbl.ForeColor = Color.Blue
                RestMarker = "Black"
            Else
                ' A working next day holds its report time in field 3, and it is placed on the
                ' next calendar day. Under zero minutes of rest is red; under 61 is orange,
                ' without replacing a red banner; over the base or away threshold is green.
                ' Example: available at 20:00 with a 20:45 next report gives 45, so orange.
                NextReport = New DateTime(Year(NextDay), Month(NextDay), Day(NextDay), Hour(CDate(NextDuty)), Minute(CDate(NextDuty)), 0)
                RestMinutes = DateDiff(DateInterval.Minute, NextAvailable, NextReport)
                If RestMinutes < 0 Then
                    RestMarker = "Red"
                    NextAc.ForeColor = Color.Red
                    NextActlbl.ForeColor = Color.Red
                    FltRptWarn.Visible = True
                    FltRptWarn.BackColor = Color.Red
                    RedWarning = 1
                ElseIf RestMinutes < 61 Then
                    RestMarker = "Orange"
                    NextAc.ForeColor = Color.DarkOrange
                    NextActlbl.ForeColor = Color.DarkOrange
                    If RedWarning = 0 Then
                        FltRptWarn.Visible = True
                        FltRptWarn.BackColor = Color.DarkOrange
                    End If
                ElseIf RestMinutes > CDbl(MaxBaseMin) And AwayFlag = 0 Then
                    RestMarker = "Green"
                    NextAc.ForeColor = Color.Green
                    NextActlbl.ForeColor = Color.Green
                ElseIf RestMinutes > CDbl(MaxAwayMin) And AwayFlag = 1 Then
                    RestMarker = "Green"
                    NextAc.ForeColor = Color.Green
                    NextActlbl.ForeColor = Color.Green
                Else
                    RestMarker = "Black"
                    NextAc.ForeColor = Color.Blue
                    NextActlbl.ForeColor = Color.Blue
                End If
            End If

            ' Days with airport standby or instructor simulator work count at least 04:00 of
            ' flying.
            If Sec1Dty = "StbyA" Or Sec2Dty = "StbyA" Or Sec3Dty = "StbyA" Or Sec4Dty = "StbyA" Or Sec5Dty = "StbyA" Or Sec6Dty = "StbyA" Or Sec1Dty = "Sim (Instructor)" Or Sec2Dty = "Sim (Instructor)" Or Sec3Dty = "Sim (Instructor)" Or Sec4Dty = "Sim (Instructor)" Or Sec5Dty = "Sim (Instructor)" Or Sec6Dty = "Sim (Instructor)" Then
                If SumOfCDP < #4:00:00 AM# Then
                    SumOfCDP = #4:00:00 AM#
                    FlyToday.Text = Format(SumOfCDP, "t")
                End If
            End If

            ' Rolling totals are worked out once DutyToday and FlyToday hold their final values.
            GetRollingTotals()

            'company duty period
            Dim MinCompanyDP As DateTime
            Dim CompanyExtra As TimeSpan
            Dim CompanyFDP As DateTime
            Dim MaxCompDP As DateTime
            Dim CompanyMargin As Long
            ' With Company 0, the company duty limit is the maximum FDP plus 1:30, but no less
            ' than 11:00 at base or 12:15 away. A home standby followed by a duty uses the chosen
            ' limit plus 6 hours. With no operating sectors the limit box is cleared and 23:00 is
            ' used. Example: a 10:00 maximum gives 11:30, which is above 11:00.
            If AwayFlag = 0 Then
                MinCompanyDP = #11:00:00 AM#
            Else
                MinCompanyDP = #12:15:00 PM#
            End If
            CompanyExtra = New TimeSpan(1, 30, 0)
            CompanyFDP = MaxFDP.Add(CompanyExtra)
            If Company = 0 Then
                If Sec1Dty = "StbyM" And Sec2Dty <> "" And Sec2Dty <> "Private" Then
                    MaxCompDP = MostLimiting.AddHours(6)
                ElseIf CompanyFDP > MinCompanyDP Then
                    MaxCompDP = CompanyFDP
                Else
                    MaxCompDP = MinCompanyDP
                End If
                MaxCompanyDP.Text = Format(MaxCompDP, "t")
                If PrevDutyChk = 0 Then
                    MaxCompanyDP.Text = ""
                    MaxCompDP = #11:00:00 PM#
                End If
                CompanyMargin = DateDiff(DateInterval.Minute, DutyTodayTime, MaxCompDP)
                ' A margin under 60 minutes is orange, under zero becomes red, and over 60
                ' restores the normal colours and hides the limit. Exactly 60 leaves the colours
                ' as they were. Example: a 12:30 limit with 12:00 of duty gives 30, so orange.
                If CompanyMargin < 60 Then
                    CDPMarker = "Orange"
                    DutyToday.ForeColor = Color.DarkOrange
                    DutyTodaylbl.ForeColor = Color.DarkOrange
                    MaxCompanyDP.ForeColor = Color.DarkOrange
                    MaxCompFDPlbl.ForeColor = Color.DarkOrange
                    MaxCompanyDP.Visible = True
                    MaxCompFDPlbl.Visible = True
                    If RedWarning = 0 Then
                        FltRptWarn.Visible = True
                        FltRptWarn.BackColor = Color.DarkOrange
                    End If
                End If
                If CompanyMargin < 0 Then
                    CDPMarker = "Red"
                    DutyToday.ForeColor = Color.Red
                    DutyTodaylbl.ForeColor = Color.Red
                    MaxCompanyDP.ForeColor = Color.Red
                    MaxCompFDPlbl.ForeColor = Color.Red
                    FltRptWarn.Visible = True
                    FltRptWarn.BackColor = Color.Red
                    RedWarning = 1
                    MaxCompanyDP.Visible = True
                    MaxCompFDPlbl.Visible = True
                End If
                If CompanyMargin > 60 Then
                    CDPMarker = "Black"
                    DutyToday.ForeColor = Color.Blue
                    MaxCompFDPlbl.ForeColor = Color.Navy
                    MaxCompanyDP.ForeColor = Color.Navy
                    MaxCompanyDP.Visible = False
                    MaxCompFDPlbl.Visible = False
                End If
            End If

            ProgBar1.Value = ProgBar1.Value + 5

            ' Companies 0 and 4 are paid an hourly allowance, and company 1 is paid per sector;
            ' any other value of Company skips allowances.
            If Company = 0 Or Company = 4 Then
                Dim OnDutyStart As DateTime
                Dim MidnightStart As DateTime
                Dim OffDutyEnd As DateTime
                Dim EndOfReportDay As DateTime
                Dim Mins1 As Long
                Dim Hours1 As Long
                Dim Part1 As Double
                Dim RegionUsed As Integer
                Dim OnDutyStart2 As DateTime
                Dim OffDutyEnd2 As DateTime
                Dim Mins2 As Single
                Dim Hours2 As Single
                Dim Part2 As Double

                j = 1
                Try
                    ' The allowance file holds six groups of domestic rate, international rate and
                    ' start date in fields 1 to 18, followed by six long-haul rates in fields 19
                    ' to 24. Missing long-haul rates become zero. Checking from the sixth group
                    ' down, the first start date that the report date is strictly after picks the
                    ' group.
                    inFile7 = New System.IO.StreamReader("My Documents\RosterLog\Timetable\Allowances.rlt")
                    Array.Clear(Stringy, 1, 25)
                    Try
                        Do While j <> 25
                            If inFile7.Peek = 34 Or inFile7.Peek = 35 Then
                                OneInteg = inFile7.Read
                            End If
                            If inFile7.Peek = 34 Then
                                OneInteg = inFile7.Read
                            End If
                            Do While inFile7.Peek <> 44
                                OneInteg = inFile7.Read
                                String1 = String1 & Chr(OneInteg)
                                If inFile7.Peek = 34 Or inFile7.Peek = 35 Then
                                    OneInteg = inFile7.Read
                                End If
                            Loop
                            OneInteg = inFile7.Read
                            Stringy(j) = String1
                            String1 = ""
                            j = j + 1
                        Loop
                    Catch ex4 As Exception
                        String1 = ""

                    End Try
                    inFile7.Close()
                Catch ex4 As Exception
                    MessageBox.Show("Allowance rates not saved.", "RosterLog - Allowance Error")
                    GoTo NoDuty
                End Try

                DomAllow = Stringy(1)
                IntAllow = Stringy(2)
                StartAllow = CDate(Stringy(3))
                DomAllow2 = Stringy(4)
                IntAllow2 = Stringy(5)
                StartAllow2 = CDate(Stringy(6))
                DomAllow3 = Stringy(7)
                IntAllow3 = Stringy(8)
                StartAllow3 = CDate(Stringy(9))
                DomAllow4 = Stringy(10)
                IntAllow4 = Stringy(11)
                StartAllow4 = CDate(Stringy(12))
                DomAllow5 = Stringy(13)
                IntAllow5 = Stringy(14)
                StartAllow5 = CDate(Stringy(15))
                DomAllow6 = Stringy(16)
                IntAllow6 = Stringy(17)
                StartAllow6 = CDate(Stringy(18))

                LHAllow = Stringy(19)
                LHAllow2 = Stringy(20)
                LHAllow3 = Stringy(21)
                LHAllow4 = Stringy(22)
                LHAllow5 = Stringy(23)
                LHAllow6 = Stringy(24)
                If LHAllow = "" Then
                    LHAllow = "0"
                    LHAllow2 = "0"
                    LHAllow3 = "0"
                    LHAllow4 = "0"
                    LHAllow5 = "0"
                    LHAllow6 = "0"
                End If

                If CDate(RptDate.Text) > StartAllow6 Then
                    MiAllowDom = DomAllow6
                    MiAllowInt = IntAllow6
                    MiAllowLH = LHAllow6
                ElseIf CDate(RptDate.Text) > StartAllow5 Then
                    MiAllowDom = DomAllow5
                    MiAllowInt = IntAllow5
                    MiAllowLH = LHAllow5
                ElseIf CDate(RptDate.Text) > StartAllow4 Then
                    MiAllowDom = DomAllow4
                    MiAllowInt = IntAllow4
                    MiAllowLH = LHAllow4
                ElseIf CDate(RptDate.Text) > StartAllow3 Then
                    MiAllowDom = DomAllow3
                    MiAllowInt = IntAllow3
                    MiAllowLH = LHAllow3
                ElseIf CDate(RptDate.Text) > StartAllow2 Then
                    MiAllowDom = DomAllow2
                    MiAllowInt = IntAllow2
                    MiAllowLH = LHAllow2
                Else
                    MiAllowDom = DomAllow
                    MiAllowInt = IntAllow
                    MiAllowLH = LHAllow
                End If

                ' Different region codes at the two airports, combined with a start away from
                ' base, split the allowance into two periods.
                If LHLat <> StandbyLat Then
                    DifferentRegion = 1
                End If
                ' A start from MiBase or MiJT runs the allowance from the report; a start
                ' elsewhere runs it from midnight of the report day. It ends at off duty when the
                ' arrival airport is base, and at 23:59 otherwise. In the split case the first
                ' period ends at the report.
                MidnightStart = New DateTime(Year(NewReport), Month(NewReport), Day(NewReport), 0, 0, 0)
                If LHSectorDeparture = MiBase Or LHSectorDeparture = MiJT Then
                    OnDutyStart = NewReport
                Else
                    OnDutyStart = MidnightStart
                End If
                OnDutyDate1.Text = Format(OnDutyStart, "dd/MM/yy")
                OnDutyTime1.Text = Format(OnDutyStart, "t")
                EndOfReportDay = New DateTime(Year(NewReport), Month(NewReport), Day(NewReport), 23, 59, 0)
                If OnDutyStart = MidnightStart And AwayFlag = 1 And DifferentRegion = 1 Then
                    OffDutyEnd = NewReport
                    SecondDay = 1
                ElseIf AwayFlag = 0 Then
                    OffDutyEnd = OffDutyGMT
                Else
                    OffDutyEnd = EndOfReportDay
                End If
                OffDutyDate1.Text = Format(OffDutyEnd, "dd/MM/yy")
                OffDutyTime1.Text = Format(OffDutyEnd, "t")
                ' The hours paid are the whole hours, plus one more when the leftover reaches
                ' about half an hour. Example: 06:10 to 15:45 is 575 minutes, which is 9 whole
                ' hours with 0.58 over, so 10 hours are paid.
                Mins1 = DateDiff(DateInterval.Minute, OnDutyStart, OffDutyEnd)
                Hours1 = DateDiff(DateInterval.Hour, OnDutyStart, OffDutyEnd)
                Part1 = Mins1 / 60 - Hours1
                If Part1 > 0.4999 Then
                    Hours1 = Hours1 + 1
                End If
                NoHours1.Text = Format(Hours1, "0")
                ' A standby-only day and an office duty pay no allowance. Otherwise the region is
                ' the departure's, unless the departure is MiBase, in which case it is the
                ' arrival's. Code 0 takes the domestic rate, 1 the international rate and 2 the
                ' long-haul rate, and any other code gets no rate.
                If LHSectorType = "StbyM" And SecondType = "" Then
                    RateApplicable1 = 0
                ElseIf LHSectorType = "Office" Then
                    RateApplicable1 = 0
                Else
                    If LHSectorDeparture <> MiBase Then
                        RegionUsed = LHLat
                    Else
                        RegionUsed = StandbyLat
                    End If
                    If RegionUsed = 0 Then
                        RateApplicable1 = CSng(MiAllowDom)
                    End If
                    If RegionUsed = 1 Then
                        RateApplicable1 = CSng(MiAllowInt)
                    End If
                    If RegionUsed = 2 Then
                        RateApplicable1 = CSng(MiAllowLH)
                    End If
                End If
                ' The value is rate times hours, shown in the two boxes as fixed 68% and 32%
                ' shares.
                RateValue1.Text = Format(RateApplicable1, "£0.00")
                Value1.Text = Format(RateApplicable1 * Hours1, "£0.00")
                NonTax681.Text = Format(0.68 * (RateApplicable1 * Hours1), "£0.00")
                Taxable321.Text = Format(0.32 * (RateApplicable1 * Hours1), "£0.00")

                ' The second period runs from the report to 23:59 away or to off duty at base, at
                ' the arrival airport's region rate.
                If SecondDay = 1 Then
                    OnDutyStart2 = NewReport
                    OnDutyDate2.Text = Format(OnDutyStart2, "dd/MM/yy")
                    OnDutyTime2.Text = Format(OnDutyStart2, "t")
                    If AwayFlag = 1 Then
                        OffDutyEnd2 = EndOfReportDay
                    Else
                        OffDutyEnd2 = OffDutyGMT
                    End If
                    OffDutyDate2.Text = Format(OffDutyEnd2, "dd/MM/yy")
                    OffDutyTime2.Text = Format(OffDutyEnd2, "t")
                    Mins2 = DateDiff(DateInterval.Minute, OnDutyStart2, OffDutyEnd2)
                    Hours2 = DateDiff(DateInterval.Hour, OnDutyStart2, OffDutyEnd2)
                    Part2 = Mins2 / 60 - Hours2
                    If Part2 > 0.49999 Then
                        Hours2 = Hours2 + 1
                    End If
                    NoHours2.Text = Format(Hours2, "0")
                    If StandbyLat = 0 Then
                        RateApplicable2 = CSng(MiAllowDom)
                    End If
                    If StandbyLat = 1 Then
                        RateApplicable2 = CSng(MiAllowInt)
                    End If
                    If StandbyLat = 2 Then
                        RateApplicable2 = CSng(MiAllowLH)
                    End If
                    RateValue2.Text = Format(RateApplicable2, "£0.00")
                    Value2.Text = Format(RateApplicable2 * Hours2, "£0.00")
                    NonTax682.Text = Format(0.68 * (RateApplicable2 * Hours2), "£0.00")
                    Taxable322.Text = Format(0.32 * (RateApplicable2 * Hours2), "£0.00")
                End If

                ' The claim boxes appear only once a period exists, and a day that is only airport
                ' standby hides the two claim boxes again.
                If Sec1Dty = "StbyA" Or Sec2Dty = "StbyA" Or Sec3Dty = "StbyA" Or Sec4Dty = "StbyA" Or Sec5Dty = "StbyA" Or Sec6Dty = "StbyA" Then
                    AptStby.Visible = True
                End If

                If OnDutyDate1.Text <> "" Then
                    NonTaxPaid1.Visible = True
                    Taxable1.Visible = True
                    chbxOtherExpenses.Visible = True
                    txtOtherExpenses.Visible = True
                    If Sec1Dty = "StbyA" And Sec2Dty = "" Then
                        NonTaxPaid1.Visible = False
                        Taxable1.Visible = False
                    End If
                End If
                If SecondDay = 1 Then
                    NonTaxPaid2.Visible = True
                    Taxable2.Visible = True
                End If

            ElseIf Company = 1 Then
                Dim RateA As String
                Dim RateA2 As String
                Dim RateA3 As String
                Dim RateA4 As String
                Dim RateA5 As String
                Dim RateA6 As String
                Dim RateB As String
                Dim RateB2 As String
                Dim RateB3 As String
                Dim RateB4 As String
                Dim RateB5 As String
                Dim RateB6 As String
                Dim NightStopRate As String
                Dim NightStopRate2 As String
                Dim NightStopRate3 As String
                Dim NightStopRate4 As String
                Dim NightStopRate5 As String
                Dim NightStopRate6 As String
                Dim CurrentRateA As String
                Dim CurrentRateB As String
                Dim CurrentNightStop As Integer
                Dim SectorRate As Integer
                Dim SectorPay As String

                j = 1
                Try
                    ' This file holds six groups of start date, rate A, rate B and night-stop
                    ' amount in fields 1 to 24, and a group is chosen by the same strict
                    ' start-date test.
                    inFile7 = New System.IO.StreamReader("My Documents\RosterLog\Timetable\Allowancesbaby.rlt")
                    Array.Clear(Stringy, 1, 25)
                    Try
                        Do While j <> 25
                            If inFile7.Peek = 34 Or inFile7.Peek = 35 Then
                                OneInteg = inFile7.Read
                            End If
                            If inFile7.Peek = 34 Then
                                OneInteg = inFile7.Read
                            End If
                            Do While inFile7.Peek <> 44
                                OneInteg = inFile7.Read
                                String1 = String1 & Chr(OneInteg)
                                If inFile7.Peek = 34 Or inFile7.Peek = 35 Then
                                    OneInteg = inFile7.Read
                                End If
                            Loop
                            OneInteg = inFile7.Read
                            Stringy(j) = String1
                            String1 = ""
                            j = j + 1
                        Loop
                    Catch ex4 As Exception
                        String1 = ""

                    End Try
                    inFile7.Close()
                Catch ex4 As Exception
                    MessageBox.Show("Allowance rates not saved.", "RosterLog - Allowance Error")
                    GoTo NoDuty
                End Try

                StartAllow = CDate(Stringy(1))
                RateA = Stringy(2)
                RateB = Stringy(3)
                NightStopRate = Stringy(4)
                StartAllow2 = CDate(Stringy(5))
                RateA2 = Stringy(6)
                RateB2 = Stringy(7)
                NightStopRate2 = Stringy(8)
                StartAllow3 = CDate(Stringy(9))
                RateA3 = Stringy(10)
                RateB3 = Stringy(11)
                NightStopRate3 = Stringy(12)
                StartAllow4 = CDate(Stringy(13))
                RateA4 = Stringy(14)
                RateB4 = Stringy(15)
                NightStopRate4 = Stringy(16)
                StartAllow5 = CDate(Stringy(17))
                RateA5 = Stringy(18)
                RateB5 = Stringy(19)
                NightStopRate5 = Stringy(20)
                StartAllow6 = CDate(Stringy(21))
                RateA6 = Stringy(22)
                RateB6 = Stringy(23)
                NightStopRate6 = Stringy(24)

                If CDate(RptDate.Text) > StartAllow6 Then
                    CurrentRateA = RateA6
                    CurrentRateB = RateB6
                    CurrentNightStop = CInt(NightStopRate6)
                ElseIf CDate(RptDate.Text) > StartAllow5 Then
                    CurrentRateA = RateA5
                    CurrentRateB = RateB5
                    CurrentNightStop = CInt(NightStopRate5)
                ElseIf CDate(RptDate.Text) > StartAllow4 Then
                    CurrentRateA = RateA4
                    CurrentRateB = RateB4
                    CurrentNightStop = CInt(NightStopRate4)
                ElseIf CDate(RptDate.Text) > StartAllow3 Then
                    CurrentRateA = RateA3
                    CurrentRateB = RateB3
                    CurrentNightStop = CInt(NightStopRate3)
                ElseIf CDate(RptDate.Text) > StartAllow2 Then
                    CurrentRateA = RateA2
                    CurrentRateB = RateB2
                    CurrentNightStop = CInt(NightStopRate2)
                Else
                    CurrentRateA = RateA
                    CurrentRateB = RateB
                    CurrentNightStop = CInt(NightStopRate)
                End If

                ' Rank "0" uses rate A and other ranks use rate B. A simulator adds one unit for
                ' rank "0", because CInt of the count plus 1.25 drops the quarter, and two units
                ' for other ranks. A course adds two units. Example: 2 units plus 1.25 gives 3.25,
                ' which becomes 3.
                If Rank = "0" Then
                    SectorRate = CInt(CurrentRateA)
                    If Sec1Dty = "Sim" Or Sec2Dty = "Sim" Or Sec3Dty = "Sim" Or Sec4Dty = "Sim" Or Sec5Dty = "Sim" Or Sec6Dty = "Sim" Then
                        PrevDutyChk = CInt(PrevDutyChk + 1.25)
                    End If
                    If Sec1Dty = "Course" Or Sec2Dty = "Course" Or Sec3Dty = "Course" Or Sec4Dty = "Course" Or Sec5Dty = "Course" Or Sec6Dty = "Course" Then
                        PrevDutyChk = PrevDutyChk + 2
                    End If
                Else
                    SectorRate = CInt(CurrentRateB)
                    If Sec1Dty = "Sim" Or Sec2Dty = "Sim" Or Sec3Dty = "Sim" Or Sec4Dty = "Sim" Or Sec5Dty = "Sim" Or Sec6Dty = "Sim" Then
                        PrevDutyChk = PrevDutyChk + 2
                    End If
                    If Sec1Dty = "Course" Or Sec2Dty = "Course" Or Sec3Dty = "Course" Or Sec4Dty = "Course" Or Sec5Dty = "Course" Or Sec6Dty = "Course" Then
                        PrevDutyChk = PrevDutyChk + 2
                    End If
                End If

                ' The first row is reused here: the date boxes show the day and month numbers, and
                ' the hours box shows the unit count. Pay is rate times units, split 30% and 70%
                ' in the two boxes, and an away arrival adds the night-stop amount.
                OnDutyDate1.Text = Format(CDate(RptDate.Text), "dd")
                OnDutyTime1.Text = Format(CDate(RptDate.Text), "MM")
                NoHours1.Text = CStr(PrevDutyChk)

                SectorPay = CStr(SectorRate * PrevDutyChk)
                RateValue1.Text = Format(CDbl(SectorPay), "£0.00")
                NonTax681.Text = Format(CDbl(SectorPay) * 0.3, "£0.00")
                Taxable321.Text = Format(CDbl(SectorPay) * 0.7, "£0.00")
                If AwayFlag = 1 Then
                    Value.Text = "N/Stop"
                    Value1.Text = Format(CurrentNightStop, "£0.00")
                    AptStby.Text = "Nightstop"
                    AptStby.Visible = True
                Else
                    Value.Text = ""
                    AptStby.Visible = False
                End If

                If OnDutyDate1.Text <> "" Then
                    NonTaxPaid1.Visible = True
                    Taxable1.Visible = True
                    chbxOtherExpenses.Visible = True
                    txtOtherExpenses.Visible = True
                End If
            End If

            'end of duty days
            Dim NextDayReport As String
            ' Counts the rest days after the report date, up to 27. A missing or unreadable file
            ' counts as off, and "Reserve" counts as a working day with a 09:00 report. Codes
            ' outside the list, such as "LO" or "DODR", also stop the scan, leaving that day's
            ' field 3 in NextDayReport. Twenty-seven rest days in a row reset the count to no days
            ' off.
            Dim ScanDays As Integer
            Dim Daysoffchk As Integer
            NextDayReport = ""
            ScanDays = 1
            While ScanDays <> 28
                j = 1
                Try
                    If System.IO.File.Exists(Replace("My Documents\RosterLog\LogBook\" & Format(CDate(RptDate.Text).AddDays(ScanDays), "yy MM dd") & ".rld", "\", "/")) = True Then
                        inFile3 = New System.IO.StreamReader("My Documents\RosterLog\LogBook\" & Format(CDate(RptDate.Text).AddDays(ScanDays), "yy MM dd") & ".rld")
                        Array.Clear(Stringy, 1, 4)
                        Try
                            Do While j <> 4
                                If inFile3.Peek = 34 Or inFile3.Peek = 35 Then
                                    OneInteg = inFile3.Read
                                End If
                                If inFile3.Peek = 34 Then
                                    OneInteg = inFile3.Read
                                End If
                                Do While inFile3.Peek <> 44
                                    OneInteg = inFile3.Read
                                    String1 = String1 & Chr(OneInteg)
                                    If inFile3.Peek = 34 Or inFile3.Peek = 35 Then
                                        OneInteg = inFile3.Read
                                    End If
                                Loop
                                OneInteg = inFile3.Read
                                Stringy(j) = String1
                                String1 = ""
                                j = j + 1
                            Loop
                        Catch ex As Exception
                            String1 = ""
                        End Try
                        inFile3.Close()


                        NextDayReport = Stringy(3)

                    Else

                        NextDayReport = "Off"
                    End If
                Catch ex As Exception
                    'unable to read the file
                    NextDayReport = "Off"

                End Try


                If NextDayReport = "Reserve" Then
                    NextDayReport = "09:00"
                End If

                If NextDayReport = "Off" Or NextDayReport = "Leave" Or NextDayReport = "Sick" Or NextDayReport = "CDR" Or NextDayReport = "History" Or NextDayReport = "DFOD" Or NextDayReport = "Previous" Then
                    ScanDays = ScanDays + 1
                    NextDayReport = "09:00"
                Else
                    'stop scanning days and go to check rest
                    Exit While
                End If
            End While
            If ScanDays = 28 Then
                ScanDays = 1
            End If
            'check if got a rest day this period
            Daysoffchk = 0
            ' When the off-duty time of day is less than the duty length in hours, the duty began
            ' the day before and ran past midnight. The first rest day is then not a full day, so
            ' one day is removed and the rest start moves a day on. Example: off at 02:00 after 10
            ' hours of duty.
            If ScanDays <> 1 Then
                If Hour(OffDutyGMT) + Minute(OffDutyGMT) / 60 < Hour(DutyTodayTime) + Minute(DutyTodayTime) / 60 Then
                    ScanDays = ScanDays - 1
                    Daysoffchk = 1
                End If
            End If
            ' DaysOff holds ScanDays minus 1 as text, and later code reads it back as a number.
            DaysOff.Text = ScanDays - 1

            If DaysOff.Text <> 0 Then
                Dim DayOff As DateTime
                Dim FirstOff As DateTime
                Dim FirstOffActual As Long
                Dim StartActTFoD As DateTime
                Dim StartActTFoDGMT As DateTime
                Dim RestActDay As String
                Dim Dutystart As DateTime
                Dim ActualTFoD As Long
                Dim OffTimeGMT As DateTime
                Dim RestDay As DateTime
                Dim ActualEndingStartingDay As DateTime
                Dim ActualTFoDhrs As Long

                ' Company 0 sets the latest rostered off time and the minimum time free of duty by
                ' the number of rest days. One day gives 22:30 and 38.5 hours. Two days give
                ' 23:30, or 22:30 when arriving at "LHR", and 60.5 hours. More days give 23:30 and
                ' 78.5 hours plus 24 for each day beyond three, so four days give 102.5. Other
                ' companies use 34, 54, and 78 plus 24 per extra day.
                If Company = 0 Then
                    Select Case DaysOff.Text
                        Case "1"
                            LatestOffDuty.Text = Format(#10:30:00 PM#, "t")
                            MinTFoD.Text = "38.5"

                        Case "2"
                            If StandbyAirport = "LHR" Then
                                LatestOffDuty.Text = Format(#10:30:00 PM#, "t")
                            Else
                                LatestOffDuty.Text = Format(#11:30:00 PM#, "t")
                            End If
                            MinTFoD.Text = "60.5"
                        Case Else
                            LatestOffDuty.Text = Format(#11:30:00 PM#, "t")
                            MinTFoD.Text = 78.5 + (DaysOff.Text - 3) * 24
                    End Select
                Else
                    Select Case DaysOff.Text
                        Case "1"
                            MinTFoD.Text = "34"
                        Case "2"
                            MinTFoD.Text = "54"
                        Case Else
                            MinTFoD.Text = (78 + (DaysOff.Text - 3) * 24)
                    End Select
                End If
                ' NextAc now shows the run of days off instead of the next duty.
                NextAc.Text = "Off " & DaysOff.Text

                ' The rostered off time is rebuilt from the scheduled last arrival, so a manual
                ' off-duty change does not affect it.
                SchArrival = CDate(StandbyArrTime)
                DegradeHours = Hour(StandbyDiv) + Minute(StandbyDiv) / 60
                SchOffDutyBase = SchArrival.AddHours(DegradeHours)
                BSTHours = Hour(GMTBST)
                RosOffDutyTime = DateAdd(DateInterval.Hour, BSTHours, SchOffDutyBase)
                RosOffDuty.Text = Format(RosOffDutyTime, "t")

                DayOff = CDate(RptDate.Text)
                DayOff = DayOff.AddDays(Daysoffchk) 'test for Arr/Dep/Free
                ' FirstOff is the rostered off time on the report date, or a day later when the
                ' duty ran past midnight.
                FirstOff = New DateTime(Year(DayOff), Month(DayOff), Day(DayOff), Hour(RosOffDutyTime), Minute(RosOffDutyTime), Second(RosOffDutyTime))
                If Company = 0 Then
                    ' This is the minutes from the rostered off time to the latest allowed, with
                    ' both on the first day of year 1. Example: a 23:00 off time against 22:30
                    ' gives -30, so red, and LimTimeTest then stops orange warnings from replacing
                    ' it.
                    FirstOffActual = DateDiff(DateInterval.Minute, RosOffDutyTime, CDate(LatestOffDuty.Text))
                    If FirstOffActual < 0 Then
                        RosOffDuty.ForeColor = Color.Red
                        RosOffDutylbl.ForeColor = Color.Red
                        TFoDWarn.Visible = True
                        TFoDWarn.BackColor = Color.Red
                        LimTimeTest = 1
                        OtherDetailsWarn.Visible = True
                        OtherDetailsWarn.BackColor = Color.Red
                    End If
                End If

                Try
                    ' NextDayReport holds the next working day's report text. If it is not a time, the
                    ' rest cannot be measured and the day is not saved.
                    StartActTFoD = CDate(NextDayReport)
                Catch ExcepCast As System.InvalidCastException
                    MessageBox.Show("TFoD + 30 Error." & vbCrLf & "This day will not save. The usual cause of this problem is an invalid" & _
                    " file for the next working day after this one.  Please check.  For more help, contact support@helpdesk.example.", "Pocket RosterLog Error")
                    GoTo NoDuty
                End Try

                BSTHours = Hour(GMTBST)
                ' The next report is shifted by the daylight-saving hour and placed on the day
                ' after the rest days. Example: first off at 18:00 on the report date, two rest
                ' days and a 09:00 next report give 63.0 hours. Against a 60.5 minimum that is a
                ' 2.5-hour margin, so no warning.
                StartActTFoDGMT = DateAdd(DateInterval.Hour, BSTHours, StartActTFoD)

                RestActDay = Format(CDate(RptDate.Text).AddDays(CDbl(DaysOff.Text) + 1 + Daysoffchk), "dd/MM/yy")

                Dutystart = New DateTime(Year(CDate(RestActDay)), Month(CDate(RestActDay)), Day(CDate(RestActDay)), Hour(StartActTFoDGMT), Minute(StartActTFoDGMT), Second(StartActTFoDGMT))

                ActualTFoD = DateDiff(DateInterval.Minute, FirstOff, Dutystart)

                RosTFoD.Text = Format(ActualTFoD / 60, "0.0")

                ' The text boxes are subtracted as numbers. A margin under 2 hours is orange
                ' unless a red warning is already set, and a margin under zero is red.
                If (RosTFoD.Text - MinTFoD.Text) < 2 Then
                    RosTFoD.ForeColor = Color.DarkOrange
                    RosTFoDlbl.ForeColor = Color.DarkOrange
                    If LimTimeTest = 0 Then
                        TFoDWarn.Visible = True
                        TFoDWarn.BackColor = Color.DarkOrange
                        OtherDetailsWarn.Visible = True
                        OtherDetailsWarn.BackColor = Color.DarkOrange
                    End If
                End If
                If (RosTFoD.Text - MinTFoD.Text) < 0 Then
                    RosTFoD.ForeColor = Color.Red
                    RosTFoDlbl.ForeColor = Color.Red
                    TFoDWarn.Visible = True
                    TFoDWarn.BackColor = Color.Red
                    LimTimeTest = 1
                    OtherDetailsWarn.Visible = True
                    OtherDetailsWarn.BackColor = Color.Red
                End If

                ' The actual check runs only when the last working sector has an actual arrival.
                If StandbyActArrTime = "" Then
                Else
                    'actual off duty time
                    OffTimeGMT = CDate(ODty.Text)

                    ' The actual off time comes back from ODty's text, so it includes any manual
                    ' change, and it is shifted by the daylight-saving hour.
                    BSTHours = Hour(GMTBST)
                    RosOffDutyTime = DateAdd(DateInterval.Hour, BSTHours, OffTimeGMT)

                    ' The rest starts on the report date when the local off time is later than the
                    ' report, otherwise on the next day. A report after 22:30 keeps the report
                    ' date, and with daylight saving an off time before 01:00 moves the rest start
                    ' a day on.
                    If RosOffDutyTime > ReportGMT Then
                        RestDay = CDate(RptDate.Text)
                    Else
                        RestDay = CDate(RptDate.Text).AddDays(1)
                    End If
                    If ReportGMT > #10:30:00 PM# Then
                        RestDay = CDate(RptDate.Text)
                    End If
                    If GMTBST = #1:00:00 AM# And Hour(RosOffDutyTime) < 1 Then
                        RestDay = DateAdd(DateInterval.Day, 1, RestDay)
                    End If

                    ActualEndingStartingDay = New DateTime(Year(RestDay), Month(RestDay), Day(RestDay), Hour(RosOffDutyTime), Minute(RosOffDutyTime), Second(RosOffDutyTime))
                    ActualTFoDhrs = DateDiff(DateInterval.Minute, ActualEndingStartingDay, Dutystart, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                    ActTFoD.Text = Format(ActualTFoDhrs / 60, "0.0")

                    ' For Company 0 the actual minimum is 37, 59, or 78.5 plus 24 per extra day.
                    ' Each hour short raises the share of a day off owed through 0, 25, 40, 60, 80
                    ' and then 100%. Example: one rest day with 35.5 hours is above 35, so it
                    ' earns 40%.
                    If Company = 0 Then
                        Select Case DaysOff.Text
                            Case "1"
                                MinTFoDA.Text = "37.0"
                                If ActTFoD.Text > 37 Then
                                    TFoDPayment.Text = "0%"
                                ElseIf ActTFoD.Text > 36 Then
                                    TFoDPayment.Text = "25%"
                                ElseIf ActTFoD.Text > 35 Then
                                    TFoDPayment.Text = "40%"
                                ElseIf ActTFoD.Text > 34 Then
                                    TFoDPayment.Text = "60%"
                                ElseIf ActTFoD.Text > 33 Then
                                    TFoDPayment.Text = "80%"
                                Else
                                    TFoDPayment.Text = "100%"
                                End If
                            Case "2"
                                MinTFoDA.Text = "59.0"
                                If ActTFoD.Text > 59 Then
                                    TFoDPayment.Text = "0%"
                                ElseIf ActTFoD.Text > 58 Then
                                    TFoDPayment.Text = "25%"
                                ElseIf ActTFoD.Text > 57 Then
                                    TFoDPayment.Text = "40%"
                                ElseIf ActTFoD.Text > 56 Then
                                    TFoDPayment.Text = "60%"
                                ElseIf ActTFoD.Text > 55 Then
                                    TFoDPayment.Text = "80%"
                                Else
                                    TFoDPayment.Text = "100%"
                                End If

                            Case Else
                                MinTFoDA.Text = 78.5 + (DaysOff.Text - 3) * 24
                                If ActTFoD.Text > 78.5 + (DaysOff.Text - 3) * 24 Then
                                    TFoDPayment.Text = "0%"
                                ElseIf ActTFoD.Text > 77.5 + (DaysOff.Text - 3) * 24 Then
                                    TFoDPayment.Text = "25%"
                                ElseIf ActTFoD.Text > 76.5 + (DaysOff.Text - 3) * 24 Then
                                    TFoDPayment.Text = "40%"
                                ElseIf ActTFoD.Text > 75.5 + (DaysOff.Text - 3) * 24 Then
                                    TFoDPayment.Text = "60%"
                                ElseIf ActTFoD.Text > 74.5 + (DaysOff.Text - 3) * 24 Then
                                    TFoDPayment.Text = "80%"
                                Else
                                    TFoDPayment.Text = "100%"
                                End If

                        End Select
                    Else
                        Select Case DaysOff.Text
                            Case "1"
                                MinTFoDA.Text = "34.0"
                            Case "2"
                                MinTFoDA.Text = "54.0"
                            Case Else
                                MinTFoDA.Text = 78 + (DaysOff.Text - 3) * 24
                        End Select
                    End If

                    ' The actual figure uses the same orange and red thresholds as the rostered
                    ' check.
                    If ActTFoD.Text - MinTFoDA.Text < 2 Then
                        ActTFoD.ForeColor = Color.DarkOrange
                        ActTFodlbl.ForeColor = Color.DarkOrange
                        If LimTimeTest = 0 Then
                            TFoDWarn.Visible = True
                            TFoDWarn.BackColor = Color.DarkOrange
                            OtherDetailsWarn.Visible = True
                            OtherDetailsWarn.BackColor = Color.DarkOrange
                        End If

                    End If

                    If CDbl(MinTFoDA.Text) > CDbl(ActTFoD.Text) Then
                        ActTFoD.ForeColor = Color.Red
                        ActTFodlbl.ForeColor = Color.Red
                        TFoDWarn.Visible = True
                        TFoDWarn.BackColor = Color.Red
                        LimTimeTest = 1
                        OtherDetailsWarn.Visible = True
                        OtherDetailsWarn.BackColor = Color.Red
                    End If

                    ' off duty after midnight part to notes
                    If Company = 0 Then
                        ' An off time between midnight and 08:00 local earns a share of a day off,
                        ' in half-hour bands of the GMT off time. The bands compare text, so they
                        ' follow time order only for zero-padded "hh:mm". Example: "02:45" is
                        ' above "02:29", giving 65%. Above "03:59" it is 100%, with a note that a
                        ' day off owed can be claimed.
                        If RosOffDutyTime > #12:00:00 AM# And RosOffDutyTime < #8:00:00 AM# Then
                            ActOffDuty.Text = Format(OffDutyGMT, "t")
                            Select Case ActOffDuty.Text
                                Case Is > "03:59"
                                    MidnightPay.Text = "100%"
                                    NotesWarn.Visible = True
                                    NotesWarn.BackColor = Color.DarkOrange
                                    If NotesText.Text = "" Then
                                        NotesText.Text = "A Day Off Owed can be claimed."
                                    Else
                                        NotesText.Text = NotesText.Text & vbCrLf & vbCrLf & "A Day Off Owed can be claimed."
                                    End If
                                Case Is > "03:29"
                                    MidnightPay.Text = "85%"
                                Case Is > "02:59"
                                    MidnightPay.Text = "75%"
                                Case Is > "02:29"
                                    MidnightPay.Text = "65%"
                                Case Is > "01:59"
                                    MidnightPay.Text = "55%"
                                Case Is > "01:29"
                                    MidnightPay.Text = "45%"
                                Case Is > "00:59"
                                    MidnightPay.Text = "35%"
                                Case Else
                                    MidnightPay.Text = "25%"
                            End Select

                            ' When the shortfall in time free of duty also earns a share, a note
                            ' says to claim only one of the two.
                            If TFoDPayment.Text = "" Or TFoDPayment.Text = "0%" Then

                            Else
                                NotesWarn.Visible = True
                                NotesWarn.BackColor = Color.DarkOrange
                                If NotesText.Text = "" Then
                                    NotesText.Text = "'Actual TFoD' violation is worth " & TFoDPayment.Text & " of a day off," & _
                                    vbCrLf & "'Off Duty After Midnight' violation is worth " & MidnightPay.Text & _
                                    " of a day off." & vbCrLf & vbCrLf & _
                                    "Claim for the higher."
                                Else
                                    NotesText.Text = NotesText.Text & vbCrLf & vbCrLf & "Claim for EITHER: Actual TFoD violation OR Off Duty After Midnight."

                                End If
                            End If
                        End If
                    End If

                End If
            Else
                ' With no rest days, the rest boxes are cleared.
                LatestOffDuty.Text = ""
                RosOffDuty.Text = ""
                MinTFoD.Text = ""
                ActTFoD.Text = ""
                TFoDPayment.Text = ""
                ActOffDuty.Text = ""
                MidnightPay.Text = ""
            End If

        End If

        ' Planned duty runs from the report to the scheduled off duty. Both values are set only on
        ' the working path, so a non-working day uses values from an earlier run or the defaults.
        ' A negative difference makes the DateTime constructor throw, and the catch then shows
        ' 00:00.
        Dim PlannedMinutes As Long
        Dim PlannedTime As DateTime
        Try
            PlannedMinutes = DateDiff(DateInterval.Minute, NewLongReport, SchOffDutyTime, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            PlannedTime = New DateTime(PlannedMinutes * TimeSpan.TicksPerMinute)
            PlannedDuty = Format(PlannedTime, "t")
        Catch ex As Exception
            PlannedDuty = Format(CDate("00:00"), "t")
        End Try

        Dim PrevDis As String
        Dim inFilePrev As System.IO.StreamReader
        ' The history file for this date holds one quoted text field ended by a comma. Only '"'
        ' marks are dropped, so the text may span several lines but must contain no comma. Without
        ' the file, PrevDuties keeps its current text, and a save then extends that text.
        PrevDis = Format(CDate(RptDate.Text), "yy MM dd")
        PreviousExists = System.IO.File.Exists(Replace("My Documents\RosterLog\LogBook\" & PrevDis & " Prev.rld", "\", "/"))
        If PreviousExists = True Then
            inFilePrev = New System.IO.StreamReader("My Documents\RosterLog\Logbook\" & PrevDis & " Prev.rld")
            If inFilePrev.Peek = 34 Then
                OneInteg = inFilePrev.Read
            End If
            If inFilePrev.Peek = 34 Then
                OneInteg = inFilePrev.Read
            End If
            Do While inFilePrev.Peek <> 44
                OneInteg = inFilePrev.Read
                String1 = String1 & Chr(OneInteg)
                If inFilePrev.Peek = 34 Then
                    OneInteg = inFilePrev.Read
                End If
            Loop
            OneInteg = inFilePrev.Read
            PrevDuties.Text = String1
            String1 = ""
            inFilePrev.Close()
        End If
        ProgBar1.Value = ProgBar1.Value + 5

        Dim Sec1NightTest As DateTime
        Dim Sec2NightTest As DateTime
        Dim Sec3NightTest As DateTime
        Dim Sec4NightTest As DateTime
        Dim Sec5NightTest As DateTime
        Dim Sec6NightTest As DateTime
        ' Each night time entered must parse as a time, otherwise the run stops without saving.
        If Sec1Night <> "" Then
            Try
                Sec1NightTest = CDate(Sec1Night)
            Catch
                MessageBox.Show("Check that the Sector 1 Night" & vbCrLf & "time is in the hh:mm format.", "RosterLog - Incorrect Input")
                GoTo NoDuty
            End Try
        End If
        If Sec2Night <> "" Then
            Try
                Sec2NightTest = CDate(Sec2Night)
            Catch
                MessageBox.Show("Check that the Sector 2 Night" & vbCrLf & "time is in the hh:mm format.", "RosterLog - Incorrect Input")
                GoTo NoDuty
            End Try
        End If
        If Sec3Night <> "" Then
            Try
                Sec3NightTest = CDate(Sec3Night)
            Catch
                MessageBox.Show("Check that the Sector 3 Night" & vbCrLf & "time is in the hh:mm format.", "RosterLog - Incorrect Input")
                GoTo NoDuty
            End Try
        End If
        If Sec4Night <> "" Then
            Try
                Sec4NightTest = CDate(Sec4Night)
            Catch
                MessageBox.Show("Check that the Sector 4 Night" & vbCrLf & "time is in the hh:mm format.", "RosterLog - Incorrect Input")
                GoTo NoDuty
            End Try
        End If
        If Sec5Night <> "" Then
            Try
                Sec5NightTest = CDate(Sec5Night)
            Catch
                MessageBox.Show("Check that the Sector 5 Night" & vbCrLf & "time is in the hh:mm format.", "RosterLog - Incorrect Input")
                GoTo NoDuty
            End Try
        End If
        If Sec6Night <> "" Then
            Try
                Sec6NightTest = CDate(Sec6Night)
            Catch
                MessageBox.Show("Check that the Sector 6 Night" & vbCrLf & "time is in the hh:mm format.", "RosterLog - Incorrect Input")
                GoTo NoDuty
            End Try
        End If

        ' A missing actual departure after an actual arrival only warns, and the run goes on.
        If Sec1ATA <> "" And Sec1ATD = "" Then
            MessageBox.Show("Enter Sector 1's actual departure time", "RosterLog - Incorrect Input")
        End If
        If Sec2ATA <> "" And Sec2ATD = "" Then
            MessageBox.Show("Enter Sector 2's actual departure time", "RosterLog - Incorrect Input")
        End If
        If Sec3ATA <> "" And Sec3ATD = "" Then
            MessageBox.Show("Enter Sector 3's actual departure time", "RosterLog - Incorrect Input")
        End If
        If Sec4ATA <> "" And Sec4ATD = "" Then
            MessageBox.Show("Enter Sector 4's actual departure time", "RosterLog - Incorrect Input")
        End If
        If Sec5ATA <> "" And Sec5ATD = "" Then
            MessageBox.Show("Enter Sector 5's actual departure time", "RosterLog - Incorrect Input")
        End If
        If Sec6ATA <> "" And Sec6ATD = "" Then
            MessageBox.Show("Enter Sector 6's actual departure time", "RosterLog - Incorrect Input")
        End If

        ' A night time longer than the flown sector stops the run at the end label, skipping the
        ' display and the save just as NoDuty does.
        If Sec1ATA <> "" And Sec1FltTime <> "" And Sec1Night <> "" Then
            If CDate(Sec1FltTime) < CDate(Sec1Night) Then
                MessageBox.Show("Sector 1 Night exceeds the sector length.", "RosterLog - Incorrect Input")
                GoTo slightadjustment
            End If
        End If
        If Sec2ATA <> "" And Sec2FltTime <> "" And Sec2Night <> "" Then
            If CDate(Sec2FltTime) < CDate(Sec2Night) Then
                MessageBox.Show("Sector 2 Night exceeds the sector length.", "RosterLog - Incorrect Input")
                GoTo slightadjustment
            End If
        End If
        If Sec3ATA <> "" And Sec3FltTime <> "" And Sec3Night <> "" Then
            If CDate(Sec3FltTime) < CDate(Sec3Night) Then
                MessageBox.Show("Sector 3 Night exceeds the sector length.", "RosterLog - Incorrect Input")
                GoTo slightadjustment
            End If
        End If

        If Sec4ATA <> "" And Sec4FltTime <> "" And Sec4Night <> "" Then
            If CDate(Sec4FltTime) < CDate(Sec4Night) Then
                MessageBox.Show("Sector 4 Night exceeds the sector length.", "RosterLog - Incorrect Input")
                GoTo slightadjustment
            End If
        End If
        If Sec5ATA <> "" And Sec5FltTime <> "" And Sec5Night <> "" Then
            If CDate(Sec5FltTime) < CDate(Sec5Night) Then
                MessageBox.Show("Sector 5 Night exceeds the sector length.", "RosterLog - Incorrect Input")
                GoTo slightadjustment
            End If
        End If
        If Sec6ATA <> "" And Sec6FltTime <> "" And Sec6Night <> "" Then
            If CDate(Sec6FltTime) < CDate(Sec6Night) Then
                MessageBox.Show("Sector 6 Night exceeds the sector length.", "RosterLog - Incorrect Input")
                GoTo slightadjustment
            End If
        End If

        ProgBar1.Value = ProgBar1.Value + 5

        DisplayFlightReport()

        Dim ReportTimeText As String
        Dim DayFileName As String
        Dim outFile19 As System.IO.StreamWriter
        Dim outFilePrev As System.IO.StreamWriter
        Blah = ""
        ' The saved report time is the local report held in LongLocalReport, or RptTime's text
        ' when none is held.
        If LongLocalReport = "" Then
            ReportTimeText = RptTime.Text
        Else
            ReportTimeText = Format(CDate(LongLocalReport), "t")
        End If
        Blah = ""
        ' Saving needs DenySave at 0 and SaveMarker at "1", and the writer replaces any existing
        ' file for the day.
        If DenySave = 0 Then
            If SaveMarker = "1" Then

                DayFileName = Format(CDate(RptDate.Text), "yy MM dd")
                outFile19 = New System.IO.StreamWriter("My Documents\RosterLog\LogBook\" & DayFileName & ".rld")
                ' The fields are written in the fixed order that the day-file readers rely on.
                ' Field 1 is duty today, 2 is flying, 3 is the report time or duty code, 4 to 15
                ' are flight-number and duty pairs, and 16 to 27 are departure and destination
                ' pairs. Times, types, registrations, crew, lengths, night, comments and flags
                ' follow. Text goes in '"' and flags in '#'. The reader drops these marks and
                ' splits at every comma, so a comma in any text such as the comments shifts every
                ' later field.
                outFile19.WriteLine("""" & DutyToday.Text & """,""" & FlyToday.Text & """,""" & RptTime.Text & _
                    """,""" & Sec1FltNo & """,""" & Sec1Dty & """,""" & Sec2FltNo & """,""" & Sec2Dty & """,""" & Sec3FltNo & """,""" & Sec3Dty & _
                    """,""" & Sec4FltNo & """,""" & Sec4Dty & """,""" & Sec5FltNo & """,""" & Sec5Dty & """,""" & Sec6FltNo & """,""" & Sec6Dty & _
                    """,""" & Sec1Dep & """,""" & Sec1Des & """,""" & Sec2Dep & """,""" & Sec2Des & """,""" & Sec3Dep & """,""" & Sec3Des & _
                    """,""" & Sec4Dep & """,""" & Sec4Des & """,""" & Sec5Dep & """,""" & Sec5Des & """,""" & Sec6Dep & """,""" & Sec6Des & _
                    """,""" & Sec1STD & """,""" & Sec1STA & """,""" & Sec2STD & """,""" & Sec2STA & """,""" & Sec3STD & """,""" & Sec3STA & _
                    """,""" & Sec4STD & """,""" & Sec4STA & """,""" & Sec5STD & """,""" & Sec5STA & """,""" & Sec6STD & """,""" & Sec6STA & _
                    """,""" & Sec1ATD & """,""" & Sec1ATA & """,""" & Sec2ATD & """,""" & Sec2ATA & """,""" & Sec3ATD & """,""" & Sec3ATA & _
                    """,""" & Sec4ATD & """,""" & Sec4ATA & """,""" & Sec5ATD & """,""" & Sec5ATA & """,""" & Sec6ATD & """,""" & Sec6ATA & _
                    """,""" & Sec1Type & """,""" & Sec2Type & """,""" & Sec3Type & """,""" & Sec4Type & """,""" & Sec5Type & """,""" & Sec6Type & _
                    """,""" & Sec1Reg & """,""" & Sec2Reg & """,""" & Sec3Reg & """,""" & Sec4Reg & """,""" & Sec5Reg & """,""" & Sec6Reg & _
                    """,""" & Sec1Crew & """,""" & Sec2Crew & """,""" & Sec3Crew & """,""" & Sec4Crew & """,""" & Sec5Crew & """,""" & Sec6Crew & _
                    """,""" & Sec1FltTime & """,""" & Sec2FltTime & """,""" & Sec3FltTime & """,""" & Sec4FltTime & """,""" & Sec5FltTime & """,""" & Sec6FltTime & _
                    """,""" & Sec1Night & """,""" & Sec2Night & """,""" & Sec3Night & """,""" & Sec4Night & """,""" & Sec5Night & """,""" & Sec6Night & _
                    """,""" & Commentstxt.Text & """,#" & UCase(CStr(AptStby.Checked)) & "#,#" & UCase(CStr(NonTaxPaid1.Checked)) & _
                    "#,#" & UCase(CStr(NonTaxPaid2.Checked)) & "#,#" & UCase(CStr(Taxable1.Checked)) & "#,#" & UCase(CStr(Taxable2.Checked)) & _
                    "#,#" & UCase(CStr(chbxOtherExpenses.Checked)) & "#,""" & txtOtherExpenses.Text & """,""" & ChangeReport.Text & _
                    """,""" & ChangeOffD.Text & """,""" & StbyMCall.Text & """,#" & Autoland1 & "#,#" & Autoland2 & "#,#" & Autoland3 & _
                    "#,#" & Autoland4 & "#,#" & Autoland5 & "#,#" & Autoland6 & "#,#" & Split1 & "#,#" & Split2 & "#,#" & Split3 & _
                    "#,#" & Split4 & "#,#" & Split5 & "#,""" & BlockWindowStarttxt.Text & """,""" & BlockWindowFlightstxt.Text & _
                    """,""" & BlockWindowEndtxt.Text & """,""" & BlockWindowDatetxt.Text & """,""" & BlockWindowTimetxt.Text & _
                    """,#" & UCase(CStr(LHAcclimatisedchk.Checked)) & "#,#" & UCase(CStr(ThirdCrewchk.Checked)) & _
                    "#,""" & ReportTimeText & """,""" & PlannedDuty & """," & Blah)
                outFile19.Close()


                ' Each save adds a line with the current date and the six flight numbers to the
                ' history, then rewrites the history file with the whole text.
                If PrevDuties.Text = "" Then
                    PrevDuties.Text = Format(Now, "ddMMMyy") & " - " & Sec1FltNo & " " & Sec2FltNo & " " & Sec3FltNo & " " & Sec4FltNo & " " & Sec5FltNo & " " & Sec6FltNo
                Else
                    PrevDuties.Text = PrevDuties.Text & vbCrLf & Format(Now, "ddMMMyy") & " - " & Sec1FltNo & " " & Sec2FltNo & " " & Sec3FltNo & " " & Sec4FltNo & " " & Sec5FltNo & " " & Sec6FltNo
                End If
                outFilePrev = New System.IO.StreamWriter("My Documents\RosterLog\LogBook\" & DayFileName & " Prev.rld")
                outFilePrev.WriteLine("""" & PrevDuties.Text & """,")

                outFilePrev.Close()

            End If

        End If

        ' SaveMarker must be set to "1" again before the next run will save.
        SaveMarker = "0"

        ProgBar1.Visible = False
' Both labels mark the same point, so either jump leaves the bar showing and SaveMarker unchanged.
slightadjustment:
NoDuty:
    End Function

End Class
