' Reads one day's logbook file, chosen by date, into a numbered array of text fields, copies those
' fields by fixed position into sector variables and form controls, then fills the sector panel
' with sector one's details. Field N of the file lands in Stringy(N), so the mapping depends on
' the file keeping its field order. GoBlank and GoBlankSector clear the form before it is filled.
' BlankDay is set to 1 when the file can't be read or mapped, and to 0 otherwise.
Partial Public Class FlightReport
    Inherits System.Windows.Forms.Form
    Private Function LoadSectors(ByVal Today As Date) As String
        GoBlank()
        ProgBar1.Value = ProgBar1.Value + 5
        ProgBar1.Visible = True
        ProgBar1.BringToFront()

        Dim X As Integer = 1

        Try
            ' The file name is the date as two-digit year, month and day separated by spaces, plus
            ' ".rld". If the file is missing, this throws and the outer Catch sets BlankDay to 1.
            Dim Daybook As New IO.StreamReader("My Documents\RosterLog\Logbook\" & Format(Today, "yy MM dd") & ".rld")
            ' Clears slots 1 through 111 (start index 1, length 111). Fields that are never read
            ' stay Nothing, which VB treats as equal to "".
            Array.Clear(Stringy, 1, 111)

            Try
                ' Reads fields 1 to 110. The loop stops when X reaches 111, so slot 111 is never
                ' filled.
                Do Until X = 111
                    ' Character codes 34 and 35 are the double quote and '#' that wrap text and
                    ' date values. For an empty field written as "", the first quote is skipped
                    ' here and the second at the next check. The comma then ends the field, which
                    ' is stored as "".
                    If Daybook.Peek = 34 Or Daybook.Peek = 35 Then
                        OneInteg = Daybook.Read
                    End If
                    If Daybook.Peek = 34 Then
                        OneInteg = Daybook.Read
                    End If

                    ' Copies characters up to the comma. After each character, a following quote
                    ' or '#' is dropped, so closing delimiters never reach the stored text.
                    Do Until Daybook.Peek = 44
                        OneInteg = Daybook.Read
                        String1 = String1 & Chr(OneInteg)
                        If Daybook.Peek = 34 Or Daybook.Peek = 35 Then
                            OneInteg = Daybook.Read
                        End If
                    Loop
                    ' Consumes the comma so the next field starts on its first character.
                    OneInteg = Daybook.Read
                    Stringy(X) = String1
                    String1 = ""
                    X = X + 1
                Loop

            Catch ex As Exception
                ' A failure partway through drops only the field being built. Fields already
                ' stored are kept, and the mapping below still runs.
                String1 = ""
            End Try
            Daybook.Close()

            ' Slots 70 to 75 are read from the file but not mapped here.
            Duty2day = Stringy(1)
            Fly2day = Stringy(2)
            DaysDuty = Stringy(3)
            Sec1FltNo = Stringy(4)
            Sec1Dty = Stringy(5)
            Sec2FltNo = Stringy(6)
            Sec2Dty = Stringy(7)
            Sec3FltNo = Stringy(8)
            Sec3Dty = Stringy(9)
            Sec4FltNo = Stringy(10)
            Sec4Dty = Stringy(11)
            Sec5FltNo = Stringy(12)
            Sec5Dty = Stringy(13)
            Sec6FltNo = Stringy(14)
            Sec6Dty = Stringy(15)
            Sec1Dep = Stringy(16)
            Sec1Des = Stringy(17)
            Sec2Dep = Stringy(18)
            Sec2Des = Stringy(19)
            Sec3Dep = Stringy(20)
            Sec3Des = Stringy(21)
            Sec4Dep = Stringy(22)
            Sec4Des = Stringy(23)
            Sec5Dep = Stringy(24)
            Sec5Des = Stringy(25)
            Sec6Dep = Stringy(26)
            Sec6Des = Stringy(27)
            Sec1STD = Stringy(28)
            Sec1STA = Stringy(29)
            Sec2STD = Stringy(30)
            Sec2STA = Stringy(31)
            Sec3STD = Stringy(32)
            Sec3STA = Stringy(33)
            Sec4STD = Stringy(34)
            Sec4STA = Stringy(35)
            Sec5STD = Stringy(36)
            Sec5STA = Stringy(37)
            Sec6STD = Stringy(38)
            Sec6STA = Stringy(39)
            Sec1ATD = Stringy(40)
            Sec1ATA = Stringy(41)
            Sec2ATD = Stringy(42)
            Sec2ATA = Stringy(43)
            Sec3ATD = Stringy(44)
            Sec3ATA = Stringy(45)
            Sec4ATD = Stringy(46)
            Sec4ATA = Stringy(47)
            Sec5ATD = Stringy(48)
            Sec5ATA = Stringy(49)
            Sec6ATD = Stringy(50)
            Sec6ATA = Stringy(51)
            Sec1Type = Stringy(52)
            Sec2Type = Stringy(53)
            Sec3Type = Stringy(54)
            Sec4Type = Stringy(55)
            Sec5Type = Stringy(56)
            Sec6Type = Stringy(57)
            Sec1Reg = Stringy(58)
            Sec2Reg = Stringy(59)
            Sec3Reg = Stringy(60)
            Sec4Reg = Stringy(61)
            Sec5Reg = Stringy(62)
            Sec6Reg = Stringy(63)
            Sec1Crew = Stringy(64)
            Sec2Crew = Stringy(65)
            Sec3Crew = Stringy(66)
            Sec4Crew = Stringy(67)
            Sec5Crew = Stringy(68)
            Sec6Crew = Stringy(69)
            Sec1Night = Stringy(76)
            Sec2Night = Stringy(77)
            Sec3Night = Stringy(78)
            Sec4Night = Stringy(79)
            Sec5Night = Stringy(80)
            Sec6Night = Stringy(81)

            Commentstxt.Text = Stringy(82)
            ' Check boxes are set by converting the stored text, such as "True", to Boolean. Text
            ' that can't convert throws, which sends control to the outer Catch.
            AptStby.Checked = Stringy(83)
            NonTaxPaid1.Checked = Stringy(84)
            NonTaxPaid2.Checked = Stringy(85)
            Taxable1.Checked = Stringy(86)
            Taxable2.Checked = Stringy(87)
            chbxOtherExpenses.Checked = Stringy(88)
            txtOtherExpenses.Text = Stringy(89)

            ChangeReport.Text = Stringy(90)
            ChangeOffD.Text = Stringy(91)
            ' Only the odd-numbered Split fields are upper-cased; Split2 and Split4 are kept as
            ' read.
            StbyMCall.Text = UCase(Stringy(92))
            Autoland1 = UCase(Stringy(93))
            Autoland2 = UCase(Stringy(94))
            Autoland3 = UCase(Stringy(95))
            Autoland4 = UCase(Stringy(96))
            Autoland5 = UCase(Stringy(97))
            Autoland6 = UCase(Stringy(98))
            Split1 = UCase(Stringy(99))
            Split2 = Stringy(100)
            Split3 = UCase(Stringy(101))
            Split4 = Stringy(102)
            Split5 = UCase(Stringy(103))

            BlockWindowStart = Stringy(104)
            BlockWindowFlights = Stringy(105)
            BlockWindowEnd = Stringy(106)
            BlockWindowDate = Stringy(107)
            BlockWindowTime = Stringy(108)
            ' Fills in a default when a field is empty or was never read: 109 becomes "True" and
            ' 110 becomes "False". A file that ends early still sets both check boxes.
            If Stringy(109) = "" Then
                Stringy(109) = True
            End If
            If Stringy(110) = "" Then
                Stringy(110) = False
            End If
            LHAcclimatisedchk.Checked = Stringy(109)
            ThirdCrewchk.Checked = Stringy(110)

            ' When sector one exists, the combo shows "Work" if DaysDuty converts to a date.
            ' Otherwise it shows DaysDuty itself, with "Off" shown as "Day Off".
            If Sec1FltNo <> "" Then
                DaysDutycmbo.Text = "Work"
                Try
                    Dim ADate As Date = DaysDuty
                Catch fx As Exception
                    DaysDutycmbo.Text = DaysDuty
                    If DaysDutycmbo.Text = "Off" Then
                        DaysDutycmbo.Text = "Day Off"
                    End If
                End Try
            End If

            ' This runs after the block above, so its result is what the combo keeps. Each known
            ' code maps to its display text, and any other value, including a date, gives
            ' "Select".
            Select Case DaysDuty
                Case "Off"
                    DaysDutycmbo.Text = "Day Off"
                Case "Leave"
                    DaysDutycmbo.Text = "Leave"
                Case "Sick"
                    DaysDutycmbo.Text = "Sick"
                Case "CDR"
                    DaysDutycmbo.Text = "CDR"
                Case "History"
                    DaysDutycmbo.Text = "History"
                Case "Reserve"
                    DaysDutycmbo.Text = "Reserve"
                Case "LO"
                    DaysDutycmbo.Text = "Lay Over"
                Case "DFOD"
                    DaysDutycmbo.Text = "Day Free Of Duty (DFOD)"
                Case "DODR"
                    DaysDutycmbo.Text = "Day Off Down Route (DODR)"
                Case "Previous"
                    DaysDutycmbo.Text = "Previous Duty"
                Case Else
                    DaysDutycmbo.Text = "Select"
            End Select

        Catch ex As Exception
            BlankDay = 1
            Exit Function
        End Try
        BlankDay = 0

        ' Sector one's button is made taller than the other five because the panel is about to
        ' show sector one.
        S1btn.Height = 20
        S2btn.Height = 13
        S3btn.Height = 13
        S4btn.Height = 13
        S5btn.Height = 13
        S6btn.Height = 13

        GoBlankSector()

        ' A day with no sector one leaves the sector panel as GoBlankSector left it.
        If Sec1FltNo = "" Then
            Exit Function
        End If

        'Set the sector flight time variable (it calls another sub that calculates it and brings back as a string)
        If Sec1ATA = "" Then
            ' Uses the actual departure and arrival times once an arrival is recorded, and the
            ' scheduled times otherwise. The result is formatted with the "t" short-time pattern.
            Sec1FltTime = Format(GetFlightTime(CDate(Sec1STD), CDate(Sec1STA), Sec1Dty), "t")
        Else
            Sec1FltTime = Format(GetFlightTime(CDate(Sec1ATD), CDate(Sec1ATA), Sec1Dty), "t")
        End If

        SFltNo.Text = Sec1FltNo
        SDty.Text = Sec1Dty
        SDep.Text = Sec1Dep
        SDes.Text = Sec1Des
        SSTD.Text = Sec1STD
        SSTA.Text = Sec1STA
        SATD.Text = Sec1ATD
        SATA.Text = Sec1ATA
        SFltTime.Text = Sec1FltTime
        SNight.Text = Sec1Night
        SType.Text = Sec1Type

        If SType.Text <> "" Then
            SReg.Items.Clear()

            'For each aircraft type selected populates a list with the Aircraft Types Registration from the relevant aircraft .rla text db 
            Dim AircraftReg As String
            Try
                ' Loads the registrations for the chosen type, for example Path &
                ' "Aircraft\A320.rla" for type A320. Reading stops at the first empty line or at
                ' end of file, since ReadLine's Nothing compares equal to "". A missing file
                ' leaves the list empty.
                Dim MyAircrafts As IO.StreamReader = IO.File.OpenText(Path & "Aircraft\" & SType.Text & ".rla")
                AircraftReg = (MyAircrafts.ReadLine)
                Do Until AircraftReg = ""
                    SReg.Items.Add(AircraftReg)
                    AircraftReg = (MyAircrafts.ReadLine)
                Loop
                MyAircrafts.Close()

            Catch ex As IO.FileNotFoundException
            End Try
        End If

        ' Set after the list is filled; the stored registration is shown even if it isn't in the
        ' list.
        SReg.Text = Sec1Reg
        SCrew.Text = Sec1Crew

        ' The upper-cased text, such as "TRUE", is converted to Boolean for the check boxes.
        Autoland.Checked = Autoland1
        Split.Checked = Split1

    End Function

End Class
