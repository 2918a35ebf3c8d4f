Public Class ViewTimetable

    Dim OneInteg As Integer
    ''' <summary>
    ''' Fields 1 to 164 of the timetable file, as GetDeparture reads them.
    ''' </summary>
    Dim Stringy(170) As String
    Dim String1 As String
    ''' <summary>
    ''' Set by the FlightReport that opens this form. A timetable dated later is refused.
    ''' </summary>
    Public Subscription As Date

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub LoadTimetable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadTimetable.Click
        Dim TimetableDate As Date
        Dim Counter As Integer = 1
        Dim Period As Integer
        Routelbl.Text = ""
        Dayslbl.Text = ""
        Periodscmbo.Items.Clear()
        Try
            Dim Reader As New System.IO.StreamReader("My Documents\RosterLog\Timetable\" & FltNo.Text & ".rlt")
            Array.Clear(Stringy, 1, 166)
            Try
                ' The same reader as GetDeparture: 164 comma-terminated fields, '"' and '#' dropped.
                Do Until Counter = 165
                    If Reader.Peek() = 34 Or Reader.Peek() = 35 Then
                        OneInteg = Reader.Read()
                    End If
                    If Reader.Peek() = 34 Then
                        OneInteg = Reader.Read()
                    End If
                    While Reader.Peek() <> 44
                        OneInteg = Reader.Read()
                        String1 &= Chr(OneInteg)
                        If Reader.Peek() = 34 Or Reader.Peek() = 35 Then
                            OneInteg = Reader.Read()
                        End If
                    End While
                    OneInteg = Reader.Read()
                    Stringy(Counter) = String1
                    String1 = ""
                    Counter += 1
                Loop
            Catch ex As Exception
                String1 = ""
            End Try
            Reader.Close()
        Catch ex As Exception
            MessageBox.Show(FltNo.Text & " is not saved in the timetable.", "RosterLog - " & FltNo.Text & " Not Found")
            Exit Sub
        End Try
        ' As in GetDeparture, an empty or unreadable timetable date counts as 1 January 2005.
        Try
            TimetableDate = CDate(Stringy(163))
        Catch ex As Exception
            TimetableDate = #1/1/2005#
        End Try
        If TimetableDate > Subscription Then
            MessageBox.Show("Your RosterLog Update subscription has expired." & vbCrLf & vbCrLf & "This timetable is not available." & vbCrLf & "To activate, email sales@logbook.example.", "RosterLog - Update Subscription Expired")
            Exit Sub
        End If
        Routelbl.Text = Stringy(1) & " - " & Stringy(2) & vbCrLf & "Timetable " & Stringy(163)
        ' Period n starts at field 3 + 16 * n (n from 0). GetDeparture stops at the first period
        ' with no start date, so the list does too and its index is the period's.
        For Period = 0 To 9
            If Stringy(3 + 16 * Period) = "" Then Exit For
            Periodscmbo.Items.Add(Stringy(3 + 16 * Period) & " - " & Stringy(4 + 16 * Period))
        Next
        ' Opens on the first period that covers today, both ends included, as GetDeparture picks.
        Try
            For Period = 0 To Periodscmbo.Items.Count - 1
                If Today > CDate(Stringy(3 + 16 * Period)).AddDays(-1) And Today < CDate(Stringy(4 + 16 * Period)).AddDays(1) Then
                    Periodscmbo.SelectedIndex = Period
                    Exit For
                End If
            Next
        Catch ex As InvalidCastException
        End Try
    End Sub

    Private Sub Periodscmbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Periodscmbo.SelectedIndexChanged
        Dim DayNames() As String = {"Mon", "Tue", "Wed", "Thu", "Fri", "Sat", "Sun"}
        Dim First As Integer = 5 + 16 * Periodscmbo.SelectedIndex
        Dim DayNo As Integer
        Dayslbl.Text = ""
        For DayNo = 0 To 6
            If Stringy(First + 2 * DayNo) = "" Then
                Dayslbl.Text &= DayNames(DayNo) & "  not operated" & vbCrLf
            Else
                Dayslbl.Text &= DayNames(DayNo) & "  " & Stringy(First + 2 * DayNo) & " - " & Stringy(First + 2 * DayNo + 1) & vbCrLf
            End If
        Next
    End Sub

    Private Sub CloseTimetable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseTimetable.Click
        Me.Close()
    End Sub
End Class
