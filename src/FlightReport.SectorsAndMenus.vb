' Keeps the six flight sectors of one report day in per-sector fields (Sec1… to Sec6…) and moves
' them in and out of a single set of sector editing controls, with SectorB4 naming the sector
' currently shown. SaveSectorB4 writes the controls back into that sector's fields and must run
' before another sector is loaded over them, which is why the tab-change handler calls it first.
' Changing the report date blanks the controls, loads the day's sectors and recalculates. The rest
' handles the block window option, converts turn-round limits per aircraft type into decimal
' hours, and serves the menu commands: close, delete the saved day file, open other forms and show
' an about box.
Imports System.IO

Partial Public Class FlightReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the shared sector controls into the fields of the sector named by SectorB4. When crew
    ''' is entered, it also passes that crew, type and registration on to later sectors that have a
    ''' flight number but lack those values.
    ''' </summary>
    Private Function SaveSectorB4() As String

        'To save sectors down, depending on the marker (SectorB4)

        Select Case SectorB4


            ' Any SectorB4 value other than "1" to "6" also falls through without saving anything.
            Case "0"

                '0 means the tab hasn't been used...so nothing to save


            Case "1"

                ' Each control's text is copied as-is, so a blank control overwrites whatever
                ' sector 1 held before.
                Sec1FltNo = SFltNo.Text
                Sec1Dty = SDty.Text
                Sec1Dep = SDep.Text
                Sec1Des = SDes.Text
                Sec1STD = SSTD.Text
                Sec1STA = SSTA.Text
                Sec1ATD = SATD.Text
                Sec1ATA = SATA.Text
                Sec1FltTime = SFltTime.Text
                Sec1Night = SNight.Text
                Sec1Type = SType.Text
                Sec1Reg = SReg.Text
                Sec1Crew = SCrew.Text
                ' The Boolean check state is turned into text and upper-cased, so the field holds
                ' "TRUE" or "FALSE". The load path assigns that text straight back to Checked.
                Autoland1 = UCase(Autoland.Checked)
                Split1 = UCase(Split.Checked)

                ' Propagation only runs when crew is filled in; with a blank crew the later
                ' sectors are left untouched.
                If SCrew.Text = "" Then
                Else

                    ' A later sector counts as existing only if its flight number is non-blank,
                    ' and only its blank crew, type and registration are filled. Example: sectors
                    ' 3 and 5 have flight numbers, sector 4 does not, and sector 5 already has a
                    ' registration. Saving sector 1 then fills sector 3's crew, type and
                    ' registration, plus sector 5's crew and type, and leaves sector 4 empty.
                    If Sec2FltNo = "" Then
                    Else
                        If Sec2Crew = "" Then
                            Sec2Crew = SCrew.Text
                        End If
                        If Sec2Type = "" Then
                            Sec2Type = SType.Text
                        End If
                        If Sec2Reg = "" Then
                            Sec2Reg = SReg.Text
                        End If
                    End If

                    If Sec3FltNo = "" Then
                    Else
                        If Sec3Crew = "" Then
                            Sec3Crew = SCrew.Text
                        End If
                        If Sec3Type = "" Then
                            Sec3Type = SType.Text
                        End If
                        If Sec3Reg = "" Then
                            Sec3Reg = SReg.Text
                        End If
                    End If

                    If Sec4FltNo = "" Then
                    Else
                        If Sec4Crew = "" Then
                            Sec4Crew = SCrew.Text
                        End If
                        If Sec4Type = "" Then
                            Sec4Type = SType.Text
                        End If
                        If Sec4Reg = "" Then
                            Sec4Reg = SReg.Text
                        End If
                    End If

                    If Sec5FltNo = "" Then
                    Else
                        If Sec5Crew = "" Then
                            Sec5Crew = SCrew.Text
                        End If
                        If Sec5Type = "" Then
                            Sec5Type = SType.Text
                        End If
                        If Sec5Reg = "" Then
                            Sec5Reg = SReg.Text
                        End If
                    End If

                    If Sec6FltNo = "" Then
                    Else
                        If Sec6Crew = "" Then
                            Sec6Crew = SCrew.Text
                        End If
                        If Sec6Type = "" Then
                            Sec6Type = SType.Text
                        End If
                        If Sec6Reg = "" Then
                            Sec6Reg = SReg.Text
                        End If
                    End If

                End If

            ' Same save as sector 1 into the sector 2 fields, then the same fill-forward into
            ' sectors 3 to 6.
            Case "2"

                Sec2FltNo = SFltNo.Text
                Sec2Dty = SDty.Text
                Sec2Dep = SDep.Text
                Sec2Des = SDes.Text
                Sec2STD = SSTD.Text
                Sec2STA = SSTA.Text
                Sec2ATD = SATD.Text
                Sec2ATA = SATA.Text
                Sec2FltTime = SFltTime.Text
                Sec2Night = SNight.Text
                Sec2Type = SType.Text
                Sec2Reg = SReg.Text
                Sec2Crew = SCrew.Text
                Autoland2 = UCase(Autoland.Checked)
                Split2 = UCase(Split.Checked)

                If SCrew.Text = "" Then
                Else

                    If Sec3FltNo = "" Then
                    Else
                        If Sec3Crew = "" Then
                            Sec3Crew = SCrew.Text
                        End If
                        If Sec3Type = "" Then
                            Sec3Type = SType.Text
                        End If
                        If Sec3Reg = "" Then
                            Sec3Reg = SReg.Text
                        End If
                    End If

                    If Sec4FltNo = "" Then
                    Else
                        If Sec4Crew = "" Then
                            Sec4Crew = SCrew.Text
                        End If
                        If Sec4Type = "" Then
                            Sec4Type = SType.Text
                        End If
                        If Sec4Reg = "" Then
                            Sec4Reg = SReg.Text
                        End If
                    End If

                    If Sec5FltNo = "" Then
                    Else
                        If Sec5Crew = "" Then
                            Sec5Crew = SCrew.Text
                        End If
                        If Sec5Type = "" Then
                            Sec5Type = SType.Text
                        End If
                        If Sec5Reg = "" Then
                            Sec5Reg = SReg.Text
                        End If
                    End If

                    If Sec6FltNo = "" Then
                    Else
                        If Sec6Crew = "" Then
                            Sec6Crew = SCrew.Text
                        End If
                        If Sec6Type = "" Then
                            Sec6Type = SType.Text
                        End If
                        If Sec6Reg = "" Then
                            Sec6Reg = SReg.Text
                        End If
                    End If

                End If

            ' Sector 3 saves its own fields and fills forward only into sectors 4 to 6.
            Case "3"

                Sec3FltNo = SFltNo.Text
                Sec3Dty = SDty.Text
                Sec3Dep = SDep.Text
                Sec3Des = SDes.Text
                Sec3STD = SSTD.Text
                Sec3STA = SSTA.Text
                Sec3ATD = SATD.Text
                Sec3ATA = SATA.Text
                Sec3FltTime = SFltTime.Text
                Sec3Night = SNight.Text
                Sec3Type = SType.Text
                Sec3Reg = SReg.Text
                Sec3Crew = SCrew.Text
                Autoland3 = UCase(Autoland.Checked)
                Split3 = UCase(Split.Checked)

                If SCrew.Text = "" Then
                Else

                    If Sec4FltNo = "" Then
                    Else
                        If Sec4Crew = "" Then
                            Sec4Crew = SCrew.Text
                        End If
                        If Sec4Type = "" Then
                            Sec4Type = SType.Text
                        End If
                        If Sec4Reg = "" Then
                            Sec4Reg = SReg.Text
                        End If
                    End If

                    If Sec5FltNo = "" Then
                    Else
                        If Sec5Crew = "" Then
                            Sec5Crew = SCrew.Text
                        End If
                        If Sec5Type = "" Then
                            Sec5Type = SType.Text
                        End If
                        If Sec5Reg = "" Then
                            Sec5Reg = SReg.Text
                        End If
                    End If

                    If Sec6FltNo = "" Then
                    Else
                        If Sec6Crew = "" Then
                            Sec6Crew = SCrew.Text
                        End If
                        If Sec6Type = "" Then
                            Sec6Type = SType.Text
                        End If
                        If Sec6Reg = "" Then
                            Sec6Reg = SReg.Text
                        End If
                    End If

                End If

            ' Sector 4 fills forward into sectors 5 and 6.
            Case "4"

                Sec4FltNo = SFltNo.Text
                Sec4Dty = SDty.Text
                Sec4Dep = SDep.Text
                Sec4Des = SDes.Text
                Sec4STD = SSTD.Text
                Sec4STA = SSTA.Text
                Sec4ATD = SATD.Text
                Sec4ATA = SATA.Text
                Sec4FltTime = SFltTime.Text
                Sec4Night = SNight.Text
                Sec4Type = SType.Text
                Sec4Reg = SReg.Text
                Sec4Crew = SCrew.Text
                Autoland4 = UCase(Autoland.Checked)
                Split4 = UCase(Split.Checked)

                If SCrew.Text = "" Then
                Else

                    If Sec5FltNo = "" Then
                    Else
                        If Sec5Crew = "" Then
                            Sec5Crew = SCrew.Text
                        End If
                        If Sec5Type = "" Then
                            Sec5Type = SType.Text
                        End If
                        If Sec5Reg = "" Then
                            Sec5Reg = SReg.Text
                        End If
                    End If

                    If Sec6FltNo = "" Then
                    Else
                        If Sec6Crew = "" Then
                            Sec6Crew = SCrew.Text
                        End If
                        If Sec6Type = "" Then
                            Sec6Type = SType.Text
                        End If
                        If Sec6Reg = "" Then
                            Sec6Reg = SReg.Text
                        End If
                    End If

                End If

            ' Sector 5 has only sector 6 after it to fill forward into.
            Case "5"

                Sec5FltNo = SFltNo.Text
                Sec5Dty = SDty.Text
                Sec5Dep = SDep.Text
                Sec5Des = SDes.Text
                Sec5STD = SSTD.Text
                Sec5STA = SSTA.Text
                Sec5ATD = SATD.Text
                Sec5ATA = SATA.Text
                Sec5FltTime = SFltTime.Text
                Sec5Night = SNight.Text
                Sec5Type = SType.Text
                Sec5Reg = SReg.Text
                Sec5Crew = SCrew.Text
                Autoland5 = UCase(Autoland.Checked)
                Split5 = UCase(Split.Checked)

                If SCrew.Text = "" Then
                Else

                    If Sec6FltNo = "" Then
                    Else
                        If Sec6Crew = "" Then
                            Sec6Crew = SCrew.Text
                        End If
                        If Sec6Type = "" Then
                            Sec6Type = SType.Text
                        End If
                        If Sec6Reg = "" Then
                            Sec6Reg = SReg.Text
                        End If
                    End If

                End If

            ' Sector 6 is the last sector, so nothing follows it to fill forward.
            Case "6"

                Sec6FltNo = SFltNo.Text
                Sec6Dty = SDty.Text
                Sec6Dep = SDep.Text
                Sec6Des = SDes.Text
                Sec6STD = SSTD.Text
                Sec6STA = SSTA.Text
                Sec6ATD = SATD.Text
                Sec6ATA = SATA.Text
                Sec6FltTime = SFltTime.Text
                Sec6Night = SNight.Text
                Sec6Type = SType.Text
                Sec6Reg = SReg.Text
                Sec6Crew = SCrew.Text
                Autoland6 = UCase(Autoland.Checked)

        End Select

    End Function

    ''' <summary>
    ''' Whatever sector is on screen is saved before any tab logic runs, so edits are kept in the
    ''' fields even when the user moves to another tab.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        'NOTE!!! - Sub-sectors should only be able to be clicked once another marker 
        'is present in a sector. 
        'It must save the previous sector down, without the marker being present in it...
        'that's pretty important!

        SaveSectorB4()

        ' Only tab 0 reloads sector data. Tabs 1 to 4 just record themselves in TabHistory, set
        ' SaveMarker and disable the input panel.
        Select Case TabControl1.SelectedIndex

            ' The reload is skipped when TabHistory holds "0".
            Case 0

                'The below skips the sector reload if we simply click back on the same tab
                If TabHistory = "0" Then
                Else

                    ' A sector button's height marks the selected sector: 20 means selected, 13
                    ' means not. A height of 20 on the sector 1 button means sector 1 is already
                    ' loaded, so the reload is skipped.
                    If S1btn.Height = 20 Then
                        'Do nothing if already selected
                    Else

                        SaveSectorB4()

                        'Also need to reload the data from the sector, of course!
                        S1btn.Height = 20
                        ' The other five buttons are set back to the unselected height so that
                        ' only sector 1 shows as selected.
                        S2btn.Height = 13
                        S3btn.Height = 13
                        S4btn.Height = 13
                        S5btn.Height = 13
                        S6btn.Height = 13

                        ' The controls are cleared before loading, so no value from the previously
                        ' shown sector carries over into one that sector 1 leaves blank.
                        GoBlankSector()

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

                        ' The registration list is only rebuilt when an aircraft type is set,
                        ' because the type decides which aircraft file is read.
                        If SType.Text = "" Then
                        Else
                            SReg.Items.Clear()
                            Try
                                'call the aircraft file from the folder
                                Dim AircraftFile As StreamReader
                                ' The file path is Path, then the Aircraft folder, then the type
                                ' text plus ".rla".
                                AircraftFile = File.OpenText(Path + "Aircraft\" + SType.Text + ".rla")
                                Dim MyACReg As String
                                MyACReg = AircraftFile.ReadLine
                                ' Each line becomes one registration. Reading stops at the first
                                ' empty line, or at end of file, where ReadLine gives Nothing and
                                ' VB compares Nothing as equal to "".
                                While MyACReg <> ""
                                    SReg.Items.Add(MyACReg)
                                    MyACReg = AircraftFile.ReadLine()
                                End While
                                AircraftFile.Close()
                            Catch fex As FileNotFoundException
                                ':::NOTHING:::'
                            End Try
                        End If
                        ' The saved registration is assigned after the list has been rebuilt. If
                        ' the type's file was not found, the list stays empty.
                        SReg.Text = Sec1Reg

                        ' The Autoland and Split check states are restored from the "TRUE"/"FALSE"
                        ' text saved by SaveSectorB4.
                        SCrew.Text = Sec1Crew
                        Autoland.Checked = Autoland1
                        Split.Checked = Split1

                        'Mark page as active
                        SectorB4 = "1"

                    End If

                    ' A non-blank sector 1 flight number marks the day as a working day and clears
                    ' BlankDay. A blank one leaves both unchanged.
                    If Sec1FltNo = "" Then
                    Else
                        DaysDutycmbo.Text = "Work"
                        BlankDay = 0
                    End If

                    ' The progress bar is reset and Calc runs again, so the totals reflect the
                    ' sector data just loaded.
                    ProgBar1.Value = 1

                    Calc()

                End If

            ' Tabs 1 to 4 each store their own index in TabHistory, which lets the next return to
            ' tab 0 pass the TabHistory check and reload.
            Case 1
                SaveMarker = "1"
                TabHistory = "1"
                InputPanel1.Enabled = False

            Case 2
                SaveMarker = "1"
                TabHistory = "2"
                InputPanel1.Enabled = False

            Case 3
                SaveMarker = "1"
                TabHistory = "3"
                InputPanel1.Enabled = False

            Case 4
                SaveMarker = "1"
                TabHistory = "4"
                InputPanel1.Enabled = False

        End Select

    End Sub

    Private Sub BlockWindowchk_CheckedStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlockWindowchk.CheckStateChanged
        ' Checking shows the warnings and block window fields. They are then either refilled from
        ' stored values or worked out from the day's duty.
        If BlockWindowchk.Checked Then

            BWWarn.Visible = True
            BWWarn.BackColor = Color.DarkOrange
            OtherDetailsWarn.Visible = True
            OtherDetailsWarn.BackColor = Color.DarkOrange
            BW1lbl.Visible = True
            BW3lbl.Visible = True
            BlockWindowStarttxt.Visible = True
            BlockWindowFlightstxt.Visible = True
            BlockWindowEndtxt.Visible = True
            BlockWindowDatetxt.Visible = True
            BlockWindowTimetxt.Visible = True

            ' A non-blank stored start means a block window already exists, so all five stored
            ' values are shown rather than recalculated.
            If BlockWindowStart <> "" Then
                BlockWindowStarttxt.Text = BlockWindowStart
                BlockWindowFlightstxt.Text = BlockWindowFlights
                BlockWindowEndtxt.Text = BlockWindowEnd
                BlockWindowDatetxt.Text = BlockWindowDate
                BlockWindowTimetxt.Text = BlockWindowTime
            Else
                ' No sector 1 flight number means no duty to base the window on. Only a message is
                ' shown, and the fields stay visible but empty.
                If Sec1FltNo = "" Then
                    MessageBox.Show("There is no duty to Block Window.", "RosterLog - Block Window")
                ElseIf Sec1Dty = "StbyM" Or _
                Sec1Dty = "StbyA" Then
                    MessageBox.Show("Block Windowing standbys is not allowed." + ControlChars.CrLf + ControlChars.CrLf + "Nice try.", "RosterLog - Block Windows")
                Else

                    ' The window starts two hours before GMTReport and ends two hours after
                    ' GMTOffDuty, both formatted with the short time pattern "t".
                    BlockWindowStarttxt.Text = Format((GMTReport.AddHours(-2)), "t")

                    ' All six flight numbers are joined with single spaces. Blank sectors still
                    ' add their spaces, so a two-sector day ends in four trailing spaces.
                    BlockWindowFlightstxt.Text = Sec1FltNo + " " + Sec2FltNo + " " + Sec3FltNo + " " + Sec4FltNo + " " + Sec5FltNo + " " + Sec6FltNo

                    BlockWindowEndtxt.Text = Format((GMTOffDuty.AddHours(2)), "t")

                    ' The date and time of creation are taken from the local clock. The date uses
                    ' the day/month/two-digit-year pattern.
                    BlockWindowDatetxt.Text = Format((Now), "dd/MM/yy")
                    BlockWindowTimetxt.Text = Format((Now), "t")

                End If
            End If

        Else
            ' Unchecking removes the block window completely: fields are hidden, and both the
            ' stored values and the text boxes are cleared. Checking again later recalculates from
            ' the duty.
            BW1lbl.Visible = False
            BW3lbl.Visible = False
            BlockWindowStarttxt.Visible = False
            BlockWindowFlightstxt.Visible = False
            BlockWindowEndtxt.Visible = False
            BlockWindowDatetxt.Visible = False
            BlockWindowTimetxt.Visible = False
            BlockWindowStart = ""
            BlockWindowFlights = ""
            BlockWindowEnd = ""
            BlockWindowDate = ""
            BlockWindowTime = ""
            BlockWindowStarttxt.Text = ""
            BlockWindowFlightstxt.Text = ""
            BlockWindowEndtxt.Text = ""
            BlockWindowDatetxt.Text = ""
            BlockWindowTimetxt.Text = ""
            BWWarn.Visible = False
            ' OtherDetailsWarn is shared with the TFoDWarn warning, so it is only hidden when that
            ' warning is not also showing.
            If TFoDWarn.Visible = True Then
            Else
                OtherDetailsWarn.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs on every change to the report date text and rebuilds the screen for that date.
    ''' </summary>
    Private Sub RptDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RptDate.TextChanged

        'This triggers off the 'Day Selected'.

        DaysDuty = ""
        ' The order matters: reset the progress bar, blank the sector controls, load the sectors
        ' for the new date, then calculate on the loaded data. Loading before blanking would let
        ' the old day's values linger.
        ProgBar1.Value = 1
        GoBlankSector()
        LoadSectors(RptDate.Text)
        Calc()

    End Sub

    ''' <summary>
    ''' Converts the minimum and maximum turn-round times for the given type into decimal hours in
    ''' MinTRDec and MaxTRDec. Types other than the five listed use the general MinTR/MaxTR values.
    ''' </summary>
    Private Function GetTurnRoundTimes(ByVal ACType As String) As String

        'Sets the minimum and maximum turn round times if the aircraft is set for that type

        Select Case ACType

            Case "A319"
                ' The hour plus minutes over 60 gives decimal hours; seconds are ignored. Example:
                ' 0:45 becomes 45/60 + 0 = 0.75, and 1:30 becomes 30/60 + 1 = 1.5.
                MinTRDec = (Minute(MinTR319) / 60) + (Hour(MinTR319))
                MaxTRDec = (Minute(MaxTR319) / 60) + (Hour(MaxTR319))

            Case "A320"
                MinTRDec = (Minute(MinTR320) / 60) + (Hour(MinTR320))
                MaxTRDec = (Minute(MaxTR320) / 60) + (Hour(MaxTR320))

            Case "A321"
                MinTRDec = (Minute(MinTR321) / 60) + (Hour(MinTR321))
                MaxTRDec = (Minute(MaxTR321) / 60) + (Hour(MaxTR321))

            Case "A330"
                MinTRDec = (Minute(MinTR330) / 60) + (Hour(MinTR330))
                MaxTRDec = (Minute(MaxTR330) / 60) + (Hour(MaxTR330))

            Case "B737"
                MinTRDec = (Minute(MinTR737) / 60) + (Hour(MinTR737))
                MaxTRDec = (Minute(MaxTR737) / 60) + (Hour(MaxTR737))

            ' Any unrecognised type, including an empty string, gets the general limits.
            Case Else
                MinTRDec = (Minute(MinTR) / 60) + (Hour(MinTR))
                MaxTRDec = (Minute(MaxTR) / 60) + (Hour(MaxTR))

        End Select

    End Function

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the saved log file for the date in RptDate after asking for confirmation. RptDate
    ''' must hold text that CDate can parse, or the conversion raises an exception.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click

        Dim SaveDayExists As Boolean
        ' The file name is the date as two-digit year, month and day separated by spaces, plus
        ' ".rld", in the LogBook folder. Backslashes in the whole path are replaced by forward
        ' slashes before checking.
        SaveDayExists = File.Exists(Replace(Path + "LogBook\" + Format(CDate(RptDate.Text), "yy MM dd") + ".rld", "\", "/"))

        If SaveDayExists = True Then

            ' Nothing is deleted unless the user answers Yes. Yes is the default button.
            If MessageBox.Show(("Are you sure you want" + ControlChars.CrLf + "to delete " + Format(CDate(RptDate.Text), "dd MMM yy") + "?"), "RosterLog", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then

                Dim DayFileName As String
                DayFileName = (Format(CDate(RptDate.Text), "yy MM dd"))

                ' The form and sector controls are blanked and redisplayed before the file is
                ' deleted, so the screen no longer shows the day being removed.
                GoBlank()
                GoBlankSector()
                DisplayFlightReport()
                ' The same date format and slash replacement as the existence check are used, so
                ' the file deleted is the one that was found.
                File.Delete(Replace(Path + "LogBook\" + DayFileName + ".rld", "\", "/"))

            End If

        Else
            ' With no saved file for the date, the user is only told that the day has not been
            ' saved.
            MessageBox.Show(Format(CDate(RptDate.Text), "dd MMM yy") + " has not been saved.", "RosterLog", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If

    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        ' Each of these menu items opens a new, non-modal instance of its form on every click.
        Dim NewForm As ViewRoster = New ViewRoster
        NewForm.Show()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Dim NewForm As EditAirports = New EditAirports
        NewForm.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim NewForm As ViewAirports = New ViewAirports
        NewForm.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim NewForm As ViewFDP = New ViewFDP
        NewForm.Show()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim NewForm As ViewTimetable = New ViewTimetable
        ' The subscription value is handed to the timetable form before it is shown, so the form
        ' has it from the start.
        NewForm.Subscription = Subscription
        NewForm.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        ' Builds the about box from the form's caption, the user's full name, the subscription
        ' date in ddMMMyy format, and the timetable and airport version strings, each separated by
        ' a blank line.
        MessageBox.Show(Text + ControlChars.CrLf + ControlChars.CrLf + "Name - " + FullName + ControlChars.CrLf + ControlChars.CrLf + "Subs - " + Format(Subscription, "ddMMMyy") + ControlChars.CrLf + ControlChars.CrLf + "Timetable - " + TimetableVersion + ControlChars.CrLf + ControlChars.CrLf + "Airports - " + AirportVersion, "Pocket RosterLog", MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)
    End Sub

End Class
