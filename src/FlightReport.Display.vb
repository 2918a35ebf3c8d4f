' Resets, fills and prices the flight report form. GoBlank and GoBlankSector return the form-wide
' sector fields and the on-screen controls to an empty state. DisplayFlightReport then copies the
' six stored sectors (the Sec1 to Sec6 fields) into their labels, working out a flight time only
' for sectors that have an actual arrival. GetLayOverAllowances reads a rate file and a layover
' airport file through the shared Stringy buffer, picks the rate period from the report date and
' the rate class from the airport, and writes a 24-hour allowance split 68/32 into the first
' allowance row. DisplayFlightReport never clears a flight-time label itself, so GoBlank has to
' run before a different report is shown.
Partial Public Class FlightReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears only the single-sector entry controls and leaves the stored Sec1 to Sec6 fields as
    ''' they are; GoBlank resets those.
    ''' </summary>
    Function GoBlankSector() As String
        SFltNo.Text = ""
        SDty.Text = ""
        SDep.Text = ""
        SDes.Text = ""
        SSTD.Text = ""
        SSTA.Text = ""
        SATD.Text = ""
        SATA.Text = ""
        SFltTime.Text = ""
        SNight.Text = ""
        ' Registration is a list, so its items are removed rather than its text blanked, and it
        ' offers nothing to pick until items are added again.
        SReg.Items.Clear()
        SCrew.Text = ""
        ' Here Autoland and Split are tick boxes, unlike the string flags with similar names that
        ' GoBlank resets.
        Autoland.Checked = False
        Split.Checked = False
    End Function

    ''' <summary>
    ''' Puts the whole report back to its starting state: the stored sector fields, the duty and
    ''' allowance controls, the tick boxes, the warnings and the label colours. The payment tick
    ''' boxes are also hidden, and GetLayOverAllowances shows the row 1 boxes again once it has
    ''' priced a layover.
    ''' </summary>
    Function GoBlank() As String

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
        Sec1Night = ""
        Sec2Night = ""
        Sec3Night = ""
        Sec4Night = ""
        Sec5Night = ""
        Sec6Night = ""
        ' UCase(False) turns the Boolean into its string form in upper case, so the autoland and
        ' split flags hold the text "FALSE" rather than a Boolean.
        Autoland1 = UCase(False)
        Autoland2 = UCase(False)
        Autoland3 = UCase(False)
        Autoland4 = UCase(False)
        Autoland5 = UCase(False)
        Autoland6 = UCase(False)
        Split1 = UCase(False)
        Split2 = UCase(False)
        Split3 = UCase(False)
        Split4 = UCase(False)
        Split5 = UCase(False)
        ' The SecX set is emptied as well, so no values from an earlier report carry over into the
        ' next one.
        SecXFltNo = ""
        SecXDty = ""
        SecXDep = ""
        SecXDes = ""
        SecXSTD = ""
        SecXSTA = ""
        SecXATD = ""
        SecXATA = ""
        SecXType = ""
        SecXReg = ""
        SecXCrew = ""
        SecXFltTime = ""
        ' These are the duty summary and the two allowance rows; row 1 is filled again by
        ' GetLayOverAllowances.
        RptTime.Text = ""
        MFDP.Text = ""
        AFDP.Text = ""
        ODty.Text = ""
        NextAv.Text = ""
        NextAc.Text = ""
        Duty28.Text = ""
        Duty14.Text = ""
        Duty7.Text = ""
        DutyToday.Text = ""
        MaxCompanyDP.Text = ""
        Fly28.Text = ""
        FlyToday.Text = ""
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
        AptStby.Checked = False
        NonTaxPaid1.Checked = False
        NonTaxPaid2.Checked = False
        Taxable1.Checked = False
        Taxable2.Checked = False
        chbxOtherExpenses.Checked = False
        txtOtherExpenses.Text = ""
        AptStby.Visible = False
        NonTaxPaid1.Visible = False
        NonTaxPaid2.Visible = False
        Taxable1.Visible = False
        Taxable2.Visible = False
        ChangeReport.Text = ""
        ChangeOffD.Text = ""
        StbyMCall.Text = ""
        DaysDutycmbo.Text = ""
        DaysDuty = ""
        ' Colours go back to their defaults so that highlighting from an earlier report is not
        ' carried over.
        StbyMCall.ForeColor = Color.Blue
        StbyMCalllbl.ForeColor = Color.Blue
        RosOffDuty.ForeColor = Color.Blue
        RosOffDutylbl.ForeColor = Color.Blue
        RosTFoD.ForeColor = Color.Blue
        RosTFoDlbl.ForeColor = Color.Blue
        ActTFoD.ForeColor = Color.Blue
        ActTFodlbl.ForeColor = Color.Blue
        Duty28lbl.ForeColor = Color.Navy
        Duty14lbl.ForeColor = Color.Navy
        Duty7lbl.ForeColor = Color.Navy
        Fly28lbl.ForeColor = Color.Navy
        DutyToday.ForeColor = Color.Blue
        DutyTodaylbl.ForeColor = Color.Blue
        MaxCompanyDP.ForeColor = Color.Navy
        MaxCompFDPlbl.ForeColor = Color.Navy
        ' The maximum company duty display and every warning marker start hidden for each new
        ' report.
        MaxCompanyDP.Visible = False
        MaxCompFDPlbl.Visible = False
        FltRptWarn.Visible = False
        CommWarn.Visible = False
        OtherDetailsWarn.Visible = False
        NotesWarn.Visible = False
        TFoDWarn.Visible = False
        BWWarn.Visible = False
        BlockWindowchk.Checked = False
        BlockWindowStarttxt.Text = ""
        BlockWindowFlightstxt.Text = ""
        BlockWindowEndtxt.Text = ""
        BlockWindowDatetxt.Text = ""
        BlockWindowTimetxt.Text = ""
        ThirdCrewchk.Checked = False
        ' Unlike the other tick boxes, the acclimatised box is reset to ticked.
        LHAcclimatisedchk.Checked = True
        LHLocalReportlbl.Text = ""
        LHPrecedingRestlbl.Text = ""
        LHSectorslbl.Text = ""
        NotesText.Text = ""
        NotesHeading.Text = ""
        ' Scheduled-time labels go back to black in case an earlier report recoloured them.
        S1SArrlbl.ForeColor = Color.Black
        S2SDeplbl.ForeColor = Color.Black
        S2SArrlbl.ForeColor = Color.Black
        S3SDeplbl.ForeColor = Color.Black
        S3SArrlbl.ForeColor = Color.Black
        S4SDeplbl.ForeColor = Color.Black
        S4SArrlbl.ForeColor = Color.Black
        S5SDeplbl.ForeColor = Color.Black
        S5SArrlbl.ForeColor = Color.Black
        S6SDeplbl.ForeColor = Color.Black
        ' Flight-time labels must be cleared here because DisplayFlightReport writes them only for
        ' sectors with an actual arrival; without this, a sector with no arrival would keep the
        ' previous report's time.
        S1FltTimelbl.Text = ""
        S2FltTimelbl.Text = ""
        S3FltTimelbl.Text = ""
        S4FltTimelbl.Text = ""
        S5FltTimelbl.Text = ""
        S6FltTimelbl.Text = ""

        PrevDuties.Text = ""

    End Function

    ''' <summary>
    ''' Copies each stored sector into its row of labels. The If and Else branches set the same
    ''' three time labels; the Else branch also adds a flight time.
    ''' </summary>
    Private Function DisplayFlightReport() As String

        'sector 1
        S1FltNolbl.Text = Sec1FltNo
        S1Dutylbl.Text = Sec1Dty
        S1Reglbl.Text = Sec1Reg
        S1DepDeslbl.Text = Sec1Dep & " " & Sec1Des
        S1SDeplbl.Text = Sec1STD
        'Flight time is only shown once there's an actual arrival time
        If Sec1ATA = "" Then
            S1SArrlbl.Text = Sec1STA
            S1ADeplbl.Text = Sec1ATD
            S1AArrlbl.Text = Sec1ATA
        Else
            S1SArrlbl.Text = Sec1STA
            S1ADeplbl.Text = Sec1ATD
            S1AArrlbl.Text = Sec1ATA
            ' GetFlightTime takes the actual departure, the actual arrival and the duty code, and
            ' its result is shown as a short time. CDate needs Sec1ATD to hold a parseable time
            ' whenever Sec1ATA is set, or it throws.
            S1FltTimelbl.Text = Format(GetFlightTime(CDate(Sec1ATD), CDate(Sec1ATA), Sec1Dty), "t")
        End If
        S1Crewlbl.Text = Sec1Crew

        'sector 2
        S2FltNolbl.Text = Sec2FltNo
        S2Dutylbl.Text = Sec2Dty
        S2Reglbl.Text = Sec2Reg
        S2DepDeslbl.Text = Sec2Dep & " " & Sec2Des
        S2SDeplbl.Text = Sec2STD
        'Flight time is only shown once there's an actual arrival time
        If Sec2ATA = "" Then
            S2SArrlbl.Text = Sec2STA
            S2ADeplbl.Text = Sec2ATD
            S2AArrlbl.Text = Sec2ATA
        Else
            S2SArrlbl.Text = Sec2STA
            S2ADeplbl.Text = Sec2ATD
            S2AArrlbl.Text = Sec2ATA
            ' As in sector 1, a set arrival time with an empty or unparseable Sec2ATD makes CDate
            ' throw.
            S2FltTimelbl.Text = Format(GetFlightTime(CDate(Sec2ATD), CDate(Sec2ATA), Sec2Dty), "t")
        End If
        S2Crewlbl.Text = Sec2Crew

        'sector 3
        S3FltNolbl.Text = Sec3FltNo
        S3Dutylbl.Text = Sec3Dty
        S3Reglbl.Text = Sec3Reg
        S3DepDeslbl.Text = Sec3Dep & " " & Sec3Des
        S3SDeplbl.Text = Sec3STD
        'Flight time is only shown once there's an actual arrival time
        If Sec3ATA = "" Then
            S3SArrlbl.Text = Sec3STA
            S3ADeplbl.Text = Sec3ATD
            S3AArrlbl.Text = Sec3ATA
        Else
            S3SArrlbl.Text = Sec3STA
            S3ADeplbl.Text = Sec3ATD
            S3AArrlbl.Text = Sec3ATA
            S3FltTimelbl.Text = Format(GetFlightTime(CDate(Sec3ATD), CDate(Sec3ATA), Sec3Dty), "t")
        End If
        S3Crewlbl.Text = Sec3Crew

        'sector 4
        S4FltNolbl.Text = Sec4FltNo
        S4Dutylbl.Text = Sec4Dty
        S4Reglbl.Text = Sec4Reg
        S4DepDeslbl.Text = Sec4Dep & " " & Sec4Des
        S4SDeplbl.Text = Sec4STD
        'Flight time is only shown once there's an actual arrival time
        If Sec4ATA = "" Then
            S4SArrlbl.Text = Sec4STA
            S4ADeplbl.Text = Sec4ATD
            S4AArrlbl.Text = Sec4ATA
        Else
            S4SArrlbl.Text = Sec4STA
            S4ADeplbl.Text = Sec4ATD
            S4AArrlbl.Text = Sec4ATA
            S4FltTimelbl.Text = Format(GetFlightTime(CDate(Sec4ATD), CDate(Sec4ATA), Sec4Dty), "t")
        End If
        S4Crewlbl.Text = Sec4Crew

        'sector 5
        S5FltNolbl.Text = Sec5FltNo
        S5Dutylbl.Text = Sec5Dty
        S5Reglbl.Text = Sec5Reg
        S5DepDeslbl.Text = Sec5Dep & " " & Sec5Des
        S5SDeplbl.Text = Sec5STD
        'Flight time is only shown once there's an actual arrival time
        If Sec5ATA = "" Then
            S5SArrlbl.Text = Sec5STA
            S5ADeplbl.Text = Sec5ATD
            S5AArrlbl.Text = Sec5ATA
        Else
            S5SArrlbl.Text = Sec5STA
            S5ADeplbl.Text = Sec5ATD
            S5AArrlbl.Text = Sec5ATA
            S5FltTimelbl.Text = Format(GetFlightTime(CDate(Sec5ATD), CDate(Sec5ATA), Sec5Dty), "t")
        End If
        S5Crewlbl.Text = Sec5Crew


        'sector 6
        S6FltNolbl.Text = Sec6FltNo
        S6Dutylbl.Text = Sec6Dty
        S6Reglbl.Text = Sec6Reg
        S6DepDeslbl.Text = Sec6Dep & " " & Sec6Des
        S6SDeplbl.Text = Sec6STD
        'Flight time is only shown once there's an actual arrival time
        If Sec6ATA = "" Then
            S6SArrlbl.Text = Sec6STA
            S6ADeplbl.Text = Sec6ATD
            S6AArrlbl.Text = Sec6ATA
        Else
            S6SArrlbl.Text = Sec6STA
            S6ADeplbl.Text = Sec6ATD
            S6AArrlbl.Text = Sec6ATA
            S6FltTimelbl.Text = Format(GetFlightTime(CDate(Sec6ATD), CDate(Sec6ATA), Sec6Dty), "t")
        End If

        S6Crewlbl.Text = Sec6Crew

    End Function

    ''' <summary>
    ''' Works out a one-day layover allowance for the report date and fills allowance row 1. It
    ''' needs RptDate.Text to hold a date and LayOverHere to name an airport file. If the rate file
    ''' or the airport file cannot be opened, it shows a message and returns without filling the
    ''' rate and value fields.
    ''' </summary>
    Function GetLayOverAllowances() As String

        Dim rdrAllow As System.IO.StreamReader
        Dim I As Integer = 1
        Dim LayOverClass As Integer
        Dim OnDutyTime As Date
        Dim OffDutyTime As Date
        Dim AllowHours As Integer

        'Try to read in allowance rate file
        Try
            ' This is a relative path, so it is resolved against the process's current directory,
            ' not the user's documents folder.
            rdrAllow = New System.IO.StreamReader("My Documents\RosterLog\Timetable\Allowances.rlt")
            ' Clears Stringy indices 1 to 25, so a short file leaves the later fields empty
            ' instead of holding values from an earlier read.
            Array.Clear(Stringy, 1, 25)
            Try
                ' Reads fields 1 to 24. Every field, including the last, must end with a comma. At
                ' end of file Peek returns -1, Chr(-1) throws, and the Catch stops reading and
                ' drops the unfinished field, so the remaining fields stay cleared.
                While I <> 25
                    ' Character 34 is a double quote and 35 is a hash. One of either is skipped
                    ' before the field, and then one more double quote.
                    If rdrAllow.Peek() = 34 Or rdrAllow.Peek() = 35 Then
                        OneInteg = rdrAllow.Read()   'read the " mark away
                    End If
                    If rdrAllow.Peek() = 34 Then
                        OneInteg = rdrAllow.Read()
                    End If
                    'strip out all non-required marks
                    While rdrAllow.Peek() <> 44
                        ' Each character is appended, and then at most one following quote or hash
                        ' is dropped. For example, the text "12.50", followed by the next field
                        ' gives Stringy(I) = 12.50.
                        OneInteg = rdrAllow.Read()
                        String1 = String1 & Chr(OneInteg)
                        If rdrAllow.Peek() = 34 Or rdrAllow.Peek() = 35 Then
                            OneInteg = rdrAllow.Read()   'read the " mark away
                        End If
                    End While
                    OneInteg = rdrAllow.Read() 'read the , away
                    ' Stringy and String1 are shared fields. String1 must be empty when a field
                    ' starts, and the reset below and the Catch keep it so.
                    Stringy(I) = String1
                    String1 = ""
                    I = I + 1
                End While
            Catch ex As Exception
                String1 = ""
            End Try
            rdrAllow.Close()

        Catch ex As Exception
            MessageBox.Show("Allowance rates not saved.", "RosterLog - Allowance Error")
            Exit Function
        End Try

        ' The file holds six rate periods of three fields each (domestic rate, international rate,
        ' start), then six long-haul rates in period order. These values must be copied out before
        ' the airport read, because that read clears the same buffer.
        DomAllow = Stringy(1)
        IntAllow = Stringy(2)
        StartAllow = Stringy(3)
        DomAllow2 = Stringy(4)
        IntAllow2 = Stringy(5)
        StartAllow2 = Stringy(6)
        DomAllow3 = Stringy(7)
        IntAllow3 = Stringy(8)
        StartAllow3 = Stringy(9)
        DomAllow4 = Stringy(10)
        IntAllow4 = Stringy(11)
        StartAllow4 = Stringy(12)
        DomAllow5 = Stringy(13)
        IntAllow5 = Stringy(14)
        StartAllow5 = Stringy(15)
        DomAllow6 = Stringy(16)
        IntAllow6 = Stringy(17)
        StartAllow6 = Stringy(18)
        LHAllow = Stringy(19)
        LHAllow2 = Stringy(20)
        LHAllow3 = Stringy(21)
        LHAllow4 = Stringy(22)
        LHAllow5 = Stringy(23)
        LHAllow6 = Stringy(24)

        ' A file with only the first 18 fields leaves LHAllow empty. In that case all six
        ' long-haul rates are set to zero, so that CDbl on a long-haul rate later succeeds.
        If LHAllow = "" Then
            LHAllow = "0"         'ensure LH allowances read correctly
            LHAllow2 = "0"
            LHAllow3 = "0"
            LHAllow4 = "0"
            LHAllow5 = "0"
            LHAllow6 = "0"
        End If


        'check the report date against the allowance rates
        If CDate(RptDate.Text) > StartAllow6 Then
            ' Periods are tried newest first, and the first whose start is strictly earlier than
            ' the report date wins. A report dated exactly on a period's start falls through to
            ' the period before it, and any date not after StartAllow2 uses the first period.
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

        ' The allowance covers the whole report day, 00:00 to 23:59, and is counted as 24 hours
        ' whatever the actual duty times were.
        OnDutyTime = New Date(Year(CDate(RptDate.Text)), Month(CDate(RptDate.Text)), Day(CDate(RptDate.Text)), 0, 0, 0)
        OffDutyTime = New Date(Year(CDate(RptDate.Text)), Month(CDate(RptDate.Text)), Day(CDate(RptDate.Text)), 23, 59, 0)

        'OnDuty
        OnDutyDate1.Text = Format(OnDutyTime, "dd/MM/yy")
        OnDutyTime1.Text = Format(OnDutyTime, "t")
        'OffDuty
        OffDutyDate1.Text = Format(OffDutyTime, "dd/MM/yy")
        OffDutyTime1.Text = Format(OffDutyTime, "t")
        'Number of hours
        AllowHours = 24
        NoHours1.Text = Format(AllowHours, "0")

        'Now we need to work out which layover airport in use
        If LayOverHere = "" Then
            ' With no layover airport, the message is shown and the domestic rate is used instead
            ' of stopping.
            MessageBox.Show("Layover Airport not found.  Error Code 6586", "RosterLog - Error")
            LayOverClass = 0
        Else

            'read in airport details from file
            I = 1
            Try
                rdrAllow = New System.IO.StreamReader("My Documents\RosterLog\Airports\" & LayOverHere & ".rlt")
                ' This clear also wipes the allowance fields still held in Stringy, which is why
                ' they were copied out above.
                Array.Clear(Stringy, 1, 25)
                Try
                    While I <> 2
                        If rdrAllow.Peek() = 34 Or rdrAllow.Peek() = 35 Then
                            OneInteg = rdrAllow.Read()   'read the " mark away
                        End If
                        If rdrAllow.Peek() = 34 Then
                            OneInteg = rdrAllow.Read()
                        End If
                        'strip out all non-required marks
                        While rdrAllow.Peek() <> 44
                            OneInteg = rdrAllow.Read()
                            String1 = String1 & Chr(OneInteg)
                            If rdrAllow.Peek() = 34 Or rdrAllow.Peek() = 35 Then
                                OneInteg = rdrAllow.Read()   'read the " mark away
                            End If
                        End While
                        OneInteg = rdrAllow.Read() 'read the , away
                        Stringy(I) = String1
                        String1 = ""
                        I = I + 1
                    End While
                Catch ex As Exception
                    String1 = ""
                End Try
                rdrAllow.Close()

            Catch ex As Exception
                MessageBox.Show("Layover airport not saved.  Error Code 6610", "RosterLog - Allowance Error")
                Exit Function
            End Try

            ' 0 selects the domestic rate, 1 the international rate and 2 the LH rate. Any other
            ' value shows the error below and leaves the rate and value fields unfilled.
            LayOverClass = CInt(Stringy(1))
        End If

        'Now look up which rate to use

        Dim AllowRate As String = ""
        Select Case LayOverClass
            'Domestic =0, International =1 LH = 2
            Case 0
                AllowRate = MiAllowDom
            Case 1
                AllowRate = MiAllowInt
            Case 2
                AllowRate = MiAllowLH
            Case Else
                ' This exit comes after the on-duty and off-duty fields have been written, so row
                ' 1 shows the times and 24 hours but no rate or values.
                MessageBox.Show("Layover Allowance Rate not recognised.  Error Code 8685", "RosterLog - Error")
                Exit Function
        End Select

        'make calculations
        RateValue1.Text = Format(CDbl(AllowRate) * 1, "£0.00")
        ' Worked example: a rate of 1.50 gives Value1 £36.00 (1.50 × 24), a non-taxable part of
        ' £24.48 and a taxable part of £11.52. The rate strings must parse with CDbl under the
        ' current culture.
        Value1.Text = Format(CDbl(AllowRate) * AllowHours, "£0.00")
        NonTax681.Text = Format(0.68 * (CDbl(AllowRate) * AllowHours), "£0.00")
        Taxable321.Text = Format(0.32 * (CDbl(AllowRate) * AllowHours), "£0.00")

        ' OnDutyDate1 was written above, so on this path the boxes are shown whenever a rate class
        ' was recognised.
        If OnDutyDate1.Text <> "" Then
            NonTaxPaid1.Visible = True
            Taxable1.Visible = True
            chbxOtherExpenses.Visible = True
            txtOtherExpenses.Visible = True
        End If

    End Function


End Class
