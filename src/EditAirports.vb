' A form for entering, saving and reloading the settings of one airport, stored as a one-line text
' file named after the text in the Airport box. Each save button runs SaveAirportNow, which checks
' the seven time boxes and refuses commas before writing 32 comma-terminated fields and closing
' the form. LoadAirport_Click reads those fields back into the Stringy array by position and
' copies them onto the controls. The writer and the reader must keep the same field order. Editing
' the Airport box clears the detail fields, so stale values are not saved under a new name.
Partial Public Class EditAirports

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Dim Path As String
    ''' <summary>
    ''' Holds the code of the last character read by the loader; -1 once the stream is exhausted.
    ''' </summary>
    Dim OneInteg As Integer
    ''' <summary>
    ''' Loaded fields by position: index 1 is the allowance class, 2 to 31 are texts and 32 is the
    ''' Behind flag. Index 0 and indices above 33 are never used.
    ''' </summary>
    Dim Stringy(170) As String
    ''' <summary>
    ''' Collects one field's characters during loading. It is emptied after each field and in the
    ''' partial-load handler, so the next load starts clean.
    ''' </summary>
    Dim String1 As String
    Dim String2 As String

    ''' <summary>
    ''' All five save buttons share one routine, so every button writes the same file.
    ''' </summary>
    Private Sub SaveAirport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAirport.Click
        SaveAirportNow()
    End Sub

    Private Sub SaveAirport2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAirport2.Click
        SaveAirportNow()
    End Sub

    Private Sub SaveAirport3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAirport3.Click
        SaveAirportNow()
    End Sub

    Private Sub SaveAirport4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAirport4.Click
        SaveAirportNow()
    End Sub

    Private Sub SaveAirport5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAirport5.Click
        SaveAirportNow()
    End Sub

    ''' <summary>
    ''' Returns nothing. It either stops with a message, leaving the form open, or writes the file
    ''' and closes the form.
    ''' </summary>
    Private Function SaveAirportNow() As String
        Dim DomInt As Integer

        ' Later checks win, and DomInt stays 0 if no radio is checked. The values 0, 1 and 2 are
        ' the codes the loader's Select Case maps back to the radios.
        If Domestic.Checked Then
            DomInt = 0
        End If

        If Internat.Checked Then
            DomInt = 1
        End If

        If LHAllowradio.Checked Then
            DomInt = 2
        End If


        Dim ParsedTime As Date
        Dim SW As System.IO.StreamWriter

        ' Assigning text to a Date converts it, so an empty or unparseable box throws and stops
        ' the save. The converted values are discarded.
        Try
            ParsedTime = UKTimeAdd.Text
            ParsedTime = RptFly.Text
            ParsedTime = RptPax.Text
            ParsedTime = RptOther.Text
            ParsedTime = ODFly.Text
            ParsedTime = ODPax.Text
            ParsedTime = ODOther.Text
        Catch ex As Exception
            MessageBox.Show("Please check that all times have" & vbNewLine & "been entered in the hh:mm format.", "RosterLog - Input Error")
            Exit Function
        End Try

        ' The loader splits fields on commas, so a comma in any text would shift every later field.
        If InStr(ATISDep.Text & ATISArr.Text & Alt1.Text & Alt2.Text & Alt3.Text & Alt4.Text & RW1.Text & RW1Length.Text & _
                RW2.Text & RW2Length.Text & RW3.Text & RW3Length.Text & Volmet1cmbo.Text & Volmet2cmbo.Text & Volmet3cmbo.Text & _
                Volmet4cmbo.Text & Volmet5cmbo.Text & Volmet6cmbo.Text & Volmet7cmbo.Text & Volmet8cmbo.Text & _
                AirportNotesTxt.Text & FourCode.Text & AprtName.Text, ",") > 0 Then
            MessageBox.Show("Please remove any commas" & vbNewLine & "from the airport's details.", "RosterLog - Input Error")
            Exit Function
        End If

        ' The StreamWriter(path) constructor replaces any existing file of that name. An airport
        ' renamed in the box is saved as a new file.
        SW = New System.IO.StreamWriter("My Documents\RosterLog\Airports\" & Airport.Text & ".rlt")
        ' Field order here must match the Stringy indices in LoadAirport. The fields are:
        ' allowance class unquoted, then 30 quoted texts, then the Behind flag wrapped in # signs,
        ' each followed by a comma. The loader splits on commas and drops every quote and #
        ' character, so field text must not contain any of these; a comma is refused above.
        SW.WriteLine(CStr(DomInt) & "," & Chr(34) & UKTimeAdd.Text & Chr(34) & _
                 "," & Chr(34) & RptFly.Text & Chr(34) & "," & Chr(34) & RptPax.Text & Chr(34) & "," _
                & Chr(34) & RptOther.Text & Chr(34) & "," & Chr(34) & ODFly.Text & Chr(34) & "," _
                & Chr(34) & ODPax.Text & Chr(34) & "," & Chr(34) & ODOther.Text & Chr(34) & "," _
                & Chr(34) & ATISDep.Text & Chr(34) & "," & Chr(34) & ATISArr.Text & Chr(34) & "," _
                & Chr(34) & Alt1.Text & Chr(34) & "," & Chr(34) & Alt2.Text & Chr(34) & "," & Chr(34) & _
                Alt3.Text & Chr(34) & "," & Chr(34) & Alt4.Text & Chr(34) & "," & Chr(34) & _
                RW1.Text & Chr(34) & "," & Chr(34) & RW1Length.Text & Chr(34) & "," & Chr(34) & RW2.Text & Chr(34) & _
                "," & Chr(34) & RW2Length.Text & Chr(34) & "," & Chr(34) & RW3.Text & Chr(34) & "," & Chr(34) & _
                RW3Length.Text & Chr(34) & "," & Chr(34) & Volmet1cmbo.Text & Chr(34) & "," & Chr(34) & _
                Volmet2cmbo.Text & Chr(34) & "," & Chr(34) & Volmet3cmbo.Text & Chr(34) & "," & Chr(34) & _
                Volmet4cmbo.Text & Chr(34) & "," & Chr(34) & Volmet5cmbo.Text & Chr(34) & "," & Chr(34) & _
                Volmet6cmbo.Text & Chr(34) & "," & Chr(34) & Volmet7cmbo.Text & Chr(34) & "," & Chr(34) & _
                Volmet8cmbo.Text & Chr(34) & "," & _
                Chr(34) & AirportNotesTxt.Text & Chr(34) & "," & Chr(34) & _
                FourCode.Text & Chr(34) & "," & Chr(34) & AprtName.Text & Chr(34) & "," & "#" & CStr(BehindUKRadio.Checked) & "#" & ",")
        ' The file is closed before the form closes.
        SW.Close()
        MessageBox.Show(Airport.Text & " saved.", "RosterLog")
        Me.Close()
    End Function

    ''' <summary>
    ''' Only the detail fields are cleared. The allowance radios, the UK offset and the six duty
    ''' times keep their values for the next airport.
    ''' </summary>
    Private Sub Airport_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Airport.TextChanged
        ATISDep.Text = ""
        ATISArr.Text = ""
        Alt1.Text = ""
        Alt2.Text = ""
        Alt3.Text = ""
        Alt4.Text = ""
        RW1.Text = ""
        RW1Length.Text = ""
        RW2.Text = ""
        RW2Length.Text = ""
        RW3.Text = ""
        RW3Length.Text = ""
        Volmet1cmbo.Text = ""
        Volmet2cmbo.Text = ""
        Volmet3cmbo.Text = ""
        Volmet4cmbo.Text = ""
        Volmet5cmbo.Text = ""
        Volmet6cmbo.Text = ""
        Volmet7cmbo.Text = ""
        Volmet8cmbo.Text = ""
        AirportNotesTxt.Text = ""
        FourCode.Text = ""
        AprtName.Text = ""
        BehindUKRadio.Checked = False
    End Sub


    ''' <summary>
    ''' Clears every field first, so a failed load leaves blank boxes rather than another airport's
    ''' data.
    ''' </summary>
    Private Sub LoadAirport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadAirport.Click
        Dim SR As System.IO.StreamReader
        Dim i As Integer
        Dim ReportFly, ReportOther, OffDutyOther, OffDutyPax, OffDutyFly, ReportPax As Date
        Dim DomInt As Integer

        UKTimeAdd.Text = ""
        RptFly.Text = ""
        RptPax.Text = ""
        RptOther.Text = ""
        ODFly.Text = ""
        ODPax.Text = ""
        ODOther.Text = ""
        ATISDep.Text = ""
        ATISArr.Text = ""
        Alt1.Text = ""
        Alt2.Text = ""
        Alt3.Text = ""
        Alt4.Text = ""
        RW1.Text = ""
        RW1Length.Text = ""
        RW2.Text = ""
        RW2Length.Text = ""
        RW3.Text = ""
        RW3Length.Text = ""
        Volmet1cmbo.Text = ""
        Volmet2cmbo.Text = ""
        Volmet3cmbo.Text = ""
        Volmet4cmbo.Text = ""
        Volmet5cmbo.Text = ""
        Volmet6cmbo.Text = ""
        Volmet7cmbo.Text = ""
        Volmet8cmbo.Text = ""
        AirportNotesTxt.Text = ""
        FourCode.Text = ""
        AprtName.Text = ""
        BehindUKRadio.Checked = False
        ' Clears indices 1 to 33, so fields a short file never reaches stay Nothing.
        Array.Clear(Stringy, 1, 33)
        i = 1

        Try
            SR = New System.IO.StreamReader("My Documents\RosterLog\Airports\" & Airport.Text & ".rlt")
            Array.Clear(Stringy, 1, 33)
            Try
                ' Reads fields 1 to 32. Each pass drops a leading quote or #, collects characters
                ' up to the next comma (44), then consumes that comma. For example, "01:00",
                ' yields 01:00.
                Do Until i = 33
                    ' 34 is a double quote and 35 is #. A field can begin with either, and a
                    ' quoted field after the Behind-style #…# field can begin with both.
                    If SR.Peek = 34 Or SR.Peek = 35 Then
                        OneInteg = SR.Read
                    End If
                    If SR.Peek = 34 Then
                        OneInteg = SR.Read
                    End If
                    ' At end of stream Peek and Read return -1, and Chr(-1) raises
                    ' ArgumentException. A file with fewer than 32 fields therefore ends here with
                    ' the fields read so far kept.
                    While SR.Peek <> 44
                        OneInteg = SR.Read
                        String1 = String1 & Chr(OneInteg)
                        ' Skips the closing quote or # so the comma that follows ends the loop.
                        If SR.Peek = 34 Or SR.Peek = 35 Then
                            OneInteg = SR.Read
                        End If
                    End While
                    OneInteg = SR.Read
                    Stringy(i) = String1
                    String1 = ""
                    i = i + 1
                Loop
            Catch ex As ArgumentException
                String1 = ""
                MessageBox.Show("Partial File Load Error. " & vbNewLine & vbNewLine & _
                    "Enter the Airport Full Name and tap Save.", "Pocket RosterLog Error")
            End Try
            SR.Close()

        Catch ex As Exception
            MessageBox.Show("Edit Airport Error.", "Pocket RosterLog Error")
            Exit Sub
        End Try

        ' After a partial load, the conversions below throw on any Nothing entry that is still
        ' needed.
        DomInt = CInt(Stringy(1))

        UKTimeAdd.Text = Stringy(2)
        ReportFly = CDate(Stringy(3))
        ReportPax = CDate(Stringy(4))
        ReportOther = CDate(Stringy(5))
        OffDutyFly = CDate(Stringy(6))
        OffDutyPax = CDate(Stringy(7))
        OffDutyOther = CDate(Stringy(8))
        ATISDep.Text = Stringy(9)
        ATISArr.Text = Stringy(10)
        Alt1.Text = Stringy(11)
        Alt2.Text = Stringy(12)
        Alt3.Text = Stringy(13)
        Alt4.Text = Stringy(14)
        RW1.Text = Stringy(15)
        RW1Length.Text = Stringy(16)
        RW2.Text = Stringy(17)
        RW2Length.Text = Stringy(18)
        RW3.Text = Stringy(19)
        RW3Length.Text = Stringy(20)
        Volmet1cmbo.Text = Stringy(21)
        Volmet2cmbo.Text = Stringy(22)
        Volmet3cmbo.Text = Stringy(23)
        Volmet4cmbo.Text = Stringy(24)
        Volmet5cmbo.Text = Stringy(25)
        Volmet6cmbo.Text = Stringy(26)
        Volmet7cmbo.Text = Stringy(27)
        Volmet8cmbo.Text = Stringy(28)
        AirportNotesTxt.Text = Stringy(29)
        FourCode.Text = Stringy(30)
        AprtName.Text = Stringy(31)
        ' Accepts a file that ends before the flag. The writer stores the flag as True or False,
        ' which CBool reads back.
        If Stringy(32) = "" Then
            BehindUKRadio.Checked = False
        Else
            BehindUKRadio.Checked = CBool(Stringy(32))
        End If

        ' Any other number leaves the radios as they were.
        Select Case DomInt
            Case 0
                Domestic.Checked = True
            Case 1
                Internat.Checked = True
            Case 2
                LHAllowradio.Checked = True
        End Select

        ' The "t" format renders the short time, for example 06:45, the form the save check
        ' accepts.
        RptFly.Text = Format(ReportFly, "t")
        RptPax.Text = Format(ReportPax, "t")
        RptOther.Text = Format(ReportOther, "t")
        ODFly.Text = Format(OffDutyFly, "t")
        ODPax.Text = Format(OffDutyPax, "t")
        ODOther.Text = Format(OffDutyOther, "t")

        ' A Behind-style flag text in the first Volmet field marks an older layout whose fields
        ' sit at other positions, so the user is warned.
        If Volmet1cmbo.Text = "#FALSE#" Or Volmet1cmbo.Text = "#TRUE#" Then
            MessageBox.Show("This Airport file is in the old format." & vbNewLine & _
            "Please download the latest Airport files from www.airport-files.example.", _
                "RosterLog - Airport File Error")
        End If

    End Sub

    Private Sub TimeZoneLess1btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeZoneLess1btn.Click
        ' This is a string comparison, so any text ordering before "01:00", such as "00:30" or an
        ' empty box, sets 00:00. Subtracting an hour is never allowed to go below zero.
        If UKTimeAdd.Text < "01:00" Then
            UKTimeAdd.Text = "00:00"
        Else
            UKTimeAdd.Text = Format(CDate(UKTimeAdd.Text).AddHours(-1), "t")
        End If
    End Sub

    Private Sub TimeZoneMore1btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeZoneMore1btn.Click
        ' An empty box starts at 00:00. Otherwise the value is parsed as a time and moved one hour
        ' on, so 23:00 becomes 00:00 on the next day and displays as 00:00.
        If UKTimeAdd.Text = "" Then
            UKTimeAdd.Text = "00:00"
        Else
            UKTimeAdd.Text = Format(CDate(UKTimeAdd.Text).AddHours(1), "t")
        End If
    End Sub

    Private Sub CloseAirport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAirport.Click
        ' The input panel is turned off before closing because EditAirports_Load turns it on.
        InputPanel1.Enabled = False
        Me.Close()
    End Sub

    Private Sub CloseAirport2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAirport2.Click
        InputPanel1.Enabled = False
        Me.Close()

    End Sub

    Private Sub CloseAirport3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAirport3.Click
        InputPanel1.Enabled = False
        Me.Close()

    End Sub

    Private Sub CloseAirport4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAirport4.Click
        InputPanel1.Enabled = False
        Me.Close()

    End Sub

    Private Sub CloseAirport5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAirport5.Click
        InputPanel1.Enabled = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' Enables the input panel for as long as the form is open.
    ''' </summary>
    Private Sub EditAirports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InputPanel1.Enabled = True
    End Sub

End Class
