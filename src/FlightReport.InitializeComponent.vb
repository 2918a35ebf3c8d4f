Partial Public Class FlightReport
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.BackDaybtn = New System.Windows.Forms.Button
        Me.ForwardDaybtn = New System.Windows.Forms.Button
        Me.ForwardWeekbtn = New System.Windows.Forms.Button
        Me.BackWeekbtn = New System.Windows.Forms.Button
        Me.RptDate = New System.Windows.Forms.Button
        Me.FlyToday = New System.Windows.Forms.Label
        Me.FlyTodaylbl = New System.Windows.Forms.Label
        Me.Fly28 = New System.Windows.Forms.Label
        Me.Fly28lbl = New System.Windows.Forms.Label
        Me.DutyToday = New System.Windows.Forms.Label
        Me.DutyTodaylbl = New System.Windows.Forms.Label
        Me.Duty7 = New System.Windows.Forms.Label
        Me.Duty7lbl = New System.Windows.Forms.Label
        Me.Duty14 = New System.Windows.Forms.Label
        Me.Duty14lbl = New System.Windows.Forms.Label
        Me.Duty28 = New System.Windows.Forms.Label
        Me.Duty28lbl = New System.Windows.Forms.Label
        Me.NextAc = New System.Windows.Forms.Label
        Me.NextActlbl = New System.Windows.Forms.Label
        Me.NextAv = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ODty = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.AFDP = New System.Windows.Forms.Label
        Me.AFDPlbl = New System.Windows.Forms.Label
        Me.MFDP = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.RptTime = New System.Windows.Forms.Label
        Me.ReportTimelbl = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.FltRpttab = New System.Windows.Forms.TabPage
        Me.ForwardMonthbtn = New System.Windows.Forms.Button
        Me.BackMonthbtn = New System.Windows.Forms.Button
        Me.ProgBar1 = New System.Windows.Forms.ProgressBar
        Me.S6FltTimelbl = New System.Windows.Forms.Label
        Me.S5FltTimelbl = New System.Windows.Forms.Label
        Me.S4FltTimelbl = New System.Windows.Forms.Label
        Me.S3FltTimelbl = New System.Windows.Forms.Label
        Me.S2FltTimelbl = New System.Windows.Forms.Label
        Me.S1FltTimelbl = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.S6SArrlbl = New System.Windows.Forms.Label
        Me.S6SDeplbl = New System.Windows.Forms.Label
        Me.S6Reglbl = New System.Windows.Forms.Label
        Me.S6DepDeslbl = New System.Windows.Forms.Label
        Me.S6AArrlbl = New System.Windows.Forms.Label
        Me.S3AArrlbl = New System.Windows.Forms.Label
        Me.S5AArrlbl = New System.Windows.Forms.Label
        Me.S2AArrlbl = New System.Windows.Forms.Label
        Me.S4AArrlbl = New System.Windows.Forms.Label
        Me.S1AArrlbl = New System.Windows.Forms.Label
        Me.S3SArrlbl = New System.Windows.Forms.Label
        Me.S5SArrlbl = New System.Windows.Forms.Label
        Me.S2SArrlbl = New System.Windows.Forms.Label
        Me.S4SArrlbl = New System.Windows.Forms.Label
        Me.S1SArrlbl = New System.Windows.Forms.Label
        Me.S6ADeplbl = New System.Windows.Forms.Label
        Me.S3ADeplbl = New System.Windows.Forms.Label
        Me.S5ADeplbl = New System.Windows.Forms.Label
        Me.S2ADeplbl = New System.Windows.Forms.Label
        Me.S4ADeplbl = New System.Windows.Forms.Label
        Me.S1ADeplbl = New System.Windows.Forms.Label
        Me.S3SDeplbl = New System.Windows.Forms.Label
        Me.S5SDeplbl = New System.Windows.Forms.Label
        Me.S2SDeplbl = New System.Windows.Forms.Label
        Me.S4SDeplbl = New System.Windows.Forms.Label
        Me.S6Dutylbl = New System.Windows.Forms.Label
        Me.S5Dutylbl = New System.Windows.Forms.Label
        Me.S4Dutylbl = New System.Windows.Forms.Label
        Me.S3Dutylbl = New System.Windows.Forms.Label
        Me.S2Dutylbl = New System.Windows.Forms.Label
        Me.S1Dutylbl = New System.Windows.Forms.Label
        Me.S1SDeplbl = New System.Windows.Forms.Label
        Me.S6Crewlbl = New System.Windows.Forms.Label
        Me.S3Crewlbl = New System.Windows.Forms.Label
        Me.S5Crewlbl = New System.Windows.Forms.Label
        Me.S3Reglbl = New System.Windows.Forms.Label
        Me.S5Reglbl = New System.Windows.Forms.Label
        Me.S2Crewlbl = New System.Windows.Forms.Label
        Me.S2Reglbl = New System.Windows.Forms.Label
        Me.S4Crewlbl = New System.Windows.Forms.Label
        Me.S3DepDeslbl = New System.Windows.Forms.Label
        Me.S5DepDeslbl = New System.Windows.Forms.Label
        Me.S1Crewlbl = New System.Windows.Forms.Label
        Me.S4Reglbl = New System.Windows.Forms.Label
        Me.S2DepDeslbl = New System.Windows.Forms.Label
        Me.S4DepDeslbl = New System.Windows.Forms.Label
        Me.S1Reglbl = New System.Windows.Forms.Label
        Me.S1DepDeslbl = New System.Windows.Forms.Label
        Me.S6FltNolbl = New System.Windows.Forms.Label
        Me.S3FltNolbl = New System.Windows.Forms.Label
        Me.S5FltNolbl = New System.Windows.Forms.Label
        Me.S2FltNolbl = New System.Windows.Forms.Label
        Me.S4FltNolbl = New System.Windows.Forms.Label
        Me.S1FltNolbl = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.MaxCompanyDP = New System.Windows.Forms.Label
        Me.MaxCompFDPlbl = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Sectorstab = New System.Windows.Forms.TabPage
        Me.DaysDutycmbo = New System.Windows.Forms.ComboBox
        Me.BackToFltRptbtn = New System.Windows.Forms.Button
        Me.S6btn = New System.Windows.Forms.Button
        Me.S5btn = New System.Windows.Forms.Button
        Me.S4btn = New System.Windows.Forms.Button
        Me.S3btn = New System.Windows.Forms.Button
        Me.S2btn = New System.Windows.Forms.Button
        Me.S1btn = New System.Windows.Forms.Button
        Me.SSTA = New System.Windows.Forms.TextBox
        Me.SSTD = New System.Windows.Forms.TextBox
        Me.SDes = New System.Windows.Forms.TextBox
        Me.SDep = New System.Windows.Forms.TextBox
        Me.SDty = New System.Windows.Forms.ComboBox
        Me.SFltTime = New System.Windows.Forms.Label
        Me.S1AMore1 = New System.Windows.Forms.Button
        Me.S1DMore1 = New System.Windows.Forms.Button
        Me.S1ALess1 = New System.Windows.Forms.Button
        Me.S1DLess1 = New System.Windows.Forms.Button
        Me.SNight = New System.Windows.Forms.TextBox
        Me.S1lbl1 = New System.Windows.Forms.Label
        Me.SFltNo = New System.Windows.Forms.TextBox
        Me.S1lbl2 = New System.Windows.Forms.Label
        Me.S1DMore5 = New System.Windows.Forms.Button
        Me.S1DLess5 = New System.Windows.Forms.Button
        Me.Split = New System.Windows.Forms.CheckBox
        Me.Autoland = New System.Windows.Forms.CheckBox
        Me.SATA = New System.Windows.Forms.TextBox
        Me.SATD = New System.Windows.Forms.TextBox
        Me.S1AMore5 = New System.Windows.Forms.Button
        Me.S1ALess5 = New System.Windows.Forms.Button
        Me.SType = New System.Windows.Forms.ComboBox
        Me.SReg = New System.Windows.Forms.ComboBox
        Me.SCrew = New System.Windows.Forms.TextBox
        Me.Commentstab = New System.Windows.Forms.TabPage
        Me.Label14 = New System.Windows.Forms.Label
        Me.PrevDuties = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ChangeRptlbl = New System.Windows.Forms.Label
        Me.Commentstxt = New System.Windows.Forms.TextBox
        Me.ChangeOffD = New System.Windows.Forms.TextBox
        Me.ChangeOffDlbl = New System.Windows.Forms.Label
        Me.ChangeReport = New System.Windows.Forms.TextBox
        Me.StbyMCall = New System.Windows.Forms.TextBox
        Me.StbyMCalllbl = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Othertab = New System.Windows.Forms.TabPage
        Me.LHWarn = New System.Windows.Forms.Panel
        Me.BWWarn = New System.Windows.Forms.Panel
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.AllowTab = New System.Windows.Forms.TabPage
        Me.AptStby = New System.Windows.Forms.CheckBox
        Me.Value = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Taxable322 = New System.Windows.Forms.Label
        Me.NonTax682 = New System.Windows.Forms.Label
        Me.Value2 = New System.Windows.Forms.Label
        Me.RateValue2 = New System.Windows.Forms.Label
        Me.Taxable321 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.NonTax681 = New System.Windows.Forms.Label
        Me.Value1 = New System.Windows.Forms.Label
        Me.NoHours2 = New System.Windows.Forms.Label
        Me.OffDutyTime2 = New System.Windows.Forms.Label
        Me.OffDutyDate2 = New System.Windows.Forms.Label
        Me.OnDutyTime2 = New System.Windows.Forms.Label
        Me.OnDutyDate2 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.RateValue1 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.NoHours1 = New System.Windows.Forms.Label
        Me.OffDutyTime1 = New System.Windows.Forms.Label
        Me.OffDutyDate1 = New System.Windows.Forms.Label
        Me.OnDutyTime1 = New System.Windows.Forms.Label
        Me.OnDutyDate1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtOtherExpenses = New System.Windows.Forms.TextBox
        Me.chbxOtherExpenses = New System.Windows.Forms.CheckBox
        Me.Taxable2 = New System.Windows.Forms.CheckBox
        Me.Taxable1 = New System.Windows.Forms.CheckBox
        Me.NonTaxPaid2 = New System.Windows.Forms.CheckBox
        Me.NonTaxPaid1 = New System.Windows.Forms.CheckBox
        Me.TFODTab = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.MidnightPay = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.ActOffDuty = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.TFoDPayment = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.ActTFoD = New System.Windows.Forms.Label
        Me.MinTFoDA = New System.Windows.Forms.Label
        Me.ActTFodlbl = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.RosTFoD = New System.Windows.Forms.Label
        Me.MinTFoD = New System.Windows.Forms.Label
        Me.RosOffDuty = New System.Windows.Forms.Label
        Me.LatestOffDuty = New System.Windows.Forms.Label
        Me.DaysOff = New System.Windows.Forms.Label
        Me.RosTFoDlbl = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.RosOffDutylbl = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.BlockWindowTab = New System.Windows.Forms.TabPage
        Me.BW3lbl = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.BlockWindowFlightstxt = New System.Windows.Forms.TextBox
        Me.BlockWindowEndtxt = New System.Windows.Forms.TextBox
        Me.BW1lbl = New System.Windows.Forms.Label
        Me.BlockWindowStarttxt = New System.Windows.Forms.TextBox
        Me.BlockWindowDatetxt = New System.Windows.Forms.TextBox
        Me.BlockWindowTimetxt = New System.Windows.Forms.TextBox
        Me.BlockWindowchk = New System.Windows.Forms.CheckBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.LHTab = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LHSectorslbl = New System.Windows.Forms.Label
        Me.LHLocalReportlbl = New System.Windows.Forms.Label
        Me.LHPrecedingRestlbl = New System.Windows.Forms.Label
        Me.ThirdCrewchk = New System.Windows.Forms.CheckBox
        Me.LHAcclimatisedchk = New System.Windows.Forms.CheckBox
        Me.LHMaxFDPlbl = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TFoDWarn = New System.Windows.Forms.Panel
        Me.Notestab = New System.Windows.Forms.TabPage
        Me.NotesHeading = New System.Windows.Forms.Label
        Me.NotesText = New System.Windows.Forms.Label
        Me.FltRptWarn = New System.Windows.Forms.Panel
        Me.NotesWarn = New System.Windows.Forms.Panel
        Me.OtherDetailsWarn = New System.Windows.Forms.Panel
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.CommWarn = New System.Windows.Forms.Panel
        Me.TabControl1.SuspendLayout()
        Me.FltRpttab.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Sectorstab.SuspendLayout()
        Me.Commentstab.SuspendLayout()
        Me.Othertab.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.AllowTab.SuspendLayout()
        Me.TFODTab.SuspendLayout()
        Me.BlockWindowTab.SuspendLayout()
        Me.LHTab.SuspendLayout()
        Me.Notestab.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackDaybtn
        '
        Me.BackDaybtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BackDaybtn.Location = New System.Drawing.Point(46, 0)
        Me.BackDaybtn.Name = "BackDaybtn"
        Me.BackDaybtn.Size = New System.Drawing.Size(20, 20)
        Me.BackDaybtn.TabIndex = 5
        Me.BackDaybtn.Text = "<"
        '
        'ForwardDaybtn
        '
        Me.ForwardDaybtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ForwardDaybtn.Location = New System.Drawing.Point(174, 0)
        Me.ForwardDaybtn.Name = "ForwardDaybtn"
        Me.ForwardDaybtn.Size = New System.Drawing.Size(20, 20)
        Me.ForwardDaybtn.TabIndex = 3
        Me.ForwardDaybtn.Text = ">"
        '
        'ForwardWeekbtn
        '
        Me.ForwardWeekbtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ForwardWeekbtn.Location = New System.Drawing.Point(194, 0)
        Me.ForwardWeekbtn.Name = "ForwardWeekbtn"
        Me.ForwardWeekbtn.Size = New System.Drawing.Size(22, 20)
        Me.ForwardWeekbtn.TabIndex = 2
        Me.ForwardWeekbtn.Text = ">>"
        '
        'BackWeekbtn
        '
        Me.BackWeekbtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BackWeekbtn.Location = New System.Drawing.Point(24, 0)
        Me.BackWeekbtn.Name = "BackWeekbtn"
        Me.BackWeekbtn.Size = New System.Drawing.Size(22, 20)
        Me.BackWeekbtn.TabIndex = 7
        Me.BackWeekbtn.Text = "<<"
        '
        'RptDate
        '
        Me.RptDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.8!, System.Drawing.FontStyle.Bold)
        Me.RptDate.Location = New System.Drawing.Point(66, 0)
        Me.RptDate.Name = "RptDate"
        Me.RptDate.Size = New System.Drawing.Size(108, 20)
        Me.RptDate.TabIndex = 11
        '
        'FlyToday
        '
        Me.FlyToday.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.FlyToday.ForeColor = System.Drawing.Color.Navy
        Me.FlyToday.Location = New System.Drawing.Point(212, 24)
        Me.FlyToday.Name = "FlyToday"
        Me.FlyToday.Size = New System.Drawing.Size(32, 16)
        Me.FlyToday.Text = "5:35"
        Me.FlyToday.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FlyTodaylbl
        '
        Me.FlyTodaylbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.FlyTodaylbl.ForeColor = System.Drawing.Color.Navy
        Me.FlyTodaylbl.Location = New System.Drawing.Point(212, 12)
        Me.FlyTodaylbl.Name = "FlyTodaylbl"
        Me.FlyTodaylbl.Size = New System.Drawing.Size(32, 16)
        Me.FlyTodaylbl.Text = "Today"
        Me.FlyTodaylbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Fly28
        '
        Me.Fly28.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Fly28.ForeColor = System.Drawing.Color.Navy
        Me.Fly28.Location = New System.Drawing.Point(177, 24)
        Me.Fly28.Name = "Fly28"
        Me.Fly28.Size = New System.Drawing.Size(32, 16)
        Me.Fly28.Text = "88.9"
        Me.Fly28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Fly28lbl
        '
        Me.Fly28lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Fly28lbl.ForeColor = System.Drawing.Color.Navy
        Me.Fly28lbl.Location = New System.Drawing.Point(177, 12)
        Me.Fly28lbl.Name = "Fly28lbl"
        Me.Fly28lbl.Size = New System.Drawing.Size(32, 16)
        Me.Fly28lbl.Text = "28Day"
        Me.Fly28lbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DutyToday
        '
        Me.DutyToday.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.DutyToday.ForeColor = System.Drawing.Color.Blue
        Me.DutyToday.Location = New System.Drawing.Point(142, 62)
        Me.DutyToday.Name = "DutyToday"
        Me.DutyToday.Size = New System.Drawing.Size(32, 12)
        Me.DutyToday.Text = "12:30"
        Me.DutyToday.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DutyTodaylbl
        '
        Me.DutyTodaylbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.DutyTodaylbl.ForeColor = System.Drawing.Color.Blue
        Me.DutyTodaylbl.Location = New System.Drawing.Point(142, 39)
        Me.DutyTodaylbl.Name = "DutyTodaylbl"
        Me.DutyTodaylbl.Size = New System.Drawing.Size(32, 24)
        Me.DutyTodaylbl.Text = "Total Duty"
        Me.DutyTodaylbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Duty7
        '
        Me.Duty7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Duty7.ForeColor = System.Drawing.Color.Navy
        Me.Duty7.Location = New System.Drawing.Point(72, 24)
        Me.Duty7.Name = "Duty7"
        Me.Duty7.Size = New System.Drawing.Size(32, 16)
        Me.Duty7.Text = "45.9"
        Me.Duty7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Duty7lbl
        '
        Me.Duty7lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Duty7lbl.ForeColor = System.Drawing.Color.Navy
        Me.Duty7lbl.Location = New System.Drawing.Point(72, 12)
        Me.Duty7lbl.Name = "Duty7lbl"
        Me.Duty7lbl.Size = New System.Drawing.Size(32, 16)
        Me.Duty7lbl.Text = "7Day"
        Me.Duty7lbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Duty14
        '
        Me.Duty14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Duty14.ForeColor = System.Drawing.Color.Navy
        Me.Duty14.Location = New System.Drawing.Point(37, 24)
        Me.Duty14.Name = "Duty14"
        Me.Duty14.Size = New System.Drawing.Size(32, 16)
        Me.Duty14.Text = "88.5"
        Me.Duty14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Duty14lbl
        '
        Me.Duty14lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Duty14lbl.ForeColor = System.Drawing.Color.Navy
        Me.Duty14lbl.Location = New System.Drawing.Point(37, 12)
        Me.Duty14lbl.Name = "Duty14lbl"
        Me.Duty14lbl.Size = New System.Drawing.Size(32, 16)
        Me.Duty14lbl.Text = "14Day"
        Me.Duty14lbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Duty28
        '
        Me.Duty28.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Duty28.ForeColor = System.Drawing.Color.Navy
        Me.Duty28.Location = New System.Drawing.Point(5, 24)
        Me.Duty28.Name = "Duty28"
        Me.Duty28.Size = New System.Drawing.Size(32, 16)
        Me.Duty28.Text = "144.5"
        Me.Duty28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Duty28lbl
        '
        Me.Duty28lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Duty28lbl.ForeColor = System.Drawing.Color.Navy
        Me.Duty28lbl.Location = New System.Drawing.Point(5, 12)
        Me.Duty28lbl.Name = "Duty28lbl"
        Me.Duty28lbl.Size = New System.Drawing.Size(32, 16)
        Me.Duty28lbl.Text = "28Day"
        Me.Duty28lbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NextAc
        '
        Me.NextAc.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.NextAc.ForeColor = System.Drawing.Color.Blue
        Me.NextAc.Location = New System.Drawing.Point(212, 62)
        Me.NextAc.Name = "NextAc"
        Me.NextAc.Size = New System.Drawing.Size(32, 12)
        Me.NextAc.Text = "12:30"
        Me.NextAc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NextActlbl
        '
        Me.NextActlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.NextActlbl.ForeColor = System.Drawing.Color.Blue
        Me.NextActlbl.Location = New System.Drawing.Point(212, 39)
        Me.NextActlbl.Name = "NextActlbl"
        Me.NextActlbl.Size = New System.Drawing.Size(32, 24)
        Me.NextActlbl.Text = "Next Sched"
        Me.NextActlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NextAv
        '
        Me.NextAv.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.NextAv.ForeColor = System.Drawing.Color.Blue
        Me.NextAv.Location = New System.Drawing.Point(177, 62)
        Me.NextAv.Name = "NextAv"
        Me.NextAv.Size = New System.Drawing.Size(32, 12)
        Me.NextAv.Text = "12:30"
        Me.NextAv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(177, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 24)
        Me.Label13.Text = "Next Avail"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ODty
        '
        Me.ODty.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ODty.ForeColor = System.Drawing.Color.Blue
        Me.ODty.Location = New System.Drawing.Point(109, 62)
        Me.ODty.Name = "ODty"
        Me.ODty.Size = New System.Drawing.Size(32, 12)
        Me.ODty.Text = "12:30"
        Me.ODty.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(109, 39)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 24)
        Me.Label11.Text = "Off Duty"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AFDP
        '
        Me.AFDP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.AFDP.ForeColor = System.Drawing.Color.Blue
        Me.AFDP.Location = New System.Drawing.Point(72, 62)
        Me.AFDP.Name = "AFDP"
        Me.AFDP.Size = New System.Drawing.Size(32, 12)
        Me.AFDP.Text = "12:30"
        Me.AFDP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AFDPlbl
        '
        Me.AFDPlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.AFDPlbl.ForeColor = System.Drawing.Color.Blue
        Me.AFDPlbl.Location = New System.Drawing.Point(72, 39)
        Me.AFDPlbl.Name = "AFDPlbl"
        Me.AFDPlbl.Size = New System.Drawing.Size(32, 24)
        Me.AFDPlbl.Text = "Actual FDP"
        Me.AFDPlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MFDP
        '
        Me.MFDP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.MFDP.ForeColor = System.Drawing.Color.Blue
        Me.MFDP.Location = New System.Drawing.Point(37, 62)
        Me.MFDP.Name = "MFDP"
        Me.MFDP.Size = New System.Drawing.Size(32, 12)
        Me.MFDP.Text = "12:30"
        Me.MFDP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(37, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 24)
        Me.Label4.Text = "Max FDP"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RptTime
        '
        Me.RptTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RptTime.ForeColor = System.Drawing.Color.Blue
        Me.RptTime.Location = New System.Drawing.Point(5, 62)
        Me.RptTime.Name = "RptTime"
        Me.RptTime.Size = New System.Drawing.Size(32, 12)
        Me.RptTime.Text = "12:30"
        Me.RptTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ReportTimelbl
        '
        Me.ReportTimelbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ReportTimelbl.ForeColor = System.Drawing.Color.Blue
        Me.ReportTimelbl.Location = New System.Drawing.Point(5, 39)
        Me.ReportTimelbl.Name = "ReportTimelbl"
        Me.ReportTimelbl.Size = New System.Drawing.Size(32, 24)
        Me.ReportTimelbl.Text = "On Duty"
        Me.ReportTimelbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.FltRpttab)
        Me.TabControl1.Controls.Add(Me.Sectorstab)
        Me.TabControl1.Controls.Add(Me.Commentstab)
        Me.TabControl1.Controls.Add(Me.Othertab)
        Me.TabControl1.Controls.Add(Me.Notestab)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 264)
        Me.TabControl1.TabIndex = 2
        '
        'FltRpttab
        '
        Me.FltRpttab.Controls.Add(Me.ForwardMonthbtn)
        Me.FltRpttab.Controls.Add(Me.BackMonthbtn)
        Me.FltRpttab.Controls.Add(Me.ForwardWeekbtn)
        Me.FltRpttab.Controls.Add(Me.ForwardDaybtn)
        Me.FltRpttab.Controls.Add(Me.ProgBar1)
        Me.FltRpttab.Controls.Add(Me.BackDaybtn)
        Me.FltRpttab.Controls.Add(Me.S6FltTimelbl)
        Me.FltRpttab.Controls.Add(Me.BackWeekbtn)
        Me.FltRpttab.Controls.Add(Me.S5FltTimelbl)
        Me.FltRpttab.Controls.Add(Me.S4FltTimelbl)
        Me.FltRpttab.Controls.Add(Me.S3FltTimelbl)
        Me.FltRpttab.Controls.Add(Me.RptDate)
        Me.FltRpttab.Controls.Add(Me.S2FltTimelbl)
        Me.FltRpttab.Controls.Add(Me.S1FltTimelbl)
        Me.FltRpttab.Controls.Add(Me.Panel7)
        Me.FltRpttab.Controls.Add(Me.Panel5)
        Me.FltRpttab.Controls.Add(Me.Panel4)
        Me.FltRpttab.Controls.Add(Me.Panel3)
        Me.FltRpttab.Controls.Add(Me.Panel1)
        Me.FltRpttab.Controls.Add(Me.Panel6)
        Me.FltRpttab.Controls.Add(Me.S6SArrlbl)
        Me.FltRpttab.Controls.Add(Me.S6SDeplbl)
        Me.FltRpttab.Controls.Add(Me.S6Reglbl)
        Me.FltRpttab.Controls.Add(Me.S6DepDeslbl)
        Me.FltRpttab.Controls.Add(Me.S6AArrlbl)
        Me.FltRpttab.Controls.Add(Me.S3AArrlbl)
        Me.FltRpttab.Controls.Add(Me.S5AArrlbl)
        Me.FltRpttab.Controls.Add(Me.S2AArrlbl)
        Me.FltRpttab.Controls.Add(Me.S4AArrlbl)
        Me.FltRpttab.Controls.Add(Me.S1AArrlbl)
        Me.FltRpttab.Controls.Add(Me.S3SArrlbl)
        Me.FltRpttab.Controls.Add(Me.S5SArrlbl)
        Me.FltRpttab.Controls.Add(Me.S2SArrlbl)
        Me.FltRpttab.Controls.Add(Me.S4SArrlbl)
        Me.FltRpttab.Controls.Add(Me.S1SArrlbl)
        Me.FltRpttab.Controls.Add(Me.S6ADeplbl)
        Me.FltRpttab.Controls.Add(Me.S3ADeplbl)
        Me.FltRpttab.Controls.Add(Me.S5ADeplbl)
        Me.FltRpttab.Controls.Add(Me.S2ADeplbl)
        Me.FltRpttab.Controls.Add(Me.S4ADeplbl)
        Me.FltRpttab.Controls.Add(Me.S1ADeplbl)
        Me.FltRpttab.Controls.Add(Me.S3SDeplbl)
        Me.FltRpttab.Controls.Add(Me.S5SDeplbl)
        Me.FltRpttab.Controls.Add(Me.S2SDeplbl)
        Me.FltRpttab.Controls.Add(Me.S4SDeplbl)
        Me.FltRpttab.Controls.Add(Me.S6Dutylbl)
        Me.FltRpttab.Controls.Add(Me.S5Dutylbl)
        Me.FltRpttab.Controls.Add(Me.S4Dutylbl)
        Me.FltRpttab.Controls.Add(Me.S3Dutylbl)
        Me.FltRpttab.Controls.Add(Me.S2Dutylbl)
        Me.FltRpttab.Controls.Add(Me.S1Dutylbl)
        Me.FltRpttab.Controls.Add(Me.S1SDeplbl)
        Me.FltRpttab.Controls.Add(Me.S6Crewlbl)
        Me.FltRpttab.Controls.Add(Me.S3Crewlbl)
        Me.FltRpttab.Controls.Add(Me.S5Crewlbl)
        Me.FltRpttab.Controls.Add(Me.S3Reglbl)
        Me.FltRpttab.Controls.Add(Me.S5Reglbl)
        Me.FltRpttab.Controls.Add(Me.S2Crewlbl)
        Me.FltRpttab.Controls.Add(Me.S2Reglbl)
        Me.FltRpttab.Controls.Add(Me.S4Crewlbl)
        Me.FltRpttab.Controls.Add(Me.S3DepDeslbl)
        Me.FltRpttab.Controls.Add(Me.S5DepDeslbl)
        Me.FltRpttab.Controls.Add(Me.S1Crewlbl)
        Me.FltRpttab.Controls.Add(Me.S4Reglbl)
        Me.FltRpttab.Controls.Add(Me.S2DepDeslbl)
        Me.FltRpttab.Controls.Add(Me.S4DepDeslbl)
        Me.FltRpttab.Controls.Add(Me.S1Reglbl)
        Me.FltRpttab.Controls.Add(Me.S1DepDeslbl)
        Me.FltRpttab.Controls.Add(Me.S6FltNolbl)
        Me.FltRpttab.Controls.Add(Me.S3FltNolbl)
        Me.FltRpttab.Controls.Add(Me.S5FltNolbl)
        Me.FltRpttab.Controls.Add(Me.S2FltNolbl)
        Me.FltRpttab.Controls.Add(Me.S4FltNolbl)
        Me.FltRpttab.Controls.Add(Me.S1FltNolbl)
        Me.FltRpttab.Controls.Add(Me.Panel2)
        Me.FltRpttab.Location = New System.Drawing.Point(0, 0)
        Me.FltRpttab.Name = "FltRpttab"
        Me.FltRpttab.Size = New System.Drawing.Size(240, 243)
        Me.FltRpttab.Text = "Flt Rpt"
        '
        'ForwardMonthbtn
        '
        Me.ForwardMonthbtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ForwardMonthbtn.Location = New System.Drawing.Point(216, 0)
        Me.ForwardMonthbtn.Name = "ForwardMonthbtn"
        Me.ForwardMonthbtn.Size = New System.Drawing.Size(24, 20)
        Me.ForwardMonthbtn.TabIndex = 0
        Me.ForwardMonthbtn.Text = ">>>>"
        '
        'BackMonthbtn
        '
        Me.BackMonthbtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.BackMonthbtn.Location = New System.Drawing.Point(0, 0)
        Me.BackMonthbtn.Name = "BackMonthbtn"
        Me.BackMonthbtn.Size = New System.Drawing.Size(24, 20)
        Me.BackMonthbtn.TabIndex = 1
        Me.BackMonthbtn.Text = "<<<<"
        '
        'ProgBar1
        '
        Me.ProgBar1.Location = New System.Drawing.Point(43, 159)
        Me.ProgBar1.Name = "ProgBar1"
        Me.ProgBar1.Size = New System.Drawing.Size(164, 20)
        Me.ProgBar1.Visible = False
        '
        'S6FltTimelbl
        '
        Me.S6FltTimelbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S6FltTimelbl.ForeColor = System.Drawing.Color.Black
        Me.S6FltTimelbl.Location = New System.Drawing.Point(207, 232)
        Me.S6FltTimelbl.Name = "S6FltTimelbl"
        Me.S6FltTimelbl.Size = New System.Drawing.Size(32, 12)
        Me.S6FltTimelbl.Text = "01:00"
        Me.S6FltTimelbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S5FltTimelbl
        '
        Me.S5FltTimelbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S5FltTimelbl.ForeColor = System.Drawing.Color.Black
        Me.S5FltTimelbl.Location = New System.Drawing.Point(207, 207)
        Me.S5FltTimelbl.Name = "S5FltTimelbl"
        Me.S5FltTimelbl.Size = New System.Drawing.Size(32, 12)
        Me.S5FltTimelbl.Text = "01:00"
        Me.S5FltTimelbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S4FltTimelbl
        '
        Me.S4FltTimelbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S4FltTimelbl.ForeColor = System.Drawing.Color.Black
        Me.S4FltTimelbl.Location = New System.Drawing.Point(207, 182)
        Me.S4FltTimelbl.Name = "S4FltTimelbl"
        Me.S4FltTimelbl.Size = New System.Drawing.Size(32, 12)
        Me.S4FltTimelbl.Text = "01:00"
        Me.S4FltTimelbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S3FltTimelbl
        '
        Me.S3FltTimelbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S3FltTimelbl.ForeColor = System.Drawing.Color.Black
        Me.S3FltTimelbl.Location = New System.Drawing.Point(207, 157)
        Me.S3FltTimelbl.Name = "S3FltTimelbl"
        Me.S3FltTimelbl.Size = New System.Drawing.Size(32, 12)
        Me.S3FltTimelbl.Text = "01:00"
        Me.S3FltTimelbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S2FltTimelbl
        '
        Me.S2FltTimelbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S2FltTimelbl.ForeColor = System.Drawing.Color.Black
        Me.S2FltTimelbl.Location = New System.Drawing.Point(207, 132)
        Me.S2FltTimelbl.Name = "S2FltTimelbl"
        Me.S2FltTimelbl.Size = New System.Drawing.Size(32, 12)
        Me.S2FltTimelbl.Text = "01:00"
        Me.S2FltTimelbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S1FltTimelbl
        '
        Me.S1FltTimelbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1FltTimelbl.ForeColor = System.Drawing.Color.Black
        Me.S1FltTimelbl.Location = New System.Drawing.Point(207, 107)
        Me.S1FltTimelbl.Name = "S1FltTimelbl"
        Me.S1FltTimelbl.Size = New System.Drawing.Size(32, 12)
        Me.S1FltTimelbl.Text = "01:00"
        Me.S1FltTimelbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Black
        Me.Panel7.Location = New System.Drawing.Point(-3, 220)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(250, 1)
        Me.Panel7.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Location = New System.Drawing.Point(0, 195)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(250, 1)
        Me.Panel5.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Location = New System.Drawing.Point(0, 170)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(250, 1)
        Me.Panel4.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Location = New System.Drawing.Point(-3, 145)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(250, 1)
        Me.Panel3.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(-3, 120)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(250, 1)
        Me.Panel1.Visible = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(-4, 95)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(250, 1)
        '
        'S6SArrlbl
        '
        Me.S6SArrlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S6SArrlbl.ForeColor = System.Drawing.Color.Black
        Me.S6SArrlbl.Location = New System.Drawing.Point(172, 220)
        Me.S6SArrlbl.Name = "S6SArrlbl"
        Me.S6SArrlbl.Size = New System.Drawing.Size(32, 12)
        Me.S6SArrlbl.Text = "13:00"
        Me.S6SArrlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S6SDeplbl
        '
        Me.S6SDeplbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S6SDeplbl.ForeColor = System.Drawing.Color.Black
        Me.S6SDeplbl.Location = New System.Drawing.Point(137, 220)
        Me.S6SDeplbl.Name = "S6SDeplbl"
        Me.S6SDeplbl.Size = New System.Drawing.Size(32, 12)
        Me.S6SDeplbl.Text = "12:00"
        Me.S6SDeplbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S6Reglbl
        '
        Me.S6Reglbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S6Reglbl.ForeColor = System.Drawing.Color.Black
        Me.S6Reglbl.Location = New System.Drawing.Point(35, 220)
        Me.S6Reglbl.Name = "S6Reglbl"
        Me.S6Reglbl.Size = New System.Drawing.Size(40, 14)
        Me.S6Reglbl.Text = "GDBCC"
        '
        'S6DepDeslbl
        '
        Me.S6DepDeslbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S6DepDeslbl.ForeColor = System.Drawing.Color.Black
        Me.S6DepDeslbl.Location = New System.Drawing.Point(84, 220)
        Me.S6DepDeslbl.Name = "S6DepDeslbl"
        Me.S6DepDeslbl.Size = New System.Drawing.Size(50, 14)
        Me.S6DepDeslbl.Text = "LHR DUB"
        Me.S6DepDeslbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S6AArrlbl
        '
        Me.S6AArrlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S6AArrlbl.ForeColor = System.Drawing.Color.Black
        Me.S6AArrlbl.Location = New System.Drawing.Point(172, 232)
        Me.S6AArrlbl.Name = "S6AArrlbl"
        Me.S6AArrlbl.Size = New System.Drawing.Size(32, 12)
        Me.S6AArrlbl.Text = "13:00   01:00"
        Me.S6AArrlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S3AArrlbl
        '
        Me.S3AArrlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S3AArrlbl.ForeColor = System.Drawing.Color.Black
        Me.S3AArrlbl.Location = New System.Drawing.Point(172, 157)
        Me.S3AArrlbl.Name = "S3AArrlbl"
        Me.S3AArrlbl.Size = New System.Drawing.Size(32, 12)
        Me.S3AArrlbl.Text = "13:00   01:00"
        Me.S3AArrlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S5AArrlbl
        '
        Me.S5AArrlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S5AArrlbl.ForeColor = System.Drawing.Color.Black
        Me.S5AArrlbl.Location = New System.Drawing.Point(172, 207)
        Me.S5AArrlbl.Name = "S5AArrlbl"
        Me.S5AArrlbl.Size = New System.Drawing.Size(32, 12)
        Me.S5AArrlbl.Text = "13:00   01:00"
        Me.S5AArrlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S2AArrlbl
        '
        Me.S2AArrlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S2AArrlbl.ForeColor = System.Drawing.Color.Black
        Me.S2AArrlbl.Location = New System.Drawing.Point(172, 132)
        Me.S2AArrlbl.Name = "S2AArrlbl"
        Me.S2AArrlbl.Size = New System.Drawing.Size(32, 12)
        Me.S2AArrlbl.Text = "13:00   01:00"
        Me.S2AArrlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S4AArrlbl
        '
        Me.S4AArrlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S4AArrlbl.ForeColor = System.Drawing.Color.Black
        Me.S4AArrlbl.Location = New System.Drawing.Point(172, 182)
        Me.S4AArrlbl.Name = "S4AArrlbl"
        Me.S4AArrlbl.Size = New System.Drawing.Size(32, 12)
        Me.S4AArrlbl.Text = "13:00   01:00"
        Me.S4AArrlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S1AArrlbl
        '
        Me.S1AArrlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1AArrlbl.ForeColor = System.Drawing.Color.Black
        Me.S1AArrlbl.Location = New System.Drawing.Point(172, 107)
        Me.S1AArrlbl.Name = "S1AArrlbl"
        Me.S1AArrlbl.Size = New System.Drawing.Size(32, 12)
        Me.S1AArrlbl.Text = "13:00   01:00"
        Me.S1AArrlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S3SArrlbl
        '
        Me.S3SArrlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S3SArrlbl.ForeColor = System.Drawing.Color.Black
        Me.S3SArrlbl.Location = New System.Drawing.Point(172, 145)
        Me.S3SArrlbl.Name = "S3SArrlbl"
        Me.S3SArrlbl.Size = New System.Drawing.Size(32, 12)
        Me.S3SArrlbl.Text = "13:00"
        Me.S3SArrlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S5SArrlbl
        '
        Me.S5SArrlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S5SArrlbl.ForeColor = System.Drawing.Color.Black
        Me.S5SArrlbl.Location = New System.Drawing.Point(172, 195)
        Me.S5SArrlbl.Name = "S5SArrlbl"
        Me.S5SArrlbl.Size = New System.Drawing.Size(32, 12)
        Me.S5SArrlbl.Text = "13:00"
        Me.S5SArrlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S2SArrlbl
        '
        Me.S2SArrlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S2SArrlbl.ForeColor = System.Drawing.Color.Black
        Me.S2SArrlbl.Location = New System.Drawing.Point(172, 120)
        Me.S2SArrlbl.Name = "S2SArrlbl"
        Me.S2SArrlbl.Size = New System.Drawing.Size(32, 12)
        Me.S2SArrlbl.Text = "13:00"
        Me.S2SArrlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S4SArrlbl
        '
        Me.S4SArrlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S4SArrlbl.ForeColor = System.Drawing.Color.Black
        Me.S4SArrlbl.Location = New System.Drawing.Point(172, 170)
        Me.S4SArrlbl.Name = "S4SArrlbl"
        Me.S4SArrlbl.Size = New System.Drawing.Size(32, 12)
        Me.S4SArrlbl.Text = "13:00"
        Me.S4SArrlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S1SArrlbl
        '
        Me.S1SArrlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1SArrlbl.ForeColor = System.Drawing.Color.Black
        Me.S1SArrlbl.Location = New System.Drawing.Point(172, 95)
        Me.S1SArrlbl.Name = "S1SArrlbl"
        Me.S1SArrlbl.Size = New System.Drawing.Size(32, 12)
        Me.S1SArrlbl.Text = "13:00"
        Me.S1SArrlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S6ADeplbl
        '
        Me.S6ADeplbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S6ADeplbl.ForeColor = System.Drawing.Color.Black
        Me.S6ADeplbl.Location = New System.Drawing.Point(137, 232)
        Me.S6ADeplbl.Name = "S6ADeplbl"
        Me.S6ADeplbl.Size = New System.Drawing.Size(32, 12)
        Me.S6ADeplbl.Text = "12:00"
        Me.S6ADeplbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S3ADeplbl
        '
        Me.S3ADeplbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S3ADeplbl.ForeColor = System.Drawing.Color.Black
        Me.S3ADeplbl.Location = New System.Drawing.Point(137, 157)
        Me.S3ADeplbl.Name = "S3ADeplbl"
        Me.S3ADeplbl.Size = New System.Drawing.Size(32, 12)
        Me.S3ADeplbl.Text = "12:00"
        Me.S3ADeplbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S5ADeplbl
        '
        Me.S5ADeplbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S5ADeplbl.ForeColor = System.Drawing.Color.Black
        Me.S5ADeplbl.Location = New System.Drawing.Point(137, 207)
        Me.S5ADeplbl.Name = "S5ADeplbl"
        Me.S5ADeplbl.Size = New System.Drawing.Size(32, 12)
        Me.S5ADeplbl.Text = "12:00"
        Me.S5ADeplbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S2ADeplbl
        '
        Me.S2ADeplbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S2ADeplbl.ForeColor = System.Drawing.Color.Black
        Me.S2ADeplbl.Location = New System.Drawing.Point(137, 132)
        Me.S2ADeplbl.Name = "S2ADeplbl"
        Me.S2ADeplbl.Size = New System.Drawing.Size(32, 12)
        Me.S2ADeplbl.Text = "12:00"
        Me.S2ADeplbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S4ADeplbl
        '
        Me.S4ADeplbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S4ADeplbl.ForeColor = System.Drawing.Color.Black
        Me.S4ADeplbl.Location = New System.Drawing.Point(137, 182)
        Me.S4ADeplbl.Name = "S4ADeplbl"
        Me.S4ADeplbl.Size = New System.Drawing.Size(32, 12)
        Me.S4ADeplbl.Text = "12:00"
        Me.S4ADeplbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S1ADeplbl
        '
        Me.S1ADeplbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1ADeplbl.ForeColor = System.Drawing.Color.Black
        Me.S1ADeplbl.Location = New System.Drawing.Point(137, 107)
        Me.S1ADeplbl.Name = "S1ADeplbl"
        Me.S1ADeplbl.Size = New System.Drawing.Size(32, 12)
        Me.S1ADeplbl.Text = "12:00"
        Me.S1ADeplbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S3SDeplbl
        '
        Me.S3SDeplbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S3SDeplbl.ForeColor = System.Drawing.Color.Black
        Me.S3SDeplbl.Location = New System.Drawing.Point(137, 145)
        Me.S3SDeplbl.Name = "S3SDeplbl"
        Me.S3SDeplbl.Size = New System.Drawing.Size(32, 12)
        Me.S3SDeplbl.Text = "12:00"
        Me.S3SDeplbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S5SDeplbl
        '
        Me.S5SDeplbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S5SDeplbl.ForeColor = System.Drawing.Color.Black
        Me.S5SDeplbl.Location = New System.Drawing.Point(137, 195)
        Me.S5SDeplbl.Name = "S5SDeplbl"
        Me.S5SDeplbl.Size = New System.Drawing.Size(32, 12)
        Me.S5SDeplbl.Text = "12:00"
        Me.S5SDeplbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S2SDeplbl
        '
        Me.S2SDeplbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S2SDeplbl.ForeColor = System.Drawing.Color.Black
        Me.S2SDeplbl.Location = New System.Drawing.Point(137, 120)
        Me.S2SDeplbl.Name = "S2SDeplbl"
        Me.S2SDeplbl.Size = New System.Drawing.Size(32, 12)
        Me.S2SDeplbl.Text = "12:00"
        Me.S2SDeplbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S4SDeplbl
        '
        Me.S4SDeplbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S4SDeplbl.ForeColor = System.Drawing.Color.Black
        Me.S4SDeplbl.Location = New System.Drawing.Point(137, 170)
        Me.S4SDeplbl.Name = "S4SDeplbl"
        Me.S4SDeplbl.Size = New System.Drawing.Size(32, 12)
        Me.S4SDeplbl.Text = "12:00"
        Me.S4SDeplbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S6Dutylbl
        '
        Me.S6Dutylbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S6Dutylbl.ForeColor = System.Drawing.Color.Black
        Me.S6Dutylbl.Location = New System.Drawing.Point(207, 220)
        Me.S6Dutylbl.Name = "S6Dutylbl"
        Me.S6Dutylbl.Size = New System.Drawing.Size(32, 12)
        Me.S6Dutylbl.Text = "PNF"
        Me.S6Dutylbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S5Dutylbl
        '
        Me.S5Dutylbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S5Dutylbl.ForeColor = System.Drawing.Color.Black
        Me.S5Dutylbl.Location = New System.Drawing.Point(207, 195)
        Me.S5Dutylbl.Name = "S5Dutylbl"
        Me.S5Dutylbl.Size = New System.Drawing.Size(32, 12)
        Me.S5Dutylbl.Text = "PNF"
        Me.S5Dutylbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S4Dutylbl
        '
        Me.S4Dutylbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S4Dutylbl.ForeColor = System.Drawing.Color.Black
        Me.S4Dutylbl.Location = New System.Drawing.Point(207, 170)
        Me.S4Dutylbl.Name = "S4Dutylbl"
        Me.S4Dutylbl.Size = New System.Drawing.Size(32, 12)
        Me.S4Dutylbl.Text = "PNF"
        Me.S4Dutylbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S3Dutylbl
        '
        Me.S3Dutylbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S3Dutylbl.ForeColor = System.Drawing.Color.Black
        Me.S3Dutylbl.Location = New System.Drawing.Point(207, 145)
        Me.S3Dutylbl.Name = "S3Dutylbl"
        Me.S3Dutylbl.Size = New System.Drawing.Size(32, 12)
        Me.S3Dutylbl.Text = "PNF"
        Me.S3Dutylbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S2Dutylbl
        '
        Me.S2Dutylbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S2Dutylbl.ForeColor = System.Drawing.Color.Black
        Me.S2Dutylbl.Location = New System.Drawing.Point(207, 120)
        Me.S2Dutylbl.Name = "S2Dutylbl"
        Me.S2Dutylbl.Size = New System.Drawing.Size(32, 12)
        Me.S2Dutylbl.Text = "PNF"
        Me.S2Dutylbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S1Dutylbl
        '
        Me.S1Dutylbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1Dutylbl.ForeColor = System.Drawing.Color.Black
        Me.S1Dutylbl.Location = New System.Drawing.Point(207, 95)
        Me.S1Dutylbl.Name = "S1Dutylbl"
        Me.S1Dutylbl.Size = New System.Drawing.Size(32, 12)
        Me.S1Dutylbl.Text = "PNF"
        Me.S1Dutylbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S1SDeplbl
        '
        Me.S1SDeplbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1SDeplbl.ForeColor = System.Drawing.Color.Black
        Me.S1SDeplbl.Location = New System.Drawing.Point(137, 95)
        Me.S1SDeplbl.Name = "S1SDeplbl"
        Me.S1SDeplbl.Size = New System.Drawing.Size(32, 12)
        Me.S1SDeplbl.Text = "12:00"
        Me.S1SDeplbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S6Crewlbl
        '
        Me.S6Crewlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S6Crewlbl.ForeColor = System.Drawing.Color.Black
        Me.S6Crewlbl.Location = New System.Drawing.Point(35, 232)
        Me.S6Crewlbl.Name = "S6Crewlbl"
        Me.S6Crewlbl.Size = New System.Drawing.Size(100, 14)
        Me.S6Crewlbl.Text = "Alex Carter"
        '
        'S3Crewlbl
        '
        Me.S3Crewlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S3Crewlbl.ForeColor = System.Drawing.Color.Black
        Me.S3Crewlbl.Location = New System.Drawing.Point(35, 157)
        Me.S3Crewlbl.Name = "S3Crewlbl"
        Me.S3Crewlbl.Size = New System.Drawing.Size(100, 14)
        Me.S3Crewlbl.Text = "Alex Carter"
        '
        'S5Crewlbl
        '
        Me.S5Crewlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S5Crewlbl.ForeColor = System.Drawing.Color.Black
        Me.S5Crewlbl.Location = New System.Drawing.Point(35, 207)
        Me.S5Crewlbl.Name = "S5Crewlbl"
        Me.S5Crewlbl.Size = New System.Drawing.Size(100, 14)
        Me.S5Crewlbl.Text = "Alex Carter"
        '
        'S3Reglbl
        '
        Me.S3Reglbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S3Reglbl.ForeColor = System.Drawing.Color.Black
        Me.S3Reglbl.Location = New System.Drawing.Point(35, 145)
        Me.S3Reglbl.Name = "S3Reglbl"
        Me.S3Reglbl.Size = New System.Drawing.Size(40, 14)
        Me.S3Reglbl.Text = "GDBCC"
        '
        'S5Reglbl
        '
        Me.S5Reglbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S5Reglbl.ForeColor = System.Drawing.Color.Black
        Me.S5Reglbl.Location = New System.Drawing.Point(35, 195)
        Me.S5Reglbl.Name = "S5Reglbl"
        Me.S5Reglbl.Size = New System.Drawing.Size(40, 14)
        Me.S5Reglbl.Text = "GDBCC"
        '
        'S2Crewlbl
        '
        Me.S2Crewlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S2Crewlbl.ForeColor = System.Drawing.Color.Black
        Me.S2Crewlbl.Location = New System.Drawing.Point(35, 132)
        Me.S2Crewlbl.Name = "S2Crewlbl"
        Me.S2Crewlbl.Size = New System.Drawing.Size(100, 14)
        Me.S2Crewlbl.Text = "Alex Carter"
        '
        'S2Reglbl
        '
        Me.S2Reglbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S2Reglbl.ForeColor = System.Drawing.Color.Black
        Me.S2Reglbl.Location = New System.Drawing.Point(35, 120)
        Me.S2Reglbl.Name = "S2Reglbl"
        Me.S2Reglbl.Size = New System.Drawing.Size(40, 14)
        Me.S2Reglbl.Text = "GDBCC"
        '
        'S4Crewlbl
        '
        Me.S4Crewlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S4Crewlbl.ForeColor = System.Drawing.Color.Black
        Me.S4Crewlbl.Location = New System.Drawing.Point(35, 182)
        Me.S4Crewlbl.Name = "S4Crewlbl"
        Me.S4Crewlbl.Size = New System.Drawing.Size(100, 14)
        Me.S4Crewlbl.Text = "Alex Carter"
        '
        'S3DepDeslbl
        '
        Me.S3DepDeslbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S3DepDeslbl.ForeColor = System.Drawing.Color.Black
        Me.S3DepDeslbl.Location = New System.Drawing.Point(84, 145)
        Me.S3DepDeslbl.Name = "S3DepDeslbl"
        Me.S3DepDeslbl.Size = New System.Drawing.Size(50, 14)
        Me.S3DepDeslbl.Text = "LHR DUB"
        Me.S3DepDeslbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S5DepDeslbl
        '
        Me.S5DepDeslbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S5DepDeslbl.ForeColor = System.Drawing.Color.Black
        Me.S5DepDeslbl.Location = New System.Drawing.Point(84, 195)
        Me.S5DepDeslbl.Name = "S5DepDeslbl"
        Me.S5DepDeslbl.Size = New System.Drawing.Size(50, 14)
        Me.S5DepDeslbl.Text = "LHR DUB"
        Me.S5DepDeslbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S1Crewlbl
        '
        Me.S1Crewlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1Crewlbl.ForeColor = System.Drawing.Color.Black
        Me.S1Crewlbl.Location = New System.Drawing.Point(35, 107)
        Me.S1Crewlbl.Name = "S1Crewlbl"
        Me.S1Crewlbl.Size = New System.Drawing.Size(100, 14)
        Me.S1Crewlbl.Text = "Alex Carter"
        '
        'S4Reglbl
        '
        Me.S4Reglbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S4Reglbl.ForeColor = System.Drawing.Color.Black
        Me.S4Reglbl.Location = New System.Drawing.Point(35, 170)
        Me.S4Reglbl.Name = "S4Reglbl"
        Me.S4Reglbl.Size = New System.Drawing.Size(40, 14)
        Me.S4Reglbl.Text = "GDBCC"
        '
        'S2DepDeslbl
        '
        Me.S2DepDeslbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S2DepDeslbl.ForeColor = System.Drawing.Color.Black
        Me.S2DepDeslbl.Location = New System.Drawing.Point(84, 120)
        Me.S2DepDeslbl.Name = "S2DepDeslbl"
        Me.S2DepDeslbl.Size = New System.Drawing.Size(50, 14)
        Me.S2DepDeslbl.Text = "LHR DUB"
        Me.S2DepDeslbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S4DepDeslbl
        '
        Me.S4DepDeslbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S4DepDeslbl.ForeColor = System.Drawing.Color.Black
        Me.S4DepDeslbl.Location = New System.Drawing.Point(84, 170)
        Me.S4DepDeslbl.Name = "S4DepDeslbl"
        Me.S4DepDeslbl.Size = New System.Drawing.Size(50, 14)
        Me.S4DepDeslbl.Text = "LHR DUB"
        Me.S4DepDeslbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S1Reglbl
        '
        Me.S1Reglbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1Reglbl.ForeColor = System.Drawing.Color.Black
        Me.S1Reglbl.Location = New System.Drawing.Point(35, 95)
        Me.S1Reglbl.Name = "S1Reglbl"
        Me.S1Reglbl.Size = New System.Drawing.Size(40, 14)
        Me.S1Reglbl.Text = "GDBCC"
        '
        'S1DepDeslbl
        '
        Me.S1DepDeslbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1DepDeslbl.ForeColor = System.Drawing.Color.Black
        Me.S1DepDeslbl.Location = New System.Drawing.Point(84, 95)
        Me.S1DepDeslbl.Name = "S1DepDeslbl"
        Me.S1DepDeslbl.Size = New System.Drawing.Size(50, 14)
        Me.S1DepDeslbl.Text = "LHR DUB"
        Me.S1DepDeslbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S6FltNolbl
        '
        Me.S6FltNolbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.S6FltNolbl.ForeColor = System.Drawing.Color.Black
        Me.S6FltNolbl.Location = New System.Drawing.Point(2, 220)
        Me.S6FltNolbl.Name = "S6FltNolbl"
        Me.S6FltNolbl.Size = New System.Drawing.Size(30, 12)
        Me.S6FltNolbl.Text = "1279"
        Me.S6FltNolbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S3FltNolbl
        '
        Me.S3FltNolbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.S3FltNolbl.ForeColor = System.Drawing.Color.Black
        Me.S3FltNolbl.Location = New System.Drawing.Point(2, 145)
        Me.S3FltNolbl.Name = "S3FltNolbl"
        Me.S3FltNolbl.Size = New System.Drawing.Size(30, 12)
        Me.S3FltNolbl.Text = "1279"
        Me.S3FltNolbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S5FltNolbl
        '
        Me.S5FltNolbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.S5FltNolbl.ForeColor = System.Drawing.Color.Black
        Me.S5FltNolbl.Location = New System.Drawing.Point(2, 195)
        Me.S5FltNolbl.Name = "S5FltNolbl"
        Me.S5FltNolbl.Size = New System.Drawing.Size(30, 12)
        Me.S5FltNolbl.Text = "1279"
        Me.S5FltNolbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S2FltNolbl
        '
        Me.S2FltNolbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.S2FltNolbl.ForeColor = System.Drawing.Color.Black
        Me.S2FltNolbl.Location = New System.Drawing.Point(2, 120)
        Me.S2FltNolbl.Name = "S2FltNolbl"
        Me.S2FltNolbl.Size = New System.Drawing.Size(30, 12)
        Me.S2FltNolbl.Text = "1279"
        Me.S2FltNolbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S4FltNolbl
        '
        Me.S4FltNolbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.S4FltNolbl.ForeColor = System.Drawing.Color.Black
        Me.S4FltNolbl.Location = New System.Drawing.Point(2, 170)
        Me.S4FltNolbl.Name = "S4FltNolbl"
        Me.S4FltNolbl.Size = New System.Drawing.Size(30, 12)
        Me.S4FltNolbl.Text = "1279"
        Me.S4FltNolbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S1FltNolbl
        '
        Me.S1FltNolbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.S1FltNolbl.ForeColor = System.Drawing.Color.Black
        Me.S1FltNolbl.Location = New System.Drawing.Point(2, 95)
        Me.S1FltNolbl.Name = "S1FltNolbl"
        Me.S1FltNolbl.Size = New System.Drawing.Size(30, 12)
        Me.S1FltNolbl.Text = "1279"
        Me.S1FltNolbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightBlue
        Me.Panel2.Controls.Add(Me.MaxCompanyDP)
        Me.Panel2.Controls.Add(Me.MaxCompFDPlbl)
        Me.Panel2.Controls.Add(Me.FlyToday)
        Me.Panel2.Controls.Add(Me.Fly28)
        Me.Panel2.Controls.Add(Me.FlyTodaylbl)
        Me.Panel2.Controls.Add(Me.Fly28lbl)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.ODty)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.MFDP)
        Me.Panel2.Controls.Add(Me.AFDPlbl)
        Me.Panel2.Controls.Add(Me.AFDP)
        Me.Panel2.Controls.Add(Me.NextActlbl)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.ReportTimelbl)
        Me.Panel2.Controls.Add(Me.DutyTodaylbl)
        Me.Panel2.Controls.Add(Me.RptTime)
        Me.Panel2.Controls.Add(Me.NextAv)
        Me.Panel2.Controls.Add(Me.NextAc)
        Me.Panel2.Controls.Add(Me.DutyToday)
        Me.Panel2.Controls.Add(Me.Duty28)
        Me.Panel2.Controls.Add(Me.Duty14)
        Me.Panel2.Controls.Add(Me.Duty7)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Duty14lbl)
        Me.Panel2.Controls.Add(Me.Duty7lbl)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Duty28lbl)
        Me.Panel2.Location = New System.Drawing.Point(-5, 20)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(250, 75)
        '
        'MaxCompanyDP
        '
        Me.MaxCompanyDP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.MaxCompanyDP.ForeColor = System.Drawing.Color.Navy
        Me.MaxCompanyDP.Location = New System.Drawing.Point(107, 24)
        Me.MaxCompanyDP.Name = "MaxCompanyDP"
        Me.MaxCompanyDP.Size = New System.Drawing.Size(32, 16)
        Me.MaxCompanyDP.Text = "00:00"
        Me.MaxCompanyDP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MaxCompanyDP.Visible = False
        '
        'MaxCompFDPlbl
        '
        Me.MaxCompFDPlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.MaxCompFDPlbl.ForeColor = System.Drawing.Color.Navy
        Me.MaxCompFDPlbl.Location = New System.Drawing.Point(105, 1)
        Me.MaxCompFDPlbl.Name = "MaxCompFDPlbl"
        Me.MaxCompFDPlbl.Size = New System.Drawing.Size(36, 24)
        Me.MaxCompFDPlbl.Text = "MaxCo Duty"
        Me.MaxCompFDPlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MaxCompFDPlbl.Visible = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(177, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 16)
        Me.Label12.Text = "Flying Totals"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(5, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 12)
        Me.Label10.Text = "Duty Totals"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Sectorstab
        '
        Me.Sectorstab.Controls.Add(Me.DaysDutycmbo)
        Me.Sectorstab.Controls.Add(Me.BackToFltRptbtn)
        Me.Sectorstab.Controls.Add(Me.S6btn)
        Me.Sectorstab.Controls.Add(Me.S5btn)
        Me.Sectorstab.Controls.Add(Me.S4btn)
        Me.Sectorstab.Controls.Add(Me.S3btn)
        Me.Sectorstab.Controls.Add(Me.S2btn)
        Me.Sectorstab.Controls.Add(Me.S1btn)
        Me.Sectorstab.Controls.Add(Me.SSTA)
        Me.Sectorstab.Controls.Add(Me.SSTD)
        Me.Sectorstab.Controls.Add(Me.SDes)
        Me.Sectorstab.Controls.Add(Me.SDep)
        Me.Sectorstab.Controls.Add(Me.SDty)
        Me.Sectorstab.Controls.Add(Me.SFltTime)
        Me.Sectorstab.Controls.Add(Me.S1AMore1)
        Me.Sectorstab.Controls.Add(Me.S1DMore1)
        Me.Sectorstab.Controls.Add(Me.S1ALess1)
        Me.Sectorstab.Controls.Add(Me.S1DLess1)
        Me.Sectorstab.Controls.Add(Me.SNight)
        Me.Sectorstab.Controls.Add(Me.S1lbl1)
        Me.Sectorstab.Controls.Add(Me.SFltNo)
        Me.Sectorstab.Controls.Add(Me.S1lbl2)
        Me.Sectorstab.Controls.Add(Me.S1DMore5)
        Me.Sectorstab.Controls.Add(Me.S1DLess5)
        Me.Sectorstab.Controls.Add(Me.Split)
        Me.Sectorstab.Controls.Add(Me.Autoland)
        Me.Sectorstab.Controls.Add(Me.SATA)
        Me.Sectorstab.Controls.Add(Me.SATD)
        Me.Sectorstab.Controls.Add(Me.S1AMore5)
        Me.Sectorstab.Controls.Add(Me.S1ALess5)
        Me.Sectorstab.Controls.Add(Me.SType)
        Me.Sectorstab.Controls.Add(Me.SReg)
        Me.Sectorstab.Controls.Add(Me.SCrew)
        Me.Sectorstab.Location = New System.Drawing.Point(0, 0)
        Me.Sectorstab.Name = "Sectorstab"
        Me.Sectorstab.Size = New System.Drawing.Size(232, 239)
        Me.Sectorstab.Text = "Sectors"
        '
        'DaysDutycmbo
        '
        Me.DaysDutycmbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular)
        Me.DaysDutycmbo.Items.Add("Work")
        Me.DaysDutycmbo.Items.Add("Day Off")
        Me.DaysDutycmbo.Items.Add("Reserve")
        Me.DaysDutycmbo.Items.Add("Lay Over")
        Me.DaysDutycmbo.Items.Add("Leave")
        Me.DaysDutycmbo.Items.Add("Sick")
        Me.DaysDutycmbo.Items.Add("CDR")
        Me.DaysDutycmbo.Location = New System.Drawing.Point(176, 1)
        Me.DaysDutycmbo.Name = "DaysDutycmbo"
        Me.DaysDutycmbo.Size = New System.Drawing.Size(56, 19)
        Me.DaysDutycmbo.TabIndex = 0
        '
        'BackToFltRptbtn
        '
        Me.BackToFltRptbtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.BackToFltRptbtn.Location = New System.Drawing.Point(72, 1)
        Me.BackToFltRptbtn.Name = "BackToFltRptbtn"
        Me.BackToFltRptbtn.Size = New System.Drawing.Size(96, 19)
        Me.BackToFltRptbtn.TabIndex = 1
        Me.BackToFltRptbtn.Text = "Back to Flight Rpt"
        '
        'S6btn
        '
        Me.S6btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S6btn.Location = New System.Drawing.Point(200, 168)
        Me.S6btn.Name = "S6btn"
        Me.S6btn.Size = New System.Drawing.Size(40, 20)
        Me.S6btn.TabIndex = 2
        Me.S6btn.Text = "6"
        '
        'S5btn
        '
        Me.S5btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S5btn.Location = New System.Drawing.Point(160, 168)
        Me.S5btn.Name = "S5btn"
        Me.S5btn.Size = New System.Drawing.Size(40, 20)
        Me.S5btn.TabIndex = 3
        Me.S5btn.Text = "5"
        '
        'S4btn
        '
        Me.S4btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S4btn.Location = New System.Drawing.Point(120, 168)
        Me.S4btn.Name = "S4btn"
        Me.S4btn.Size = New System.Drawing.Size(40, 20)
        Me.S4btn.TabIndex = 4
        Me.S4btn.Text = "4"
        '
        'S3btn
        '
        Me.S3btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S3btn.Location = New System.Drawing.Point(80, 168)
        Me.S3btn.Name = "S3btn"
        Me.S3btn.Size = New System.Drawing.Size(40, 20)
        Me.S3btn.TabIndex = 5
        Me.S3btn.Text = "3"
        '
        'S2btn
        '
        Me.S2btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S2btn.Location = New System.Drawing.Point(40, 168)
        Me.S2btn.Name = "S2btn"
        Me.S2btn.Size = New System.Drawing.Size(40, 20)
        Me.S2btn.TabIndex = 6
        Me.S2btn.Text = "2"
        '
        'S1btn
        '
        Me.S1btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1btn.Location = New System.Drawing.Point(0, 168)
        Me.S1btn.Name = "S1btn"
        Me.S1btn.Size = New System.Drawing.Size(40, 20)
        Me.S1btn.TabIndex = 7
        Me.S1btn.Text = "1"
        '
        'SSTA
        '
        Me.SSTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SSTA.Location = New System.Drawing.Point(32, 144)
        Me.SSTA.Name = "SSTA"
        Me.SSTA.Size = New System.Drawing.Size(40, 17)
        Me.SSTA.TabIndex = 8
        '
        'SSTD
        '
        Me.SSTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SSTD.Location = New System.Drawing.Point(32, 120)
        Me.SSTD.Name = "SSTD"
        Me.SSTD.Size = New System.Drawing.Size(40, 17)
        Me.SSTD.TabIndex = 9
        '
        'SDes
        '
        Me.SDes.BackColor = System.Drawing.SystemColors.Menu
        Me.SDes.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SDes.Location = New System.Drawing.Point(32, 96)
        Me.SDes.Name = "SDes"
        Me.SDes.Size = New System.Drawing.Size(40, 17)
        Me.SDes.TabIndex = 10
        '
        'SDep
        '
        Me.SDep.BackColor = System.Drawing.SystemColors.Menu
        Me.SDep.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SDep.Location = New System.Drawing.Point(32, 72)
        Me.SDep.Name = "SDep"
        Me.SDep.Size = New System.Drawing.Size(40, 17)
        Me.SDep.TabIndex = 11
        '
        'SDty
        '
        Me.SDty.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SDty.Items.Add("PNF")
        Me.SDty.Items.Add("PF")
        Me.SDty.Items.Add("P1S")
        Me.SDty.Items.Add("P2")
        Me.SDty.Items.Add("Pax")
        Me.SDty.Items.Add("Course")
        Me.SDty.Items.Add("Sim")
        Me.SDty.Items.Add("Taxi")
        Me.SDty.Items.Add("")
        Me.SDty.Items.Add("Observer")
        Me.SDty.Items.Add("Office")
        Me.SDty.Items.Add("Teaching")
        Me.SDty.Items.Add("Sim (Instructor)")
        Me.SDty.Items.Add("StbyM")
        Me.SDty.Items.Add("StbyA")
        Me.SDty.Location = New System.Drawing.Point(32, 48)
        Me.SDty.Name = "SDty"
        Me.SDty.Size = New System.Drawing.Size(40, 18)
        Me.SDty.TabIndex = 12
        '
        'SFltTime
        '
        Me.SFltTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SFltTime.Location = New System.Drawing.Point(120, 96)
        Me.SFltTime.Name = "SFltTime"
        Me.SFltTime.Size = New System.Drawing.Size(40, 16)
        Me.SFltTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'S1AMore1
        '
        Me.S1AMore1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1AMore1.Location = New System.Drawing.Point(192, 144)
        Me.S1AMore1.Name = "S1AMore1"
        Me.S1AMore1.Size = New System.Drawing.Size(16, 17)
        Me.S1AMore1.TabIndex = 14
        Me.S1AMore1.Text = "+1"
        '
        'S1DMore1
        '
        Me.S1DMore1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1DMore1.Location = New System.Drawing.Point(192, 120)
        Me.S1DMore1.Name = "S1DMore1"
        Me.S1DMore1.Size = New System.Drawing.Size(16, 17)
        Me.S1DMore1.TabIndex = 15
        Me.S1DMore1.Text = "+1"
        '
        'S1ALess1
        '
        Me.S1ALess1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1ALess1.Location = New System.Drawing.Point(144, 144)
        Me.S1ALess1.Name = "S1ALess1"
        Me.S1ALess1.Size = New System.Drawing.Size(16, 17)
        Me.S1ALess1.TabIndex = 16
        Me.S1ALess1.Text = "-1"
        '
        'S1DLess1
        '
        Me.S1DLess1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1DLess1.Location = New System.Drawing.Point(144, 120)
        Me.S1DLess1.Name = "S1DLess1"
        Me.S1DLess1.Size = New System.Drawing.Size(16, 17)
        Me.S1DLess1.TabIndex = 17
        Me.S1DLess1.Text = "-1"
        '
        'SNight
        '
        Me.SNight.BackColor = System.Drawing.SystemColors.Menu
        Me.SNight.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SNight.Location = New System.Drawing.Point(120, 72)
        Me.SNight.Name = "SNight"
        Me.SNight.Size = New System.Drawing.Size(48, 17)
        Me.SNight.TabIndex = 18
        '
        'S1lbl1
        '
        Me.S1lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular)
        Me.S1lbl1.Location = New System.Drawing.Point(8, 24)
        Me.S1lbl1.Name = "S1lbl1"
        Me.S1lbl1.Size = New System.Drawing.Size(24, 136)
        Me.S1lbl1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SFltNo
        '
        Me.SFltNo.BackColor = System.Drawing.SystemColors.Menu
        Me.SFltNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.SFltNo.Location = New System.Drawing.Point(32, 24)
        Me.SFltNo.Name = "SFltNo"
        Me.SFltNo.Size = New System.Drawing.Size(40, 17)
        Me.SFltNo.TabIndex = 20
        '
        'S1lbl2
        '
        Me.S1lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.6!, System.Drawing.FontStyle.Regular)
        Me.S1lbl2.Location = New System.Drawing.Point(80, 24)
        Me.S1lbl2.Name = "S1lbl2"
        Me.S1lbl2.Size = New System.Drawing.Size(40, 144)
        Me.S1lbl2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'S1DMore5
        '
        Me.S1DMore5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1DMore5.Location = New System.Drawing.Point(208, 120)
        Me.S1DMore5.Name = "S1DMore5"
        Me.S1DMore5.Size = New System.Drawing.Size(24, 17)
        Me.S1DMore5.TabIndex = 22
        Me.S1DMore5.Text = "+5"
        '
        'S1DLess5
        '
        Me.S1DLess5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1DLess5.Location = New System.Drawing.Point(120, 120)
        Me.S1DLess5.Name = "S1DLess5"
        Me.S1DLess5.Size = New System.Drawing.Size(24, 17)
        Me.S1DLess5.TabIndex = 23
        Me.S1DLess5.Text = "-5"
        '
        'Split
        '
        Me.Split.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Split.Location = New System.Drawing.Point(176, 96)
        Me.Split.Name = "Split"
        Me.Split.Size = New System.Drawing.Size(64, 16)
        Me.Split.TabIndex = 24
        Me.Split.Text = "Split Duty"
        '
        'Autoland
        '
        Me.Autoland.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Autoland.Location = New System.Drawing.Point(176, 72)
        Me.Autoland.Name = "Autoland"
        Me.Autoland.Size = New System.Drawing.Size(64, 16)
        Me.Autoland.TabIndex = 25
        Me.Autoland.Text = "AutoLand"
        '
        'SATA
        '
        Me.SATA.BackColor = System.Drawing.SystemColors.Menu
        Me.SATA.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SATA.Location = New System.Drawing.Point(160, 144)
        Me.SATA.Name = "SATA"
        Me.SATA.Size = New System.Drawing.Size(32, 17)
        Me.SATA.TabIndex = 26
        '
        'SATD
        '
        Me.SATD.BackColor = System.Drawing.SystemColors.Menu
        Me.SATD.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SATD.Location = New System.Drawing.Point(160, 120)
        Me.SATD.Name = "SATD"
        Me.SATD.Size = New System.Drawing.Size(32, 17)
        Me.SATD.TabIndex = 27
        '
        'S1AMore5
        '
        Me.S1AMore5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1AMore5.Location = New System.Drawing.Point(208, 144)
        Me.S1AMore5.Name = "S1AMore5"
        Me.S1AMore5.Size = New System.Drawing.Size(24, 17)
        Me.S1AMore5.TabIndex = 28
        Me.S1AMore5.Text = "+5"
        '
        'S1ALess5
        '
        Me.S1ALess5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.S1ALess5.Location = New System.Drawing.Point(120, 144)
        Me.S1ALess5.Name = "S1ALess5"
        Me.S1ALess5.Size = New System.Drawing.Size(24, 17)
        Me.S1ALess5.TabIndex = 29
        Me.S1ALess5.Text = "-5"
        '
        'SType
        '
        Me.SType.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SType.Location = New System.Drawing.Point(120, 48)
        Me.SType.Name = "SType"
        Me.SType.Size = New System.Drawing.Size(48, 18)
        Me.SType.TabIndex = 30
        '
        'SReg
        '
        Me.SReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SReg.Location = New System.Drawing.Point(176, 48)
        Me.SReg.Name = "SReg"
        Me.SReg.Size = New System.Drawing.Size(56, 18)
        Me.SReg.TabIndex = 31
        '
        'SCrew
        '
        Me.SCrew.BackColor = System.Drawing.SystemColors.Menu
        Me.SCrew.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SCrew.Location = New System.Drawing.Point(120, 24)
        Me.SCrew.Name = "SCrew"
        Me.SCrew.Size = New System.Drawing.Size(112, 17)
        Me.SCrew.TabIndex = 32
        '
        'Commentstab
        '
        Me.Commentstab.Controls.Add(Me.Label14)
        Me.Commentstab.Controls.Add(Me.PrevDuties)
        Me.Commentstab.Controls.Add(Me.Label7)
        Me.Commentstab.Controls.Add(Me.ChangeRptlbl)
        Me.Commentstab.Controls.Add(Me.Commentstxt)
        Me.Commentstab.Controls.Add(Me.ChangeOffD)
        Me.Commentstab.Controls.Add(Me.ChangeOffDlbl)
        Me.Commentstab.Controls.Add(Me.ChangeReport)
        Me.Commentstab.Controls.Add(Me.StbyMCall)
        Me.Commentstab.Controls.Add(Me.StbyMCalllbl)
        Me.Commentstab.Controls.Add(Me.Label62)
        Me.Commentstab.Location = New System.Drawing.Point(0, 0)
        Me.Commentstab.Name = "Commentstab"
        Me.Commentstab.Size = New System.Drawing.Size(232, 239)
        Me.Commentstab.Text = "Comments"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(0, 165)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(164, 16)
        Me.Label14.Text = "Previous Saved Flight Numbers"
        '
        'PrevDuties
        '
        Me.PrevDuties.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.PrevDuties.Location = New System.Drawing.Point(40, 184)
        Me.PrevDuties.Multiline = True
        Me.PrevDuties.Name = "PrevDuties"
        Me.PrevDuties.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PrevDuties.Size = New System.Drawing.Size(192, 56)
        Me.PrevDuties.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(0, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(168, 16)
        Me.Label7.Text = "Change Times (GMT, hh:mm)"
        '
        'ChangeRptlbl
        '
        Me.ChangeRptlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ChangeRptlbl.ForeColor = System.Drawing.Color.Blue
        Me.ChangeRptlbl.Location = New System.Drawing.Point(0, 88)
        Me.ChangeRptlbl.Name = "ChangeRptlbl"
        Me.ChangeRptlbl.Size = New System.Drawing.Size(40, 16)
        Me.ChangeRptlbl.Text = "Report"
        Me.ChangeRptlbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Commentstxt
        '
        Me.Commentstxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Commentstxt.Location = New System.Drawing.Point(40, 40)
        Me.Commentstxt.Name = "Commentstxt"
        Me.Commentstxt.Size = New System.Drawing.Size(192, 17)
        Me.Commentstxt.TabIndex = 4
        '
        'ChangeOffD
        '
        Me.ChangeOffD.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ChangeOffD.Location = New System.Drawing.Point(152, 88)
        Me.ChangeOffD.Name = "ChangeOffD"
        Me.ChangeOffD.Size = New System.Drawing.Size(48, 17)
        Me.ChangeOffD.TabIndex = 5
        '
        'ChangeOffDlbl
        '
        Me.ChangeOffDlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ChangeOffDlbl.ForeColor = System.Drawing.Color.Blue
        Me.ChangeOffDlbl.Location = New System.Drawing.Point(104, 88)
        Me.ChangeOffDlbl.Name = "ChangeOffDlbl"
        Me.ChangeOffDlbl.Size = New System.Drawing.Size(48, 16)
        Me.ChangeOffDlbl.Text = "Off Duty"
        Me.ChangeOffDlbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ChangeReport
        '
        Me.ChangeReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ChangeReport.Location = New System.Drawing.Point(40, 88)
        Me.ChangeReport.Name = "ChangeReport"
        Me.ChangeReport.Size = New System.Drawing.Size(48, 17)
        Me.ChangeReport.TabIndex = 7
        '
        'StbyMCall
        '
        Me.StbyMCall.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.StbyMCall.Location = New System.Drawing.Point(40, 136)
        Me.StbyMCall.Name = "StbyMCall"
        Me.StbyMCall.Size = New System.Drawing.Size(48, 17)
        Me.StbyMCall.TabIndex = 8
        '
        'StbyMCalllbl
        '
        Me.StbyMCalllbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.StbyMCalllbl.ForeColor = System.Drawing.Color.Blue
        Me.StbyMCalllbl.Location = New System.Drawing.Point(0, 120)
        Me.StbyMCalllbl.Name = "StbyMCalllbl"
        Me.StbyMCalllbl.Size = New System.Drawing.Size(144, 16)
        Me.StbyMCalllbl.Text = "StbyM Callout (L, hh:mm)"
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label62.ForeColor = System.Drawing.Color.Blue
        Me.Label62.Location = New System.Drawing.Point(0, 24)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(60, 16)
        Me.Label62.Text = "Comments"
        '
        'Othertab
        '
        Me.Othertab.Controls.Add(Me.LHWarn)
        Me.Othertab.Controls.Add(Me.BWWarn)
        Me.Othertab.Controls.Add(Me.TabControl2)
        Me.Othertab.Controls.Add(Me.TFoDWarn)
        Me.Othertab.Location = New System.Drawing.Point(0, 0)
        Me.Othertab.Name = "Othertab"
        Me.Othertab.Size = New System.Drawing.Size(232, 239)
        Me.Othertab.Text = "Other"
        '
        'LHWarn
        '
        Me.LHWarn.BackColor = System.Drawing.Color.White
        Me.LHWarn.Location = New System.Drawing.Point(138, 232)
        Me.LHWarn.Name = "LHWarn"
        Me.LHWarn.Size = New System.Drawing.Size(50, 5)
        '
        'BWWarn
        '
        Me.BWWarn.BackColor = System.Drawing.Color.White
        Me.BWWarn.Location = New System.Drawing.Point(95, 232)
        Me.BWWarn.Name = "BWWarn"
        Me.BWWarn.Size = New System.Drawing.Size(41, 5)
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.AllowTab)
        Me.TabControl2.Controls.Add(Me.TFODTab)
        Me.TabControl2.Controls.Add(Me.BlockWindowTab)
        Me.TabControl2.Controls.Add(Me.LHTab)
        Me.TabControl2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(232, 232)
        Me.TabControl2.TabIndex = 2
        '
        'AllowTab
        '
        Me.AllowTab.Controls.Add(Me.AptStby)
        Me.AllowTab.Controls.Add(Me.Value)
        Me.AllowTab.Controls.Add(Me.Label33)
        Me.AllowTab.Controls.Add(Me.Taxable322)
        Me.AllowTab.Controls.Add(Me.NonTax682)
        Me.AllowTab.Controls.Add(Me.Value2)
        Me.AllowTab.Controls.Add(Me.RateValue2)
        Me.AllowTab.Controls.Add(Me.Taxable321)
        Me.AllowTab.Controls.Add(Me.Label24)
        Me.AllowTab.Controls.Add(Me.NonTax681)
        Me.AllowTab.Controls.Add(Me.Value1)
        Me.AllowTab.Controls.Add(Me.NoHours2)
        Me.AllowTab.Controls.Add(Me.OffDutyTime2)
        Me.AllowTab.Controls.Add(Me.OffDutyDate2)
        Me.AllowTab.Controls.Add(Me.OnDutyTime2)
        Me.AllowTab.Controls.Add(Me.OnDutyDate2)
        Me.AllowTab.Controls.Add(Me.Label17)
        Me.AllowTab.Controls.Add(Me.RateValue1)
        Me.AllowTab.Controls.Add(Me.Label16)
        Me.AllowTab.Controls.Add(Me.NoHours1)
        Me.AllowTab.Controls.Add(Me.OffDutyTime1)
        Me.AllowTab.Controls.Add(Me.OffDutyDate1)
        Me.AllowTab.Controls.Add(Me.OnDutyTime1)
        Me.AllowTab.Controls.Add(Me.OnDutyDate1)
        Me.AllowTab.Controls.Add(Me.Label6)
        Me.AllowTab.Controls.Add(Me.txtOtherExpenses)
        Me.AllowTab.Controls.Add(Me.chbxOtherExpenses)
        Me.AllowTab.Controls.Add(Me.Taxable2)
        Me.AllowTab.Controls.Add(Me.Taxable1)
        Me.AllowTab.Controls.Add(Me.NonTaxPaid2)
        Me.AllowTab.Controls.Add(Me.NonTaxPaid1)
        Me.AllowTab.Location = New System.Drawing.Point(0, 0)
        Me.AllowTab.Name = "AllowTab"
        Me.AllowTab.Size = New System.Drawing.Size(232, 210)
        Me.AllowTab.Text = "Allowances"
        '
        'AptStby
        '
        Me.AptStby.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.AptStby.Location = New System.Drawing.Point(120, 192)
        Me.AptStby.Name = "AptStby"
        Me.AptStby.Size = New System.Drawing.Size(104, 16)
        Me.AptStby.TabIndex = 0
        Me.AptStby.Text = "Airport Standby"
        '
        'Value
        '
        Me.Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Value.ForeColor = System.Drawing.Color.Blue
        Me.Value.Location = New System.Drawing.Point(48, 88)
        Me.Value.Name = "Value"
        Me.Value.Size = New System.Drawing.Size(40, 16)
        Me.Value.Text = "Value"
        Me.Value.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(64, 144)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(104, 16)
        Me.Label33.Text = "Tick When Paid"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Taxable322
        '
        Me.Taxable322.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Taxable322.ForeColor = System.Drawing.Color.Blue
        Me.Taxable322.Location = New System.Drawing.Point(184, 120)
        Me.Taxable322.Name = "Taxable322"
        Me.Taxable322.Size = New System.Drawing.Size(40, 16)
        Me.Taxable322.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NonTax682
        '
        Me.NonTax682.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.NonTax682.ForeColor = System.Drawing.Color.Blue
        Me.NonTax682.Location = New System.Drawing.Point(120, 120)
        Me.NonTax682.Name = "NonTax682"
        Me.NonTax682.Size = New System.Drawing.Size(40, 16)
        Me.NonTax682.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Value2
        '
        Me.Value2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Value2.ForeColor = System.Drawing.Color.Blue
        Me.Value2.Location = New System.Drawing.Point(48, 120)
        Me.Value2.Name = "Value2"
        Me.Value2.Size = New System.Drawing.Size(40, 16)
        Me.Value2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RateValue2
        '
        Me.RateValue2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RateValue2.ForeColor = System.Drawing.Color.Blue
        Me.RateValue2.Location = New System.Drawing.Point(0, 120)
        Me.RateValue2.Name = "RateValue2"
        Me.RateValue2.Size = New System.Drawing.Size(40, 16)
        Me.RateValue2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Taxable321
        '
        Me.Taxable321.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Taxable321.ForeColor = System.Drawing.Color.Blue
        Me.Taxable321.Location = New System.Drawing.Point(184, 104)
        Me.Taxable321.Name = "Taxable321"
        Me.Taxable321.Size = New System.Drawing.Size(40, 16)
        Me.Taxable321.Text = "£8.74"
        Me.Taxable321.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(120, 88)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(104, 16)
        Me.Label24.Text = "NonTax      Taxable"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NonTax681
        '
        Me.NonTax681.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.NonTax681.ForeColor = System.Drawing.Color.Blue
        Me.NonTax681.Location = New System.Drawing.Point(120, 104)
        Me.NonTax681.Name = "NonTax681"
        Me.NonTax681.Size = New System.Drawing.Size(40, 16)
        Me.NonTax681.Text = "£12.74"
        Me.NonTax681.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Value1
        '
        Me.Value1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Value1.ForeColor = System.Drawing.Color.Blue
        Me.Value1.Location = New System.Drawing.Point(48, 104)
        Me.Value1.Name = "Value1"
        Me.Value1.Size = New System.Drawing.Size(40, 16)
        Me.Value1.Text = "£22.74"
        Me.Value1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NoHours2
        '
        Me.NoHours2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.NoHours2.ForeColor = System.Drawing.Color.Blue
        Me.NoHours2.Location = New System.Drawing.Point(184, 56)
        Me.NoHours2.Name = "NoHours2"
        Me.NoHours2.Size = New System.Drawing.Size(40, 16)
        Me.NoHours2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OffDutyTime2
        '
        Me.OffDutyTime2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.OffDutyTime2.ForeColor = System.Drawing.Color.Blue
        Me.OffDutyTime2.Location = New System.Drawing.Point(136, 56)
        Me.OffDutyTime2.Name = "OffDutyTime2"
        Me.OffDutyTime2.Size = New System.Drawing.Size(40, 16)
        Me.OffDutyTime2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OffDutyDate2
        '
        Me.OffDutyDate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.OffDutyDate2.ForeColor = System.Drawing.Color.Blue
        Me.OffDutyDate2.Location = New System.Drawing.Point(88, 56)
        Me.OffDutyDate2.Name = "OffDutyDate2"
        Me.OffDutyDate2.Size = New System.Drawing.Size(48, 16)
        Me.OffDutyDate2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OnDutyTime2
        '
        Me.OnDutyTime2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.OnDutyTime2.ForeColor = System.Drawing.Color.Blue
        Me.OnDutyTime2.Location = New System.Drawing.Point(48, 56)
        Me.OnDutyTime2.Name = "OnDutyTime2"
        Me.OnDutyTime2.Size = New System.Drawing.Size(40, 16)
        Me.OnDutyTime2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OnDutyDate2
        '
        Me.OnDutyDate2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.OnDutyDate2.ForeColor = System.Drawing.Color.Blue
        Me.OnDutyDate2.Location = New System.Drawing.Point(0, 56)
        Me.OnDutyDate2.Name = "OnDutyDate2"
        Me.OnDutyDate2.Size = New System.Drawing.Size(48, 16)
        Me.OnDutyDate2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(0, 88)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 16)
        Me.Label17.Text = "Rate"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RateValue1
        '
        Me.RateValue1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RateValue1.ForeColor = System.Drawing.Color.Blue
        Me.RateValue1.Location = New System.Drawing.Point(0, 104)
        Me.RateValue1.Name = "RateValue1"
        Me.RateValue1.Size = New System.Drawing.Size(40, 16)
        Me.RateValue1.Text = "£2.74"
        Me.RateValue1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(184, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 16)
        Me.Label16.Text = "Hours"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NoHours1
        '
        Me.NoHours1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.NoHours1.ForeColor = System.Drawing.Color.Blue
        Me.NoHours1.Location = New System.Drawing.Point(184, 40)
        Me.NoHours1.Name = "NoHours1"
        Me.NoHours1.Size = New System.Drawing.Size(40, 16)
        Me.NoHours1.Text = "13"
        Me.NoHours1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OffDutyTime1
        '
        Me.OffDutyTime1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.OffDutyTime1.ForeColor = System.Drawing.Color.Blue
        Me.OffDutyTime1.Location = New System.Drawing.Point(136, 40)
        Me.OffDutyTime1.Name = "OffDutyTime1"
        Me.OffDutyTime1.Size = New System.Drawing.Size(40, 16)
        Me.OffDutyTime1.Text = "23:00"
        Me.OffDutyTime1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OffDutyDate1
        '
        Me.OffDutyDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.OffDutyDate1.ForeColor = System.Drawing.Color.Blue
        Me.OffDutyDate1.Location = New System.Drawing.Point(88, 40)
        Me.OffDutyDate1.Name = "OffDutyDate1"
        Me.OffDutyDate1.Size = New System.Drawing.Size(48, 16)
        Me.OffDutyDate1.Text = "17/12/05"
        Me.OffDutyDate1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OnDutyTime1
        '
        Me.OnDutyTime1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.OnDutyTime1.ForeColor = System.Drawing.Color.Blue
        Me.OnDutyTime1.Location = New System.Drawing.Point(48, 40)
        Me.OnDutyTime1.Name = "OnDutyTime1"
        Me.OnDutyTime1.Size = New System.Drawing.Size(40, 16)
        Me.OnDutyTime1.Text = "00:00"
        Me.OnDutyTime1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OnDutyDate1
        '
        Me.OnDutyDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.OnDutyDate1.ForeColor = System.Drawing.Color.Blue
        Me.OnDutyDate1.Location = New System.Drawing.Point(0, 40)
        Me.OnDutyDate1.Name = "OnDutyDate1"
        Me.OnDutyDate1.Size = New System.Drawing.Size(48, 16)
        Me.OnDutyDate1.Text = "17/12/05"
        Me.OnDutyDate1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(8, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 16)
        Me.Label6.Text = "On Duty                  Off Duty"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtOtherExpenses
        '
        Me.txtOtherExpenses.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.txtOtherExpenses.Location = New System.Drawing.Point(8, 176)
        Me.txtOtherExpenses.Name = "txtOtherExpenses"
        Me.txtOtherExpenses.Size = New System.Drawing.Size(104, 17)
        Me.txtOtherExpenses.TabIndex = 25
        '
        'chbxOtherExpenses
        '
        Me.chbxOtherExpenses.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.chbxOtherExpenses.Location = New System.Drawing.Point(8, 160)
        Me.chbxOtherExpenses.Name = "chbxOtherExpenses"
        Me.chbxOtherExpenses.Size = New System.Drawing.Size(104, 16)
        Me.chbxOtherExpenses.TabIndex = 26
        Me.chbxOtherExpenses.Text = "Other Expenses"
        '
        'Taxable2
        '
        Me.Taxable2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Taxable2.Location = New System.Drawing.Point(184, 176)
        Me.Taxable2.Name = "Taxable2"
        Me.Taxable2.Size = New System.Drawing.Size(48, 16)
        Me.Taxable2.TabIndex = 27
        Me.Taxable2.Text = "Tax2"
        '
        'Taxable1
        '
        Me.Taxable1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Taxable1.Location = New System.Drawing.Point(184, 160)
        Me.Taxable1.Name = "Taxable1"
        Me.Taxable1.Size = New System.Drawing.Size(48, 16)
        Me.Taxable1.TabIndex = 28
        Me.Taxable1.Text = "Tax"
        '
        'NonTaxPaid2
        '
        Me.NonTaxPaid2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.NonTaxPaid2.Location = New System.Drawing.Point(120, 176)
        Me.NonTaxPaid2.Name = "NonTaxPaid2"
        Me.NonTaxPaid2.Size = New System.Drawing.Size(72, 16)
        Me.NonTaxPaid2.TabIndex = 29
        Me.NonTaxPaid2.Text = "NonTax2"
        '
        'NonTaxPaid1
        '
        Me.NonTaxPaid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.NonTaxPaid1.Location = New System.Drawing.Point(120, 160)
        Me.NonTaxPaid1.Name = "NonTaxPaid1"
        Me.NonTaxPaid1.Size = New System.Drawing.Size(64, 16)
        Me.NonTaxPaid1.TabIndex = 30
        Me.NonTaxPaid1.Text = "NonTax"
        '
        'TFODTab
        '
        Me.TFODTab.Controls.Add(Me.Label8)
        Me.TFODTab.Controls.Add(Me.MidnightPay)
        Me.TFODTab.Controls.Add(Me.Label61)
        Me.TFODTab.Controls.Add(Me.ActOffDuty)
        Me.TFODTab.Controls.Add(Me.Label58)
        Me.TFODTab.Controls.Add(Me.Label54)
        Me.TFODTab.Controls.Add(Me.TFoDPayment)
        Me.TFODTab.Controls.Add(Me.Label53)
        Me.TFODTab.Controls.Add(Me.ActTFoD)
        Me.TFODTab.Controls.Add(Me.MinTFoDA)
        Me.TFODTab.Controls.Add(Me.ActTFodlbl)
        Me.TFODTab.Controls.Add(Me.Label56)
        Me.TFODTab.Controls.Add(Me.RosTFoD)
        Me.TFODTab.Controls.Add(Me.MinTFoD)
        Me.TFODTab.Controls.Add(Me.RosOffDuty)
        Me.TFODTab.Controls.Add(Me.LatestOffDuty)
        Me.TFODTab.Controls.Add(Me.DaysOff)
        Me.TFODTab.Controls.Add(Me.RosTFoDlbl)
        Me.TFODTab.Controls.Add(Me.Label43)
        Me.TFODTab.Controls.Add(Me.RosOffDutylbl)
        Me.TFODTab.Controls.Add(Me.Label41)
        Me.TFODTab.Controls.Add(Me.Label40)
        Me.TFODTab.Controls.Add(Me.Label39)
        Me.TFODTab.Location = New System.Drawing.Point(0, 0)
        Me.TFODTab.Name = "TFODTab"
        Me.TFODTab.Size = New System.Drawing.Size(224, 208)
        Me.TFODTab.Text = "TFoD"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(32, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(168, 16)
        Me.Label8.Text = "Time Free of Duty, Actual"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MidnightPay
        '
        Me.MidnightPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.MidnightPay.ForeColor = System.Drawing.Color.Blue
        Me.MidnightPay.Location = New System.Drawing.Point(92, 192)
        Me.MidnightPay.Name = "MidnightPay"
        Me.MidnightPay.Size = New System.Drawing.Size(40, 16)
        Me.MidnightPay.Text = "30%"
        Me.MidnightPay.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label61.ForeColor = System.Drawing.Color.Blue
        Me.Label61.Location = New System.Drawing.Point(88, 168)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(48, 29)
        Me.Label61.Text = "Payment Due"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ActOffDuty
        '
        Me.ActOffDuty.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ActOffDuty.ForeColor = System.Drawing.Color.Blue
        Me.ActOffDuty.Location = New System.Drawing.Point(136, 192)
        Me.ActOffDuty.Name = "ActOffDuty"
        Me.ActOffDuty.Size = New System.Drawing.Size(48, 16)
        Me.ActOffDuty.Text = "00:45"
        Me.ActOffDuty.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label58.ForeColor = System.Drawing.Color.Blue
        Me.Label58.Location = New System.Drawing.Point(136, 168)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(48, 29)
        Me.Label58.Text = "Actual Off Duty"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label54.ForeColor = System.Drawing.Color.Blue
        Me.Label54.Location = New System.Drawing.Point(8, 152)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(216, 16)
        Me.Label54.Text = "Off Duty After Midnight Before Day Off"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TFoDPayment
        '
        Me.TFoDPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TFoDPayment.ForeColor = System.Drawing.Color.Blue
        Me.TFoDPayment.Location = New System.Drawing.Point(92, 128)
        Me.TFoDPayment.Name = "TFoDPayment"
        Me.TFoDPayment.Size = New System.Drawing.Size(40, 11)
        Me.TFoDPayment.Text = "25%"
        Me.TFoDPayment.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label53.ForeColor = System.Drawing.Color.Blue
        Me.Label53.Location = New System.Drawing.Point(88, 104)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(48, 29)
        Me.Label53.Text = "Payment Due"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ActTFoD
        '
        Me.ActTFoD.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ActTFoD.ForeColor = System.Drawing.Color.Blue
        Me.ActTFoD.Location = New System.Drawing.Point(188, 128)
        Me.ActTFoD.Name = "ActTFoD"
        Me.ActTFoD.Size = New System.Drawing.Size(40, 16)
        Me.ActTFoD.Text = "130.5"
        Me.ActTFoD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MinTFoDA
        '
        Me.MinTFoDA.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.MinTFoDA.ForeColor = System.Drawing.Color.Blue
        Me.MinTFoDA.Location = New System.Drawing.Point(136, 128)
        Me.MinTFoDA.Name = "MinTFoDA"
        Me.MinTFoDA.Size = New System.Drawing.Size(48, 16)
        Me.MinTFoDA.Text = "129.5"
        Me.MinTFoDA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ActTFodlbl
        '
        Me.ActTFodlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ActTFodlbl.ForeColor = System.Drawing.Color.Blue
        Me.ActTFodlbl.Location = New System.Drawing.Point(188, 104)
        Me.ActTFodlbl.Name = "ActTFodlbl"
        Me.ActTFodlbl.Size = New System.Drawing.Size(40, 29)
        Me.ActTFodlbl.Text = "Actual TFoD"
        Me.ActTFodlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label56.ForeColor = System.Drawing.Color.Blue
        Me.Label56.Location = New System.Drawing.Point(136, 104)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 29)
        Me.Label56.Text = "Minimum TFoD"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RosTFoD
        '
        Me.RosTFoD.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RosTFoD.ForeColor = System.Drawing.Color.Blue
        Me.RosTFoD.Location = New System.Drawing.Point(184, 64)
        Me.RosTFoD.Name = "RosTFoD"
        Me.RosTFoD.Size = New System.Drawing.Size(48, 16)
        Me.RosTFoD.Text = "130.5"
        Me.RosTFoD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MinTFoD
        '
        Me.MinTFoD.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.MinTFoD.ForeColor = System.Drawing.Color.Blue
        Me.MinTFoD.Location = New System.Drawing.Point(136, 64)
        Me.MinTFoD.Name = "MinTFoD"
        Me.MinTFoD.Size = New System.Drawing.Size(48, 16)
        Me.MinTFoD.Text = "129.5"
        Me.MinTFoD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RosOffDuty
        '
        Me.RosOffDuty.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RosOffDuty.ForeColor = System.Drawing.Color.Blue
        Me.RosOffDuty.Location = New System.Drawing.Point(88, 64)
        Me.RosOffDuty.Name = "RosOffDuty"
        Me.RosOffDuty.Size = New System.Drawing.Size(48, 16)
        Me.RosOffDuty.Text = "22:30"
        Me.RosOffDuty.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LatestOffDuty
        '
        Me.LatestOffDuty.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LatestOffDuty.ForeColor = System.Drawing.Color.Blue
        Me.LatestOffDuty.Location = New System.Drawing.Point(40, 64)
        Me.LatestOffDuty.Name = "LatestOffDuty"
        Me.LatestOffDuty.Size = New System.Drawing.Size(48, 16)
        Me.LatestOffDuty.Text = "23:59"
        Me.LatestOffDuty.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DaysOff
        '
        Me.DaysOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.DaysOff.ForeColor = System.Drawing.Color.Blue
        Me.DaysOff.Location = New System.Drawing.Point(8, 64)
        Me.DaysOff.Name = "DaysOff"
        Me.DaysOff.Size = New System.Drawing.Size(32, 11)
        Me.DaysOff.Text = "12"
        Me.DaysOff.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RosTFoDlbl
        '
        Me.RosTFoDlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RosTFoDlbl.ForeColor = System.Drawing.Color.Blue
        Me.RosTFoDlbl.Location = New System.Drawing.Point(184, 40)
        Me.RosTFoDlbl.Name = "RosTFoDlbl"
        Me.RosTFoDlbl.Size = New System.Drawing.Size(48, 29)
        Me.RosTFoDlbl.Text = "Rostered TFoD"
        Me.RosTFoDlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label43.ForeColor = System.Drawing.Color.Blue
        Me.Label43.Location = New System.Drawing.Point(136, 40)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(48, 29)
        Me.Label43.Text = "Minimum TFoD"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RosOffDutylbl
        '
        Me.RosOffDutylbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RosOffDutylbl.ForeColor = System.Drawing.Color.Blue
        Me.RosOffDutylbl.Location = New System.Drawing.Point(88, 40)
        Me.RosOffDutylbl.Name = "RosOffDutylbl"
        Me.RosOffDutylbl.Size = New System.Drawing.Size(48, 29)
        Me.RosOffDutylbl.Text = "Rostered Off Duty"
        Me.RosOffDutylbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label41.ForeColor = System.Drawing.Color.Blue
        Me.Label41.Location = New System.Drawing.Point(40, 40)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(48, 24)
        Me.Label41.Text = "Latest Off Duty"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label40.ForeColor = System.Drawing.Color.Blue
        Me.Label40.Location = New System.Drawing.Point(8, 40)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(32, 24)
        Me.Label40.Text = "Days Off"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label39.ForeColor = System.Drawing.Color.Blue
        Me.Label39.Location = New System.Drawing.Point(0, 24)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(232, 16)
        Me.Label39.Text = "Time Free of Duty, Planned (local)"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BlockWindowTab
        '
        Me.BlockWindowTab.Controls.Add(Me.BW3lbl)
        Me.BlockWindowTab.Controls.Add(Me.Label9)
        Me.BlockWindowTab.Controls.Add(Me.BlockWindowFlightstxt)
        Me.BlockWindowTab.Controls.Add(Me.BlockWindowEndtxt)
        Me.BlockWindowTab.Controls.Add(Me.BW1lbl)
        Me.BlockWindowTab.Controls.Add(Me.BlockWindowStarttxt)
        Me.BlockWindowTab.Controls.Add(Me.BlockWindowDatetxt)
        Me.BlockWindowTab.Controls.Add(Me.BlockWindowTimetxt)
        Me.BlockWindowTab.Controls.Add(Me.BlockWindowchk)
        Me.BlockWindowTab.Controls.Add(Me.Label66)
        Me.BlockWindowTab.Location = New System.Drawing.Point(0, 0)
        Me.BlockWindowTab.Name = "BlockWindowTab"
        Me.BlockWindowTab.Size = New System.Drawing.Size(224, 208)
        Me.BlockWindowTab.Text = "BlockW"
        '
        'BW3lbl
        '
        Me.BW3lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.BW3lbl.ForeColor = System.Drawing.Color.Blue
        Me.BW3lbl.Location = New System.Drawing.Point(136, 64)
        Me.BW3lbl.Name = "BW3lbl"
        Me.BW3lbl.Size = New System.Drawing.Size(88, 16)
        Me.BW3lbl.Text = "Requested (L)"
        Me.BW3lbl.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(0, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(232, 24)
        Me.Label9.Text = "01632 960123, Name, Staff No, Rank, Base, Date, Flt Nos"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BlockWindowFlightstxt
        '
        Me.BlockWindowFlightstxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.BlockWindowFlightstxt.ForeColor = System.Drawing.Color.Blue
        Me.BlockWindowFlightstxt.Location = New System.Drawing.Point(48, 128)
        Me.BlockWindowFlightstxt.Name = "BlockWindowFlightstxt"
        Me.BlockWindowFlightstxt.Size = New System.Drawing.Size(136, 17)
        Me.BlockWindowFlightstxt.TabIndex = 2
        Me.BlockWindowFlightstxt.Text = "123 123 123 123 123"
        Me.BlockWindowFlightstxt.Visible = False
        '
        'BlockWindowEndtxt
        '
        Me.BlockWindowEndtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.BlockWindowEndtxt.ForeColor = System.Drawing.Color.Blue
        Me.BlockWindowEndtxt.Location = New System.Drawing.Point(192, 128)
        Me.BlockWindowEndtxt.Name = "BlockWindowEndtxt"
        Me.BlockWindowEndtxt.Size = New System.Drawing.Size(32, 17)
        Me.BlockWindowEndtxt.TabIndex = 3
        Me.BlockWindowEndtxt.Text = "12:30"
        Me.BlockWindowEndtxt.Visible = False
        '
        'BW1lbl
        '
        Me.BW1lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.BW1lbl.ForeColor = System.Drawing.Color.Blue
        Me.BW1lbl.Location = New System.Drawing.Point(0, 112)
        Me.BW1lbl.Name = "BW1lbl"
        Me.BW1lbl.Size = New System.Drawing.Size(224, 16)
        Me.BW1lbl.Text = "Start (GMT)              Flt Nos                      End"
        Me.BW1lbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BW1lbl.Visible = False
        '
        'BlockWindowStarttxt
        '
        Me.BlockWindowStarttxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.BlockWindowStarttxt.ForeColor = System.Drawing.Color.Blue
        Me.BlockWindowStarttxt.Location = New System.Drawing.Point(8, 128)
        Me.BlockWindowStarttxt.Name = "BlockWindowStarttxt"
        Me.BlockWindowStarttxt.Size = New System.Drawing.Size(32, 17)
        Me.BlockWindowStarttxt.TabIndex = 5
        Me.BlockWindowStarttxt.Text = "12:30"
        Me.BlockWindowStarttxt.Visible = False
        '
        'BlockWindowDatetxt
        '
        Me.BlockWindowDatetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.BlockWindowDatetxt.ForeColor = System.Drawing.Color.Blue
        Me.BlockWindowDatetxt.Location = New System.Drawing.Point(136, 80)
        Me.BlockWindowDatetxt.Name = "BlockWindowDatetxt"
        Me.BlockWindowDatetxt.Size = New System.Drawing.Size(48, 17)
        Me.BlockWindowDatetxt.TabIndex = 6
        Me.BlockWindowDatetxt.Text = "12Feb05"
        Me.BlockWindowDatetxt.Visible = False
        '
        'BlockWindowTimetxt
        '
        Me.BlockWindowTimetxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.BlockWindowTimetxt.ForeColor = System.Drawing.Color.Blue
        Me.BlockWindowTimetxt.Location = New System.Drawing.Point(192, 80)
        Me.BlockWindowTimetxt.Name = "BlockWindowTimetxt"
        Me.BlockWindowTimetxt.Size = New System.Drawing.Size(32, 17)
        Me.BlockWindowTimetxt.TabIndex = 7
        Me.BlockWindowTimetxt.Text = "12:34"
        Me.BlockWindowTimetxt.Visible = False
        '
        'BlockWindowchk
        '
        Me.BlockWindowchk.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.BlockWindowchk.Location = New System.Drawing.Point(8, 64)
        Me.BlockWindowchk.Name = "BlockWindowchk"
        Me.BlockWindowchk.Size = New System.Drawing.Size(72, 16)
        Me.BlockWindowchk.TabIndex = 8
        Me.BlockWindowchk.Text = "Activate?"
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label66.ForeColor = System.Drawing.Color.Blue
        Me.Label66.Location = New System.Drawing.Point(64, 24)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(96, 16)
        Me.Label66.Text = "Block Window"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LHTab
        '
        Me.LHTab.Controls.Add(Me.Label5)
        Me.LHTab.Controls.Add(Me.Label3)
        Me.LHTab.Controls.Add(Me.Label2)
        Me.LHTab.Controls.Add(Me.Label1)
        Me.LHTab.Controls.Add(Me.LHSectorslbl)
        Me.LHTab.Controls.Add(Me.LHLocalReportlbl)
        Me.LHTab.Controls.Add(Me.LHPrecedingRestlbl)
        Me.LHTab.Controls.Add(Me.ThirdCrewchk)
        Me.LHTab.Controls.Add(Me.LHAcclimatisedchk)
        Me.LHTab.Controls.Add(Me.LHMaxFDPlbl)
        Me.LHTab.Controls.Add(Me.Label15)
        Me.LHTab.Location = New System.Drawing.Point(0, 0)
        Me.LHTab.Name = "LHTab"
        Me.LHTab.Size = New System.Drawing.Size(224, 208)
        Me.LHTab.Text = "LongHaul"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(104, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 24)
        Me.Label5.Text = "LH Sectors"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(56, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 24)
        Me.Label3.Text = "Local Report"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(0, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 24)
        Me.Label2.Text = "Preceding Rest"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(24, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 16)
        Me.Label1.Text = "Long Haul (Under Development)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LHSectorslbl
        '
        Me.LHSectorslbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LHSectorslbl.ForeColor = System.Drawing.Color.Blue
        Me.LHSectorslbl.Location = New System.Drawing.Point(104, 104)
        Me.LHSectorslbl.Name = "LHSectorslbl"
        Me.LHSectorslbl.Size = New System.Drawing.Size(40, 16)
        Me.LHSectorslbl.Text = "4"
        Me.LHSectorslbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LHLocalReportlbl
        '
        Me.LHLocalReportlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LHLocalReportlbl.ForeColor = System.Drawing.Color.Blue
        Me.LHLocalReportlbl.Location = New System.Drawing.Point(56, 104)
        Me.LHLocalReportlbl.Name = "LHLocalReportlbl"
        Me.LHLocalReportlbl.Size = New System.Drawing.Size(40, 16)
        Me.LHLocalReportlbl.Text = "17:30"
        Me.LHLocalReportlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LHPrecedingRestlbl
        '
        Me.LHPrecedingRestlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LHPrecedingRestlbl.ForeColor = System.Drawing.Color.Blue
        Me.LHPrecedingRestlbl.Location = New System.Drawing.Point(8, 104)
        Me.LHPrecedingRestlbl.Name = "LHPrecedingRestlbl"
        Me.LHPrecedingRestlbl.Size = New System.Drawing.Size(40, 16)
        Me.LHPrecedingRestlbl.Text = "35.5"
        Me.LHPrecedingRestlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ThirdCrewchk
        '
        Me.ThirdCrewchk.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ThirdCrewchk.Location = New System.Drawing.Point(16, 56)
        Me.ThirdCrewchk.Name = "ThirdCrewchk"
        Me.ThirdCrewchk.Size = New System.Drawing.Size(120, 16)
        Me.ThirdCrewchk.TabIndex = 7
        Me.ThirdCrewchk.Text = "3rd Crew Member?"
        '
        'LHAcclimatisedchk
        '
        Me.LHAcclimatisedchk.Checked = True
        Me.LHAcclimatisedchk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LHAcclimatisedchk.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LHAcclimatisedchk.Location = New System.Drawing.Point(16, 40)
        Me.LHAcclimatisedchk.Name = "LHAcclimatisedchk"
        Me.LHAcclimatisedchk.Size = New System.Drawing.Size(88, 16)
        Me.LHAcclimatisedchk.TabIndex = 8
        Me.LHAcclimatisedchk.Text = "Acclimatised?"
        '
        'LHMaxFDPlbl
        '
        Me.LHMaxFDPlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LHMaxFDPlbl.ForeColor = System.Drawing.Color.Blue
        Me.LHMaxFDPlbl.Location = New System.Drawing.Point(152, 104)
        Me.LHMaxFDPlbl.Name = "LHMaxFDPlbl"
        Me.LHMaxFDPlbl.Size = New System.Drawing.Size(40, 16)
        Me.LHMaxFDPlbl.Text = "4"
        Me.LHMaxFDPlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(152, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 24)
        Me.Label15.Text = "LH MaxFDP"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TFoDWarn
        '
        Me.TFoDWarn.BackColor = System.Drawing.Color.White
        Me.TFoDWarn.Location = New System.Drawing.Point(58, 232)
        Me.TFoDWarn.Name = "TFoDWarn"
        Me.TFoDWarn.Size = New System.Drawing.Size(36, 5)
        '
        'Notestab
        '
        Me.Notestab.Controls.Add(Me.NotesHeading)
        Me.Notestab.Controls.Add(Me.NotesText)
        Me.Notestab.Location = New System.Drawing.Point(0, 0)
        Me.Notestab.Name = "Notestab"
        Me.Notestab.Size = New System.Drawing.Size(232, 239)
        Me.Notestab.Text = "Notes"
        '
        'NotesHeading
        '
        Me.NotesHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.NotesHeading.Location = New System.Drawing.Point(6, 24)
        Me.NotesHeading.Name = "NotesHeading"
        Me.NotesHeading.Size = New System.Drawing.Size(229, 22)
        Me.NotesHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NotesText
        '
        Me.NotesText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.NotesText.Location = New System.Drawing.Point(7, 46)
        Me.NotesText.Name = "NotesText"
        Me.NotesText.Size = New System.Drawing.Size(229, 195)
        '
        'FltRptWarn
        '
        Me.FltRptWarn.BackColor = System.Drawing.Color.White
        Me.FltRptWarn.Location = New System.Drawing.Point(0, 264)
        Me.FltRptWarn.Name = "FltRptWarn"
        Me.FltRptWarn.Size = New System.Drawing.Size(39, 5)
        '
        'NotesWarn
        '
        Me.NotesWarn.BackColor = System.Drawing.Color.White
        Me.NotesWarn.Location = New System.Drawing.Point(175, 264)
        Me.NotesWarn.Name = "NotesWarn"
        Me.NotesWarn.Size = New System.Drawing.Size(35, 5)
        '
        'OtherDetailsWarn
        '
        Me.OtherDetailsWarn.BackColor = System.Drawing.Color.White
        Me.OtherDetailsWarn.Location = New System.Drawing.Point(139, 264)
        Me.OtherDetailsWarn.Name = "OtherDetailsWarn"
        Me.OtherDetailsWarn.Size = New System.Drawing.Size(35, 5)
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem4)
        '
        'MenuItem1
        '
        Me.MenuItem1.MenuItems.Add(Me.MenuItem13)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem9)
        Me.MenuItem1.Text = "File"
        '
        'MenuItem13
        '
        Me.MenuItem13.Text = "Delete This Day"
        '
        'MenuItem9
        '
        Me.MenuItem9.Text = "Exit"
        '
        'MenuItem2
        '
        Me.MenuItem2.MenuItems.Add(Me.MenuItem11)
        Me.MenuItem2.Text = "Edit"
        '
        'MenuItem11
        '
        Me.MenuItem11.Text = "Airports"
        '
        'MenuItem3
        '
        Me.MenuItem3.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem3.MenuItems.Add(Me.MenuItem6)
        Me.MenuItem3.MenuItems.Add(Me.MenuItem14)
        Me.MenuItem3.MenuItems.Add(Me.MenuItem7)
        Me.MenuItem3.Text = "View"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "Airport Brief"
        '
        'MenuItem6
        '
        Me.MenuItem6.Text = "FDP Calculator"
        '
        'MenuItem14
        '
        Me.MenuItem14.Text = "Roster"
        '
        'MenuItem7
        '
        Me.MenuItem7.Text = "Timetable Check"
        '
        'MenuItem4
        '
        Me.MenuItem4.MenuItems.Add(Me.MenuItem8)
        Me.MenuItem4.MenuItems.Add(Me.MenuItem10)
        Me.MenuItem4.Text = "Help"
        '
        'MenuItem8
        '
        Me.MenuItem8.Text = "About PRL"
        '
        'MenuItem10
        '
        Me.MenuItem10.Enabled = False
        Me.MenuItem10.Text = "Help"
        '
        'CommWarn
        '
        Me.CommWarn.BackColor = System.Drawing.Color.White
        Me.CommWarn.Location = New System.Drawing.Point(82, 264)
        Me.CommWarn.Name = "CommWarn"
        Me.CommWarn.Size = New System.Drawing.Size(56, 5)
        '
        'FlightReport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.NotesWarn)
        Me.Controls.Add(Me.OtherDetailsWarn)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.FltRptWarn)
        Me.Controls.Add(Me.CommWarn)
        Me.Menu = Me.MainMenu1
        Me.Name = "FlightReport"
        Me.Text = "Pocket RosterLog"
        Me.TabControl1.ResumeLayout(False)
        Me.FltRpttab.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Sectorstab.ResumeLayout(False)
        Me.Commentstab.ResumeLayout(False)
        Me.Othertab.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.AllowTab.ResumeLayout(False)
        Me.TFODTab.ResumeLayout(False)
        Me.BlockWindowTab.ResumeLayout(False)
        Me.LHTab.ResumeLayout(False)
        Me.Notestab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
