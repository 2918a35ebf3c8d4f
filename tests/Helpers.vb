Imports System.Windows.Forms
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs on a copy of the shipped data folder in a new temporary working folder, and
''' closes every message box that the program shows, keeping its caption and text.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Work As String
    Protected ReadOnly Shown As New List(Of String)
    ''' <summary>The button each message box is closed with.</summary>
    Protected Reply As DialogResult = DialogResult.OK
    Private ReadOnly Closer As New Timer With {.Interval = 100}

    Protected Sub New()
        Dim Root As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.Directory.Exists(IO.Path.Combine(Root, "My Documents"))
            Root = IO.Path.GetDirectoryName(Root.TrimEnd("/"c))
        Loop
        Work = IO.Path.Combine(IO.Path.GetTempPath(), "rosterlog-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Work)
        Process.Start("cp", "-a """ & IO.Path.Combine(Root, "My Documents") & """ """ & Work & """").WaitForExit()
        Environment.CurrentDirectory = Work
        AddHandler Closer.Tick, AddressOf CloseMessageBoxes
        Closer.Start()
    End Sub

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each Open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Open.GetType().Name = "MessageBoxForm" Then
                Shown.Add(Open.Text & ": " & MessageText(Open))
                Open.DialogResult = Reply
            End If
        Next
    End Sub

    Private Shared Function MessageText(ByVal Box As Form) As String
        Return CStr(Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Closer.Stop()
        For Each Open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Open.Dispose()
        Next
        Environment.CurrentDirectory = IO.Path.GetTempPath()
        IO.Directory.Delete(Work, True)
    End Sub

    ''' <summary>Reads a private field of a form.</summary>
    Protected Shared Function Field(ByVal Target As Object, ByVal Name As String) As Object
        Return Target.GetType().GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(Target)
    End Function

    ''' <summary>Sets a private field of a form.</summary>
    Protected Shared Sub SetField(ByVal Target As Object, ByVal Name As String, ByVal Value As Object)
        Target.GetType().GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Target, Value)
    End Sub

    ''' <summary>Calls a private method of a form.</summary>
    Protected Shared Function Run(ByVal Target As Object, ByVal Name As String, ByVal ParamArray Args() As Object) As Object
        Return Target.GetType().GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(Target, Args)
    End Function

    ''' <summary>The main form as the program starts it, the trial notice closed.</summary>
    Protected Function StartProgram() As FlightReport
        Dim Main As New FlightReport()
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    ''' <summary>
    ''' Logs sector 1 of a day as a user does: the day is chosen, the flight number is typed on the
    ''' Sectors tab, the actual times are set and the Flt Rpt tab is chosen again, which calculates
    ''' and saves the day.
    ''' </summary>
    Protected Shared Sub LogDay(ByVal Main As FlightReport, ByVal Day As Date, ByVal FltNo As String, ByVal ATD As String, ByVal ATA As String)
        Main.RptDate.Text = Format(Day, "ddd dd MMM yy")
        Main.TabControl1.SelectedIndex = 1
        EnterSector(Main, FltNo, ATD, ATA)
        Main.TabControl1.SelectedIndex = 0
    End Sub

    ''' <summary>Types a flight number into the shown sector, leaves the box and sets the actual times.</summary>
    Protected Shared Sub EnterSector(ByVal Main As FlightReport, ByVal FltNo As String, ByVal ATD As String, ByVal ATA As String)
        Main.SFltNo.Text = FltNo
        Run(Main, "SFltNo_lostfocus", Main, EventArgs.Empty)
        Main.SATD.Text = ATD
        Main.SATA.Text = ATA
    End Sub

    ''' <summary>Shows the day before and the day after, then this day again: the day is read back from its file.</summary>
    Protected Shared Sub Reload(ByVal Main As FlightReport)
        Main.BackDaybtn.PerformClick()
        Main.ForwardDaybtn.PerformClick()
    End Sub

    ''' <summary>
    ''' Chooses a word for a day in the duty combo as a user does. A day never saved is always saved
    ''' as Off, so the day is saved once and shown again first.
    ''' </summary>
    Protected Shared Sub ChooseDayWord(ByVal Main As FlightReport, ByVal Day As String, ByVal Word As String)
        Main.RptDate.Text = Day
        Main.TabControl1.SelectedIndex = 2
        Main.TabControl1.SelectedIndex = 0
        Reload(Main)
        Main.DaysDutycmbo.Text = Word
        Main.TabControl1.SelectedIndex = 2
        Main.TabControl1.SelectedIndex = 0
    End Sub

    ''' <summary>The path of a saved day's file in the working copy.</summary>
    Protected Shared Function DayFile(ByVal Day As Date) As String
        Return "My Documents/RosterLog/Logbook/" & Format(Day, "yy MM dd") & ".rld"
    End Function
End Class
