' When the first sector is not already active, the handler stores the sector on screen, switches
' the active-sector marker to sector 1, blanks the fields and refills them from the Sec1 values,
' including the registration list for that aircraft type; it then always shows the first tab.
Partial Public Class FlightReport
    Inherits System.Windows.Forms.Form

    Private Sub BackToFltRptbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackToFltRptbtn.Click
        InputPanel1.Enabled = False
        ' Button height marks the active sector: 20 means active and 13 means inactive, so a
        ' height of 20 here means sector 1 is already shown.
        If S1btn.Height = 20 Then
            'Already on first sector
        Else
            ' This runs before any field is overwritten below.
            SaveSectorB4()

            'Reset Sector buttons heights
            S1btn.Height = 20
            S2btn.Height = 13
            S3btn.Height = 13
            S4btn.Height = 13
            S5btn.Height = 13
            S6btn.Height = 13

            'Change to blank sector mode
            GoBlankSector()

            'Set Text from first sector variables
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
            If SType.Text = "" Then
                'Do nothing
            Else
                'Populate and set REG
                SReg.Items.Clear()
                Try
                    Dim strLine2 As String
                    Dim sr3 As System.IO.StreamReader = System.IO.File.OpenText(Path & "Aircraft\" & SType.Text & ".rla")
                    strLine2 = sr3.ReadLine()
                    ' Reading stops at the first blank line or at end of file, since ReadLine's
                    ' Nothing compares equal to "". A missing file leaves the list empty.
                    Do While strLine2 <> ""
                        SReg.Items.Add(strLine2)
                        strLine2 = sr3.ReadLine()
                    Loop
                    sr3.Close()
                Catch ex As System.IO.FileNotFoundException
                End Try
            End If
            SReg.Text = Sec1Reg
            SCrew.Text = Sec1Crew
            Autoland.Checked = CBool(Autoland1)
            Split.Checked = CBool(Split1)
            SectorB4 = "1"
        End If
        ' This runs even when the sector did not change.
        TabControl1.SelectedIndex = 0
    End Sub

End Class
