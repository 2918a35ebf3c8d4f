Partial Public Class EditAirports
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.AheadUKRadio = New System.Windows.Forms.CheckBox
        Me.BehindUKRadio = New System.Windows.Forms.CheckBox
        Me.Domestic = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.Internat = New System.Windows.Forms.RadioButton
        Me.LHAllowradio = New System.Windows.Forms.RadioButton
        Me.CloseAirport = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.LoadAirport = New System.Windows.Forms.Button
        Me.Airport = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.AprtName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.FourCode = New System.Windows.Forms.TextBox
        Me.UKTimeAdd = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TimeZoneLess1btn = New System.Windows.Forms.Button
        Me.TimeZoneMore1btn = New System.Windows.Forms.Button
        Me.SaveAirport = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.CloseAirport2 = New System.Windows.Forms.Button
        Me.SaveAirport2 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.ODFly = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.RptFly = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.RptPax = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ODPax = New System.Windows.Forms.TextBox
        Me.ODOther = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.RptOther = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.CloseAirport3 = New System.Windows.Forms.Button
        Me.SaveAirport3 = New System.Windows.Forms.Button
        Me.RW1 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.RW1Length = New System.Windows.Forms.TextBox
        Me.RW2Length = New System.Windows.Forms.TextBox
        Me.RW2 = New System.Windows.Forms.TextBox
        Me.RW3 = New System.Windows.Forms.TextBox
        Me.RW3Length = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Alt4 = New System.Windows.Forms.TextBox
        Me.Alt3 = New System.Windows.Forms.TextBox
        Me.Alt1 = New System.Windows.Forms.TextBox
        Me.Alt2 = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.CloseAirport4 = New System.Windows.Forms.Button
        Me.SaveAirport4 = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Volmet1cmbo = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Volmet2cmbo = New System.Windows.Forms.ComboBox
        Me.Volmet3cmbo = New System.Windows.Forms.ComboBox
        Me.Volmet4cmbo = New System.Windows.Forms.ComboBox
        Me.Volmet5cmbo = New System.Windows.Forms.ComboBox
        Me.Volmet6cmbo = New System.Windows.Forms.ComboBox
        Me.Volmet7cmbo = New System.Windows.Forms.ComboBox
        Me.Volmet8cmbo = New System.Windows.Forms.ComboBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.CloseAirport5 = New System.Windows.Forms.Button
        Me.SaveAirport5 = New System.Windows.Forms.Button
        Me.AirportNotesTxt = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.ATISDep = New System.Windows.Forms.TextBox
        Me.ATISArr = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 192)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.AheadUKRadio)
        Me.TabPage1.Controls.Add(Me.BehindUKRadio)
        Me.TabPage1.Controls.Add(Me.Domestic)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Internat)
        Me.TabPage1.Controls.Add(Me.LHAllowradio)
        Me.TabPage1.Controls.Add(Me.CloseAirport)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.LoadAirport)
        Me.TabPage1.Controls.Add(Me.Airport)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.AprtName)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.FourCode)
        Me.TabPage1.Controls.Add(Me.UKTimeAdd)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TimeZoneLess1btn)
        Me.TabPage1.Controls.Add(Me.TimeZoneMore1btn)
        Me.TabPage1.Controls.Add(Me.SaveAirport)
        Me.TabPage1.Location = New System.Drawing.Point(0, 0)
        Me.TabPage1.Size = New System.Drawing.Size(240, 169)
        Me.TabPage1.Text = "Codes"
        '
        'AheadUKRadio
        '
        Me.AheadUKRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.AheadUKRadio.Location = New System.Drawing.Point(56, 112)
        Me.AheadUKRadio.Size = New System.Drawing.Size(72, 16)
        Me.AheadUKRadio.Text = "Ahead"
        '
        'BehindUKRadio
        '
        Me.BehindUKRadio.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.BehindUKRadio.Location = New System.Drawing.Point(56, 128)
        Me.BehindUKRadio.Size = New System.Drawing.Size(72, 16)
        Me.BehindUKRadio.Text = "Behind"
        '
        'Domestic
        '
        Me.Domestic.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Domestic.Location = New System.Drawing.Point(160, 88)
        Me.Domestic.Size = New System.Drawing.Size(76, 16)
        Me.Domestic.Text = "Domestic"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(160, 72)
        Me.Label10.Size = New System.Drawing.Size(72, 16)
        Me.Label10.Text = "Allowances"
        '
        'Internat
        '
        Me.Internat.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Internat.Location = New System.Drawing.Point(160, 104)
        Me.Internat.Size = New System.Drawing.Size(76, 16)
        Me.Internat.Text = "European"
        '
        'LHAllowradio
        '
        Me.LHAllowradio.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LHAllowradio.Location = New System.Drawing.Point(160, 120)
        Me.LHAllowradio.Size = New System.Drawing.Size(76, 16)
        Me.LHAllowradio.Text = "Long Haul"
        '
        'CloseAirport
        '
        Me.CloseAirport.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.CloseAirport.Location = New System.Drawing.Point(200, 8)
        Me.CloseAirport.Size = New System.Drawing.Size(32, 20)
        Me.CloseAirport.Text = "Close"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(8, 152)
        Me.Label12.Size = New System.Drawing.Size(216, 16)
        Me.Label12.Text = "Information on this tab is required"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LoadAirport
        '
        Me.LoadAirport.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LoadAirport.Location = New System.Drawing.Point(96, 8)
        Me.LoadAirport.Size = New System.Drawing.Size(32, 20)
        Me.LoadAirport.Text = "Load"
        '
        'Airport
        '
        Me.Airport.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Airport.Location = New System.Drawing.Point(56, 8)
        Me.Airport.Size = New System.Drawing.Size(32, 17)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(-16, 8)
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.Text = "3 Letter"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(-16, 32)
        Me.Label2.Size = New System.Drawing.Size(64, 20)
        Me.Label2.Text = "Full Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AprtName
        '
        Me.AprtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.AprtName.Location = New System.Drawing.Point(56, 32)
        Me.AprtName.Size = New System.Drawing.Size(112, 17)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(-16, 56)
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.Text = "4 Letter"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FourCode
        '
        Me.FourCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.FourCode.Location = New System.Drawing.Point(56, 56)
        Me.FourCode.Size = New System.Drawing.Size(72, 17)
        '
        'UKTimeAdd
        '
        Me.UKTimeAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.UKTimeAdd.Location = New System.Drawing.Point(56, 88)
        Me.UKTimeAdd.Size = New System.Drawing.Size(32, 17)
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(0, 88)
        Me.Label4.Size = New System.Drawing.Size(48, 40)
        Me.Label4.Text = "UK Time +/-"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TimeZoneLess1btn
        '
        Me.TimeZoneLess1btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TimeZoneLess1btn.Location = New System.Drawing.Point(112, 88)
        Me.TimeZoneLess1btn.Size = New System.Drawing.Size(16, 20)
        Me.TimeZoneLess1btn.Text = "-1"
        '
        'TimeZoneMore1btn
        '
        Me.TimeZoneMore1btn.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.TimeZoneMore1btn.Location = New System.Drawing.Point(96, 88)
        Me.TimeZoneMore1btn.Size = New System.Drawing.Size(16, 20)
        Me.TimeZoneMore1btn.Text = "+1"
        '
        'SaveAirport
        '
        Me.SaveAirport.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SaveAirport.Location = New System.Drawing.Point(136, 8)
        Me.SaveAirport.Size = New System.Drawing.Size(32, 20)
        Me.SaveAirport.Text = "Save"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CloseAirport2)
        Me.TabPage2.Controls.Add(Me.SaveAirport2)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.ODFly)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.RptFly)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.RptPax)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.ODPax)
        Me.TabPage2.Controls.Add(Me.ODOther)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.RptOther)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Location = New System.Drawing.Point(0, 0)
        Me.TabPage2.Size = New System.Drawing.Size(240, 169)
        Me.TabPage2.Text = "Duties"
        '
        'CloseAirport2
        '
        Me.CloseAirport2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.CloseAirport2.Location = New System.Drawing.Point(200, 8)
        Me.CloseAirport2.Size = New System.Drawing.Size(32, 20)
        Me.CloseAirport2.Text = "Close"
        '
        'SaveAirport2
        '
        Me.SaveAirport2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SaveAirport2.Location = New System.Drawing.Point(136, 8)
        Me.SaveAirport2.Size = New System.Drawing.Size(32, 20)
        Me.SaveAirport2.Text = "Save"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(8, 152)
        Me.Label13.Size = New System.Drawing.Size(216, 16)
        Me.Label13.Text = "Information on this tab is required"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(8, 8)
        Me.Label18.Size = New System.Drawing.Size(120, 16)
        Me.Label18.Text = "London (Heathrow)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ODFly
        '
        Me.ODFly.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ODFly.Location = New System.Drawing.Point(136, 56)
        Me.ODFly.Size = New System.Drawing.Size(32, 17)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(128, 32)
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.Text = "Post-Flight"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RptFly
        '
        Me.RptFly.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RptFly.Location = New System.Drawing.Point(88, 56)
        Me.RptFly.Size = New System.Drawing.Size(32, 17)
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(72, 32)
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.Text = "Pre-Flight"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(8, 56)
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.Text = "Flying"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RptPax
        '
        Me.RptPax.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RptPax.Location = New System.Drawing.Point(88, 80)
        Me.RptPax.Size = New System.Drawing.Size(32, 17)
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(8, 80)
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.Text = "Passengering"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ODPax
        '
        Me.ODPax.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ODPax.Location = New System.Drawing.Point(136, 80)
        Me.ODPax.Size = New System.Drawing.Size(32, 17)
        '
        'ODOther
        '
        Me.ODOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ODOther.Location = New System.Drawing.Point(136, 104)
        Me.ODOther.Size = New System.Drawing.Size(32, 17)
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(8, 104)
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.Text = "Simulator"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RptOther
        '
        Me.RptOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RptOther.Location = New System.Drawing.Point(88, 104)
        Me.RptOther.Size = New System.Drawing.Size(32, 17)
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(8, 32)
        Me.Label11.Size = New System.Drawing.Size(64, 16)
        Me.Label11.Text = "Duties"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.CloseAirport3)
        Me.TabPage4.Controls.Add(Me.SaveAirport3)
        Me.TabPage4.Controls.Add(Me.RW1)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.RW1Length)
        Me.TabPage4.Controls.Add(Me.RW2Length)
        Me.TabPage4.Controls.Add(Me.RW2)
        Me.TabPage4.Controls.Add(Me.RW3)
        Me.TabPage4.Controls.Add(Me.RW3Length)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.Alt4)
        Me.TabPage4.Controls.Add(Me.Alt3)
        Me.TabPage4.Controls.Add(Me.Alt1)
        Me.TabPage4.Controls.Add(Me.Alt2)
        Me.TabPage4.Location = New System.Drawing.Point(0, 0)
        Me.TabPage4.Size = New System.Drawing.Size(240, 169)
        Me.TabPage4.Text = "Airfield"
        '
        'CloseAirport3
        '
        Me.CloseAirport3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.CloseAirport3.Location = New System.Drawing.Point(200, 8)
        Me.CloseAirport3.Size = New System.Drawing.Size(32, 20)
        Me.CloseAirport3.Text = "Close"
        '
        'SaveAirport3
        '
        Me.SaveAirport3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SaveAirport3.Location = New System.Drawing.Point(136, 8)
        Me.SaveAirport3.Size = New System.Drawing.Size(32, 20)
        Me.SaveAirport3.Text = "Save"
        '
        'RW1
        '
        Me.RW1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RW1.Location = New System.Drawing.Point(72, 32)
        Me.RW1.Size = New System.Drawing.Size(48, 17)
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(8, 8)
        Me.Label19.Size = New System.Drawing.Size(120, 16)
        Me.Label19.Text = "London (Heathrow)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(8, 32)
        Me.Label17.Size = New System.Drawing.Size(56, 16)
        Me.Label17.Text = "Runways"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(8, 152)
        Me.Label14.Size = New System.Drawing.Size(216, 16)
        Me.Label14.Text = "Information on this tab is optional"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label21.Location = New System.Drawing.Point(16, 56)
        Me.Label21.Size = New System.Drawing.Size(56, 16)
        Me.Label21.Text = "Length"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RW1Length
        '
        Me.RW1Length.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RW1Length.Location = New System.Drawing.Point(72, 56)
        Me.RW1Length.Size = New System.Drawing.Size(48, 17)
        '
        'RW2Length
        '
        Me.RW2Length.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RW2Length.Location = New System.Drawing.Point(128, 56)
        Me.RW2Length.Size = New System.Drawing.Size(48, 17)
        '
        'RW2
        '
        Me.RW2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RW2.Location = New System.Drawing.Point(128, 32)
        Me.RW2.Size = New System.Drawing.Size(48, 17)
        '
        'RW3
        '
        Me.RW3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RW3.Location = New System.Drawing.Point(184, 32)
        Me.RW3.Size = New System.Drawing.Size(48, 17)
        '
        'RW3Length
        '
        Me.RW3Length.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RW3Length.Location = New System.Drawing.Point(184, 56)
        Me.RW3Length.Size = New System.Drawing.Size(48, 17)
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(-8, 88)
        Me.Label22.Size = New System.Drawing.Size(72, 16)
        Me.Label22.Text = "Alternates"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Alt4
        '
        Me.Alt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Alt4.Location = New System.Drawing.Point(184, 88)
        Me.Alt4.Size = New System.Drawing.Size(48, 17)
        '
        'Alt3
        '
        Me.Alt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Alt3.Location = New System.Drawing.Point(72, 112)
        Me.Alt3.Size = New System.Drawing.Size(48, 17)
        '
        'Alt1
        '
        Me.Alt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Alt1.Location = New System.Drawing.Point(72, 88)
        Me.Alt1.Size = New System.Drawing.Size(48, 17)
        '
        'Alt2
        '
        Me.Alt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Alt2.Location = New System.Drawing.Point(128, 88)
        Me.Alt2.Size = New System.Drawing.Size(48, 17)
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CloseAirport4)
        Me.TabPage3.Controls.Add(Me.SaveAirport4)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.Volmet1cmbo)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Volmet2cmbo)
        Me.TabPage3.Controls.Add(Me.Volmet3cmbo)
        Me.TabPage3.Controls.Add(Me.Volmet4cmbo)
        Me.TabPage3.Controls.Add(Me.Volmet5cmbo)
        Me.TabPage3.Controls.Add(Me.Volmet6cmbo)
        Me.TabPage3.Controls.Add(Me.Volmet7cmbo)
        Me.TabPage3.Controls.Add(Me.Volmet8cmbo)
        Me.TabPage3.Location = New System.Drawing.Point(0, 0)
        Me.TabPage3.Size = New System.Drawing.Size(240, 169)
        Me.TabPage3.Text = "Volmets"
        '
        'CloseAirport4
        '
        Me.CloseAirport4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.CloseAirport4.Location = New System.Drawing.Point(200, 8)
        Me.CloseAirport4.Size = New System.Drawing.Size(32, 20)
        Me.CloseAirport4.Text = "Close"
        '
        'SaveAirport4
        '
        Me.SaveAirport4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SaveAirport4.Location = New System.Drawing.Point(136, 8)
        Me.SaveAirport4.Size = New System.Drawing.Size(32, 20)
        Me.SaveAirport4.Text = "Save"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label29.Location = New System.Drawing.Point(8, 152)
        Me.Label29.Size = New System.Drawing.Size(216, 16)
        Me.Label29.Text = "Information on this tab is optional"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(8, 32)
        Me.Label23.Size = New System.Drawing.Size(48, 16)
        Me.Label23.Text = "Volmets"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Volmet1cmbo
        '
        Me.Volmet1cmbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Volmet1cmbo.Items.Add("")
        Me.Volmet1cmbo.Items.Add("Algiers")
        Me.Volmet1cmbo.Items.Add("Alicante")
        Me.Volmet1cmbo.Items.Add("Amsterdam")
        Me.Volmet1cmbo.Items.Add("Ankara")
        Me.Volmet1cmbo.Items.Add("Athens")
        Me.Volmet1cmbo.Items.Add("Barcelona")
        Me.Volmet1cmbo.Items.Add("Belgrade")
        Me.Volmet1cmbo.Items.Add("Berlin")
        Me.Volmet1cmbo.Items.Add("Bodo")
        Me.Volmet1cmbo.Items.Add("Bordeaux")
        Me.Volmet1cmbo.Items.Add("Bratislava")
        Me.Volmet1cmbo.Items.Add("Bremen")
        Me.Volmet1cmbo.Items.Add("Brindisi")
        Me.Volmet1cmbo.Items.Add("Brussels")
        Me.Volmet1cmbo.Items.Add("Bucharest")
        Me.Volmet1cmbo.Items.Add("Budapest")
        Me.Volmet1cmbo.Items.Add("Cairo")
        Me.Volmet1cmbo.Items.Add("Casablanca")
        Me.Volmet1cmbo.Items.Add("Copenhagen")
        Me.Volmet1cmbo.Items.Add("Dublin")
        Me.Volmet1cmbo.Items.Add("Ekofisk")
        Me.Volmet1cmbo.Items.Add("Frankfurt 1")
        Me.Volmet1cmbo.Items.Add("Frankfurt 2")
        Me.Volmet1cmbo.Items.Add("Geneva")
        Me.Volmet1cmbo.Items.Add("Helsinki")
        Me.Volmet1cmbo.Items.Add("Innsbruck")
        Me.Volmet1cmbo.Items.Add("Istanbul")
        Me.Volmet1cmbo.Items.Add("Jonkoping")
        Me.Volmet1cmbo.Items.Add("Khmelnytskyi")
        Me.Volmet1cmbo.Items.Add("Kyiv")
        Me.Volmet1cmbo.Items.Add("Las Palmas")
        Me.Volmet1cmbo.Items.Add("Lisbon")
        Me.Volmet1cmbo.Items.Add("London Main")
        Me.Volmet1cmbo.Items.Add("London South")
        Me.Volmet1cmbo.Items.Add("London North")
        Me.Volmet1cmbo.Items.Add("Madrid")
        Me.Volmet1cmbo.Items.Add("Malta")
        Me.Volmet1cmbo.Items.Add("Marseille")
        Me.Volmet1cmbo.Items.Add("Milan")
        Me.Volmet1cmbo.Items.Add("Minsk 2")
        Me.Volmet1cmbo.Items.Add("Moscow")
        Me.Volmet1cmbo.Items.Add("Nicosia")
        Me.Volmet1cmbo.Items.Add("Oslo")
        Me.Volmet1cmbo.Items.Add("Paris")
        Me.Volmet1cmbo.Items.Add("Pisa")
        Me.Volmet1cmbo.Items.Add("Prague")
        Me.Volmet1cmbo.Items.Add("Riga")
        Me.Volmet1cmbo.Items.Add("Rome")
        Me.Volmet1cmbo.Items.Add("St Petersburg")
        Me.Volmet1cmbo.Items.Add("Santiago")
        Me.Volmet1cmbo.Items.Add("Scottish")
        Me.Volmet1cmbo.Items.Add("Seville")
        Me.Volmet1cmbo.Items.Add("Simferopol")
        Me.Volmet1cmbo.Items.Add("Skopje")
        Me.Volmet1cmbo.Items.Add("Sofia")
        Me.Volmet1cmbo.Items.Add("Stockholm")
        Me.Volmet1cmbo.Items.Add("Sundsvall")
        Me.Volmet1cmbo.Items.Add("Tel Aviv")
        Me.Volmet1cmbo.Items.Add("Tunis")
        Me.Volmet1cmbo.Items.Add("Vienna")
        Me.Volmet1cmbo.Items.Add("Warsaw")
        Me.Volmet1cmbo.Items.Add("Zagreb")
        Me.Volmet1cmbo.Items.Add("Zurich")
        Me.Volmet1cmbo.Location = New System.Drawing.Point(64, 32)
        Me.Volmet1cmbo.Size = New System.Drawing.Size(80, 18)
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(8, 8)
        Me.Label20.Size = New System.Drawing.Size(120, 16)
        Me.Label20.Text = "London (Heathrow)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Volmet2cmbo
        '
        Me.Volmet2cmbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Volmet2cmbo.Items.Add("")
        Me.Volmet2cmbo.Items.Add("Algiers")
        Me.Volmet2cmbo.Items.Add("Alicante")
        Me.Volmet2cmbo.Items.Add("Amsterdam")
        Me.Volmet2cmbo.Items.Add("Ankara")
        Me.Volmet2cmbo.Items.Add("Athens")
        Me.Volmet2cmbo.Items.Add("Barcelona")
        Me.Volmet2cmbo.Items.Add("Belgrade")
        Me.Volmet2cmbo.Items.Add("Berlin")
        Me.Volmet2cmbo.Items.Add("Bodo")
        Me.Volmet2cmbo.Items.Add("Bordeaux")
        Me.Volmet2cmbo.Items.Add("Bratislava")
        Me.Volmet2cmbo.Items.Add("Bremen")
        Me.Volmet2cmbo.Items.Add("Brindisi")
        Me.Volmet2cmbo.Items.Add("Brussels")
        Me.Volmet2cmbo.Items.Add("Bucharest")
        Me.Volmet2cmbo.Items.Add("Budapest")
        Me.Volmet2cmbo.Items.Add("Cairo")
        Me.Volmet2cmbo.Items.Add("Casablanca")
        Me.Volmet2cmbo.Items.Add("Copenhagen")
        Me.Volmet2cmbo.Items.Add("Dublin")
        Me.Volmet2cmbo.Items.Add("Ekofisk")
        Me.Volmet2cmbo.Items.Add("Frankfurt 1")
        Me.Volmet2cmbo.Items.Add("Frankfurt 2")
        Me.Volmet2cmbo.Items.Add("Geneva")
        Me.Volmet2cmbo.Items.Add("Helsinki")
        Me.Volmet2cmbo.Items.Add("Innsbruck")
        Me.Volmet2cmbo.Items.Add("Istanbul")
        Me.Volmet2cmbo.Items.Add("Jonkoping")
        Me.Volmet2cmbo.Items.Add("Khmelnytskyi")
        Me.Volmet2cmbo.Items.Add("Kyiv")
        Me.Volmet2cmbo.Items.Add("Las Palmas")
        Me.Volmet2cmbo.Items.Add("Lisbon")
        Me.Volmet2cmbo.Items.Add("London Main")
        Me.Volmet2cmbo.Items.Add("London South")
        Me.Volmet2cmbo.Items.Add("London North")
        Me.Volmet2cmbo.Items.Add("Madrid")
        Me.Volmet2cmbo.Items.Add("Malta")
        Me.Volmet2cmbo.Items.Add("Marseille")
        Me.Volmet2cmbo.Items.Add("Milan")
        Me.Volmet2cmbo.Items.Add("Minsk 2")
        Me.Volmet2cmbo.Items.Add("Moscow")
        Me.Volmet2cmbo.Items.Add("Nicosia")
        Me.Volmet2cmbo.Items.Add("Oslo")
        Me.Volmet2cmbo.Items.Add("Paris")
        Me.Volmet2cmbo.Items.Add("Pisa")
        Me.Volmet2cmbo.Items.Add("Prague")
        Me.Volmet2cmbo.Items.Add("Riga")
        Me.Volmet2cmbo.Items.Add("Rome")
        Me.Volmet2cmbo.Items.Add("St Petersburg")
        Me.Volmet2cmbo.Items.Add("Santiago")
        Me.Volmet2cmbo.Items.Add("Scottish")
        Me.Volmet2cmbo.Items.Add("Seville")
        Me.Volmet2cmbo.Items.Add("Simferopol")
        Me.Volmet2cmbo.Items.Add("Skopje")
        Me.Volmet2cmbo.Items.Add("Sofia")
        Me.Volmet2cmbo.Items.Add("Stockholm")
        Me.Volmet2cmbo.Items.Add("Sundsvall")
        Me.Volmet2cmbo.Items.Add("Tel Aviv")
        Me.Volmet2cmbo.Items.Add("Tunis")
        Me.Volmet2cmbo.Items.Add("Vienna")
        Me.Volmet2cmbo.Items.Add("Warsaw")
        Me.Volmet2cmbo.Items.Add("Zagreb")
        Me.Volmet2cmbo.Items.Add("Zurich")
        Me.Volmet2cmbo.Location = New System.Drawing.Point(152, 32)
        Me.Volmet2cmbo.Size = New System.Drawing.Size(80, 18)
        '
        'Volmet3cmbo
        '
        Me.Volmet3cmbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Volmet3cmbo.Items.Add("")
        Me.Volmet3cmbo.Items.Add("Algiers")
        Me.Volmet3cmbo.Items.Add("Alicante")
        Me.Volmet3cmbo.Items.Add("Amsterdam")
        Me.Volmet3cmbo.Items.Add("Ankara")
        Me.Volmet3cmbo.Items.Add("Athens")
        Me.Volmet3cmbo.Items.Add("Barcelona")
        Me.Volmet3cmbo.Items.Add("Belgrade")
        Me.Volmet3cmbo.Items.Add("Berlin")
        Me.Volmet3cmbo.Items.Add("Bodo")
        Me.Volmet3cmbo.Items.Add("Bordeaux")
        Me.Volmet3cmbo.Items.Add("Bratislava")
        Me.Volmet3cmbo.Items.Add("Bremen")
        Me.Volmet3cmbo.Items.Add("Brindisi")
        Me.Volmet3cmbo.Items.Add("Brussels")
        Me.Volmet3cmbo.Items.Add("Bucharest")
        Me.Volmet3cmbo.Items.Add("Budapest")
        Me.Volmet3cmbo.Items.Add("Cairo")
        Me.Volmet3cmbo.Items.Add("Casablanca")
        Me.Volmet3cmbo.Items.Add("Copenhagen")
        Me.Volmet3cmbo.Items.Add("Dublin")
        Me.Volmet3cmbo.Items.Add("Ekofisk")
        Me.Volmet3cmbo.Items.Add("Frankfurt 1")
        Me.Volmet3cmbo.Items.Add("Frankfurt 2")
        Me.Volmet3cmbo.Items.Add("Geneva")
        Me.Volmet3cmbo.Items.Add("Helsinki")
        Me.Volmet3cmbo.Items.Add("Innsbruck")
        Me.Volmet3cmbo.Items.Add("Istanbul")
        Me.Volmet3cmbo.Items.Add("Jonkoping")
        Me.Volmet3cmbo.Items.Add("Khmelnytskyi")
        Me.Volmet3cmbo.Items.Add("Kyiv")
        Me.Volmet3cmbo.Items.Add("Las Palmas")
        Me.Volmet3cmbo.Items.Add("Lisbon")
        Me.Volmet3cmbo.Items.Add("London Main")
        Me.Volmet3cmbo.Items.Add("London South")
        Me.Volmet3cmbo.Items.Add("London North")
        Me.Volmet3cmbo.Items.Add("Madrid")
        Me.Volmet3cmbo.Items.Add("Malta")
        Me.Volmet3cmbo.Items.Add("Marseille")
        Me.Volmet3cmbo.Items.Add("Milan")
        Me.Volmet3cmbo.Items.Add("Minsk 2")
        Me.Volmet3cmbo.Items.Add("Moscow")
        Me.Volmet3cmbo.Items.Add("Nicosia")
        Me.Volmet3cmbo.Items.Add("Oslo")
        Me.Volmet3cmbo.Items.Add("Paris")
        Me.Volmet3cmbo.Items.Add("Pisa")
        Me.Volmet3cmbo.Items.Add("Prague")
        Me.Volmet3cmbo.Items.Add("Riga")
        Me.Volmet3cmbo.Items.Add("Rome")
        Me.Volmet3cmbo.Items.Add("St Petersburg")
        Me.Volmet3cmbo.Items.Add("Santiago")
        Me.Volmet3cmbo.Items.Add("Scottish")
        Me.Volmet3cmbo.Items.Add("Seville")
        Me.Volmet3cmbo.Items.Add("Simferopol")
        Me.Volmet3cmbo.Items.Add("Skopje")
        Me.Volmet3cmbo.Items.Add("Sofia")
        Me.Volmet3cmbo.Items.Add("Stockholm")
        Me.Volmet3cmbo.Items.Add("Sundsvall")
        Me.Volmet3cmbo.Items.Add("Tel Aviv")
        Me.Volmet3cmbo.Items.Add("Tunis")
        Me.Volmet3cmbo.Items.Add("Vienna")
        Me.Volmet3cmbo.Items.Add("Warsaw")
        Me.Volmet3cmbo.Items.Add("Zagreb")
        Me.Volmet3cmbo.Items.Add("Zurich")
        Me.Volmet3cmbo.Location = New System.Drawing.Point(64, 56)
        Me.Volmet3cmbo.Size = New System.Drawing.Size(80, 18)
        '
        'Volmet4cmbo
        '
        Me.Volmet4cmbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Volmet4cmbo.Items.Add("")
        Me.Volmet4cmbo.Items.Add("Algiers")
        Me.Volmet4cmbo.Items.Add("Alicante")
        Me.Volmet4cmbo.Items.Add("Amsterdam")
        Me.Volmet4cmbo.Items.Add("Ankara")
        Me.Volmet4cmbo.Items.Add("Athens")
        Me.Volmet4cmbo.Items.Add("Barcelona")
        Me.Volmet4cmbo.Items.Add("Belgrade")
        Me.Volmet4cmbo.Items.Add("Berlin")
        Me.Volmet4cmbo.Items.Add("Bodo")
        Me.Volmet4cmbo.Items.Add("Bordeaux")
        Me.Volmet4cmbo.Items.Add("Bratislava")
        Me.Volmet4cmbo.Items.Add("Bremen")
        Me.Volmet4cmbo.Items.Add("Brindisi")
        Me.Volmet4cmbo.Items.Add("Brussels")
        Me.Volmet4cmbo.Items.Add("Bucharest")
        Me.Volmet4cmbo.Items.Add("Budapest")
        Me.Volmet4cmbo.Items.Add("Cairo")
        Me.Volmet4cmbo.Items.Add("Casablanca")
        Me.Volmet4cmbo.Items.Add("Copenhagen")
        Me.Volmet4cmbo.Items.Add("Dublin")
        Me.Volmet4cmbo.Items.Add("Ekofisk")
        Me.Volmet4cmbo.Items.Add("Frankfurt 1")
        Me.Volmet4cmbo.Items.Add("Frankfurt 2")
        Me.Volmet4cmbo.Items.Add("Geneva")
        Me.Volmet4cmbo.Items.Add("Helsinki")
        Me.Volmet4cmbo.Items.Add("Innsbruck")
        Me.Volmet4cmbo.Items.Add("Istanbul")
        Me.Volmet4cmbo.Items.Add("Jonkoping")
        Me.Volmet4cmbo.Items.Add("Khmelnytskyi")
        Me.Volmet4cmbo.Items.Add("Kyiv")
        Me.Volmet4cmbo.Items.Add("Las Palmas")
        Me.Volmet4cmbo.Items.Add("Lisbon")
        Me.Volmet4cmbo.Items.Add("London Main")
        Me.Volmet4cmbo.Items.Add("London South")
        Me.Volmet4cmbo.Items.Add("London North")
        Me.Volmet4cmbo.Items.Add("Madrid")
        Me.Volmet4cmbo.Items.Add("Malta")
        Me.Volmet4cmbo.Items.Add("Marseille")
        Me.Volmet4cmbo.Items.Add("Milan")
        Me.Volmet4cmbo.Items.Add("Minsk 2")
        Me.Volmet4cmbo.Items.Add("Moscow")
        Me.Volmet4cmbo.Items.Add("Nicosia")
        Me.Volmet4cmbo.Items.Add("Oslo")
        Me.Volmet4cmbo.Items.Add("Paris")
        Me.Volmet4cmbo.Items.Add("Pisa")
        Me.Volmet4cmbo.Items.Add("Prague")
        Me.Volmet4cmbo.Items.Add("Riga")
        Me.Volmet4cmbo.Items.Add("Rome")
        Me.Volmet4cmbo.Items.Add("St Petersburg")
        Me.Volmet4cmbo.Items.Add("Santiago")
        Me.Volmet4cmbo.Items.Add("Scottish")
        Me.Volmet4cmbo.Items.Add("Seville")
        Me.Volmet4cmbo.Items.Add("Simferopol")
        Me.Volmet4cmbo.Items.Add("Skopje")
        Me.Volmet4cmbo.Items.Add("Sofia")
        Me.Volmet4cmbo.Items.Add("Stockholm")
        Me.Volmet4cmbo.Items.Add("Sundsvall")
        Me.Volmet4cmbo.Items.Add("Tel Aviv")
        Me.Volmet4cmbo.Items.Add("Tunis")
        Me.Volmet4cmbo.Items.Add("Vienna")
        Me.Volmet4cmbo.Items.Add("Warsaw")
        Me.Volmet4cmbo.Items.Add("Zagreb")
        Me.Volmet4cmbo.Items.Add("Zurich")
        Me.Volmet4cmbo.Location = New System.Drawing.Point(152, 56)
        Me.Volmet4cmbo.Size = New System.Drawing.Size(80, 18)
        '
        'Volmet5cmbo
        '
        Me.Volmet5cmbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Volmet5cmbo.Items.Add("")
        Me.Volmet5cmbo.Items.Add("Algiers")
        Me.Volmet5cmbo.Items.Add("Alicante")
        Me.Volmet5cmbo.Items.Add("Amsterdam")
        Me.Volmet5cmbo.Items.Add("Ankara")
        Me.Volmet5cmbo.Items.Add("Athens")
        Me.Volmet5cmbo.Items.Add("Barcelona")
        Me.Volmet5cmbo.Items.Add("Belgrade")
        Me.Volmet5cmbo.Items.Add("Berlin")
        Me.Volmet5cmbo.Items.Add("Bodo")
        Me.Volmet5cmbo.Items.Add("Bordeaux")
        Me.Volmet5cmbo.Items.Add("Bratislava")
        Me.Volmet5cmbo.Items.Add("Bremen")
        Me.Volmet5cmbo.Items.Add("Brindisi")
        Me.Volmet5cmbo.Items.Add("Brussels")
        Me.Volmet5cmbo.Items.Add("Bucharest")
        Me.Volmet5cmbo.Items.Add("Budapest")
        Me.Volmet5cmbo.Items.Add("Cairo")
        Me.Volmet5cmbo.Items.Add("Casablanca")
        Me.Volmet5cmbo.Items.Add("Copenhagen")
        Me.Volmet5cmbo.Items.Add("Dublin")
        Me.Volmet5cmbo.Items.Add("Ekofisk")
        Me.Volmet5cmbo.Items.Add("Frankfurt 1")
        Me.Volmet5cmbo.Items.Add("Frankfurt 2")
        Me.Volmet5cmbo.Items.Add("Geneva")
        Me.Volmet5cmbo.Items.Add("Helsinki")
        Me.Volmet5cmbo.Items.Add("Innsbruck")
        Me.Volmet5cmbo.Items.Add("Istanbul")
        Me.Volmet5cmbo.Items.Add("Jonkoping")
        Me.Volmet5cmbo.Items.Add("Khmelnytskyi")
        Me.Volmet5cmbo.Items.Add("Kyiv")
        Me.Volmet5cmbo.Items.Add("Las Palmas")
        Me.Volmet5cmbo.Items.Add("Lisbon")
        Me.Volmet5cmbo.Items.Add("London Main")
        Me.Volmet5cmbo.Items.Add("London South")
        Me.Volmet5cmbo.Items.Add("London North")
        Me.Volmet5cmbo.Items.Add("Madrid")
        Me.Volmet5cmbo.Items.Add("Malta")
        Me.Volmet5cmbo.Items.Add("Marseille")
        Me.Volmet5cmbo.Items.Add("Milan")
        Me.Volmet5cmbo.Items.Add("Minsk 2")
        Me.Volmet5cmbo.Items.Add("Moscow")
        Me.Volmet5cmbo.Items.Add("Nicosia")
        Me.Volmet5cmbo.Items.Add("Oslo")
        Me.Volmet5cmbo.Items.Add("Paris")
        Me.Volmet5cmbo.Items.Add("Pisa")
        Me.Volmet5cmbo.Items.Add("Prague")
        Me.Volmet5cmbo.Items.Add("Riga")
        Me.Volmet5cmbo.Items.Add("Rome")
        Me.Volmet5cmbo.Items.Add("St Petersburg")
        Me.Volmet5cmbo.Items.Add("Santiago")
        Me.Volmet5cmbo.Items.Add("Scottish")
        Me.Volmet5cmbo.Items.Add("Seville")
        Me.Volmet5cmbo.Items.Add("Simferopol")
        Me.Volmet5cmbo.Items.Add("Skopje")
        Me.Volmet5cmbo.Items.Add("Sofia")
        Me.Volmet5cmbo.Items.Add("Stockholm")
        Me.Volmet5cmbo.Items.Add("Sundsvall")
        Me.Volmet5cmbo.Items.Add("Tel Aviv")
        Me.Volmet5cmbo.Items.Add("Tunis")
        Me.Volmet5cmbo.Items.Add("Vienna")
        Me.Volmet5cmbo.Items.Add("Warsaw")
        Me.Volmet5cmbo.Items.Add("Zagreb")
        Me.Volmet5cmbo.Items.Add("Zurich")
        Me.Volmet5cmbo.Location = New System.Drawing.Point(64, 80)
        Me.Volmet5cmbo.Size = New System.Drawing.Size(80, 18)
        '
        'Volmet6cmbo
        '
        Me.Volmet6cmbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Volmet6cmbo.Items.Add("")
        Me.Volmet6cmbo.Items.Add("Algiers")
        Me.Volmet6cmbo.Items.Add("Alicante")
        Me.Volmet6cmbo.Items.Add("Amsterdam")
        Me.Volmet6cmbo.Items.Add("Ankara")
        Me.Volmet6cmbo.Items.Add("Athens")
        Me.Volmet6cmbo.Items.Add("Barcelona")
        Me.Volmet6cmbo.Items.Add("Belgrade")
        Me.Volmet6cmbo.Items.Add("Berlin")
        Me.Volmet6cmbo.Items.Add("Bodo")
        Me.Volmet6cmbo.Items.Add("Bordeaux")
        Me.Volmet6cmbo.Items.Add("Bratislava")
        Me.Volmet6cmbo.Items.Add("Bremen")
        Me.Volmet6cmbo.Items.Add("Brindisi")
        Me.Volmet6cmbo.Items.Add("Brussels")
        Me.Volmet6cmbo.Items.Add("Bucharest")
        Me.Volmet6cmbo.Items.Add("Budapest")
        Me.Volmet6cmbo.Items.Add("Cairo")
        Me.Volmet6cmbo.Items.Add("Casablanca")
        Me.Volmet6cmbo.Items.Add("Copenhagen")
        Me.Volmet6cmbo.Items.Add("Dublin")
        Me.Volmet6cmbo.Items.Add("Ekofisk")
        Me.Volmet6cmbo.Items.Add("Frankfurt 1")
        Me.Volmet6cmbo.Items.Add("Frankfurt 2")
        Me.Volmet6cmbo.Items.Add("Geneva")
        Me.Volmet6cmbo.Items.Add("Helsinki")
        Me.Volmet6cmbo.Items.Add("Innsbruck")
        Me.Volmet6cmbo.Items.Add("Istanbul")
        Me.Volmet6cmbo.Items.Add("Jonkoping")
        Me.Volmet6cmbo.Items.Add("Khmelnytskyi")
        Me.Volmet6cmbo.Items.Add("Kyiv")
        Me.Volmet6cmbo.Items.Add("Las Palmas")
        Me.Volmet6cmbo.Items.Add("Lisbon")
        Me.Volmet6cmbo.Items.Add("London Main")
        Me.Volmet6cmbo.Items.Add("London South")
        Me.Volmet6cmbo.Items.Add("London North")
        Me.Volmet6cmbo.Items.Add("Madrid")
        Me.Volmet6cmbo.Items.Add("Malta")
        Me.Volmet6cmbo.Items.Add("Marseille")
        Me.Volmet6cmbo.Items.Add("Milan")
        Me.Volmet6cmbo.Items.Add("Minsk 2")
        Me.Volmet6cmbo.Items.Add("Moscow")
        Me.Volmet6cmbo.Items.Add("Nicosia")
        Me.Volmet6cmbo.Items.Add("Oslo")
        Me.Volmet6cmbo.Items.Add("Paris")
        Me.Volmet6cmbo.Items.Add("Pisa")
        Me.Volmet6cmbo.Items.Add("Prague")
        Me.Volmet6cmbo.Items.Add("Riga")
        Me.Volmet6cmbo.Items.Add("Rome")
        Me.Volmet6cmbo.Items.Add("St Petersburg")
        Me.Volmet6cmbo.Items.Add("Santiago")
        Me.Volmet6cmbo.Items.Add("Scottish")
        Me.Volmet6cmbo.Items.Add("Seville")
        Me.Volmet6cmbo.Items.Add("Simferopol")
        Me.Volmet6cmbo.Items.Add("Skopje")
        Me.Volmet6cmbo.Items.Add("Sofia")
        Me.Volmet6cmbo.Items.Add("Stockholm")
        Me.Volmet6cmbo.Items.Add("Sundsvall")
        Me.Volmet6cmbo.Items.Add("Tel Aviv")
        Me.Volmet6cmbo.Items.Add("Tunis")
        Me.Volmet6cmbo.Items.Add("Vienna")
        Me.Volmet6cmbo.Items.Add("Warsaw")
        Me.Volmet6cmbo.Items.Add("Zagreb")
        Me.Volmet6cmbo.Items.Add("Zurich")
        Me.Volmet6cmbo.Location = New System.Drawing.Point(152, 80)
        Me.Volmet6cmbo.Size = New System.Drawing.Size(80, 18)
        '
        'Volmet7cmbo
        '
        Me.Volmet7cmbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Volmet7cmbo.Items.Add("")
        Me.Volmet7cmbo.Items.Add("Algiers")
        Me.Volmet7cmbo.Items.Add("Alicante")
        Me.Volmet7cmbo.Items.Add("Amsterdam")
        Me.Volmet7cmbo.Items.Add("Ankara")
        Me.Volmet7cmbo.Items.Add("Athens")
        Me.Volmet7cmbo.Items.Add("Barcelona")
        Me.Volmet7cmbo.Items.Add("Belgrade")
        Me.Volmet7cmbo.Items.Add("Berlin")
        Me.Volmet7cmbo.Items.Add("Bodo")
        Me.Volmet7cmbo.Items.Add("Bordeaux")
        Me.Volmet7cmbo.Items.Add("Bratislava")
        Me.Volmet7cmbo.Items.Add("Bremen")
        Me.Volmet7cmbo.Items.Add("Brindisi")
        Me.Volmet7cmbo.Items.Add("Brussels")
        Me.Volmet7cmbo.Items.Add("Bucharest")
        Me.Volmet7cmbo.Items.Add("Budapest")
        Me.Volmet7cmbo.Items.Add("Cairo")
        Me.Volmet7cmbo.Items.Add("Casablanca")
        Me.Volmet7cmbo.Items.Add("Copenhagen")
        Me.Volmet7cmbo.Items.Add("Dublin")
        Me.Volmet7cmbo.Items.Add("Ekofisk")
        Me.Volmet7cmbo.Items.Add("Frankfurt 1")
        Me.Volmet7cmbo.Items.Add("Frankfurt 2")
        Me.Volmet7cmbo.Items.Add("Geneva")
        Me.Volmet7cmbo.Items.Add("Helsinki")
        Me.Volmet7cmbo.Items.Add("Innsbruck")
        Me.Volmet7cmbo.Items.Add("Istanbul")
        Me.Volmet7cmbo.Items.Add("Jonkoping")
        Me.Volmet7cmbo.Items.Add("Khmelnytskyi")
        Me.Volmet7cmbo.Items.Add("Kyiv")
        Me.Volmet7cmbo.Items.Add("Las Palmas")
        Me.Volmet7cmbo.Items.Add("Lisbon")
        Me.Volmet7cmbo.Items.Add("London Main")
        Me.Volmet7cmbo.Items.Add("London South")
        Me.Volmet7cmbo.Items.Add("London North")
        Me.Volmet7cmbo.Items.Add("Madrid")
        Me.Volmet7cmbo.Items.Add("Malta")
        Me.Volmet7cmbo.Items.Add("Marseille")
        Me.Volmet7cmbo.Items.Add("Milan")
        Me.Volmet7cmbo.Items.Add("Minsk 2")
        Me.Volmet7cmbo.Items.Add("Moscow")
        Me.Volmet7cmbo.Items.Add("Nicosia")
        Me.Volmet7cmbo.Items.Add("Oslo")
        Me.Volmet7cmbo.Items.Add("Paris")
        Me.Volmet7cmbo.Items.Add("Pisa")
        Me.Volmet7cmbo.Items.Add("Prague")
        Me.Volmet7cmbo.Items.Add("Riga")
        Me.Volmet7cmbo.Items.Add("Rome")
        Me.Volmet7cmbo.Items.Add("St Petersburg")
        Me.Volmet7cmbo.Items.Add("Santiago")
        Me.Volmet7cmbo.Items.Add("Scottish")
        Me.Volmet7cmbo.Items.Add("Seville")
        Me.Volmet7cmbo.Items.Add("Simferopol")
        Me.Volmet7cmbo.Items.Add("Skopje")
        Me.Volmet7cmbo.Items.Add("Sofia")
        Me.Volmet7cmbo.Items.Add("Stockholm")
        Me.Volmet7cmbo.Items.Add("Sundsvall")
        Me.Volmet7cmbo.Items.Add("Tel Aviv")
        Me.Volmet7cmbo.Items.Add("Tunis")
        Me.Volmet7cmbo.Items.Add("Vienna")
        Me.Volmet7cmbo.Items.Add("Warsaw")
        Me.Volmet7cmbo.Items.Add("Zagreb")
        Me.Volmet7cmbo.Items.Add("Zurich")
        Me.Volmet7cmbo.Location = New System.Drawing.Point(64, 104)
        Me.Volmet7cmbo.Size = New System.Drawing.Size(80, 18)
        '
        'Volmet8cmbo
        '
        Me.Volmet8cmbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Volmet8cmbo.Items.Add("")
        Me.Volmet8cmbo.Items.Add("Algiers")
        Me.Volmet8cmbo.Items.Add("Alicante")
        Me.Volmet8cmbo.Items.Add("Amsterdam")
        Me.Volmet8cmbo.Items.Add("Ankara")
        Me.Volmet8cmbo.Items.Add("Athens")
        Me.Volmet8cmbo.Items.Add("Barcelona")
        Me.Volmet8cmbo.Items.Add("Belgrade")
        Me.Volmet8cmbo.Items.Add("Berlin")
        Me.Volmet8cmbo.Items.Add("Bodo")
        Me.Volmet8cmbo.Items.Add("Bordeaux")
        Me.Volmet8cmbo.Items.Add("Bratislava")
        Me.Volmet8cmbo.Items.Add("Bremen")
        Me.Volmet8cmbo.Items.Add("Brindisi")
        Me.Volmet8cmbo.Items.Add("Brussels")
        Me.Volmet8cmbo.Items.Add("Bucharest")
        Me.Volmet8cmbo.Items.Add("Budapest")
        Me.Volmet8cmbo.Items.Add("Cairo")
        Me.Volmet8cmbo.Items.Add("Casablanca")
        Me.Volmet8cmbo.Items.Add("Copenhagen")
        Me.Volmet8cmbo.Items.Add("Dublin")
        Me.Volmet8cmbo.Items.Add("Ekofisk")
        Me.Volmet8cmbo.Items.Add("Frankfurt 1")
        Me.Volmet8cmbo.Items.Add("Frankfurt 2")
        Me.Volmet8cmbo.Items.Add("Geneva")
        Me.Volmet8cmbo.Items.Add("Helsinki")
        Me.Volmet8cmbo.Items.Add("Innsbruck")
        Me.Volmet8cmbo.Items.Add("Istanbul")
        Me.Volmet8cmbo.Items.Add("Jonkoping")
        Me.Volmet8cmbo.Items.Add("Khmelnytskyi")
        Me.Volmet8cmbo.Items.Add("Kyiv")
        Me.Volmet8cmbo.Items.Add("Las Palmas")
        Me.Volmet8cmbo.Items.Add("Lisbon")
        Me.Volmet8cmbo.Items.Add("London Main")
        Me.Volmet8cmbo.Items.Add("London South")
        Me.Volmet8cmbo.Items.Add("London North")
        Me.Volmet8cmbo.Items.Add("Madrid")
        Me.Volmet8cmbo.Items.Add("Malta")
        Me.Volmet8cmbo.Items.Add("Marseille")
        Me.Volmet8cmbo.Items.Add("Milan")
        Me.Volmet8cmbo.Items.Add("Minsk 2")
        Me.Volmet8cmbo.Items.Add("Moscow")
        Me.Volmet8cmbo.Items.Add("Nicosia")
        Me.Volmet8cmbo.Items.Add("Oslo")
        Me.Volmet8cmbo.Items.Add("Paris")
        Me.Volmet8cmbo.Items.Add("Pisa")
        Me.Volmet8cmbo.Items.Add("Prague")
        Me.Volmet8cmbo.Items.Add("Riga")
        Me.Volmet8cmbo.Items.Add("Rome")
        Me.Volmet8cmbo.Items.Add("St Petersburg")
        Me.Volmet8cmbo.Items.Add("Santiago")
        Me.Volmet8cmbo.Items.Add("Scottish")
        Me.Volmet8cmbo.Items.Add("Seville")
        Me.Volmet8cmbo.Items.Add("Simferopol")
        Me.Volmet8cmbo.Items.Add("Skopje")
        Me.Volmet8cmbo.Items.Add("Sofia")
        Me.Volmet8cmbo.Items.Add("Stockholm")
        Me.Volmet8cmbo.Items.Add("Sundsvall")
        Me.Volmet8cmbo.Items.Add("Tel Aviv")
        Me.Volmet8cmbo.Items.Add("Tunis")
        Me.Volmet8cmbo.Items.Add("Vienna")
        Me.Volmet8cmbo.Items.Add("Warsaw")
        Me.Volmet8cmbo.Items.Add("Zagreb")
        Me.Volmet8cmbo.Items.Add("Zurich")
        Me.Volmet8cmbo.Location = New System.Drawing.Point(152, 104)
        Me.Volmet8cmbo.Size = New System.Drawing.Size(80, 18)
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.CloseAirport5)
        Me.TabPage6.Controls.Add(Me.SaveAirport5)
        Me.TabPage6.Controls.Add(Me.AirportNotesTxt)
        Me.TabPage6.Controls.Add(Me.Label27)
        Me.TabPage6.Controls.Add(Me.Label30)
        Me.TabPage6.Controls.Add(Me.Label24)
        Me.TabPage6.Controls.Add(Me.ATISDep)
        Me.TabPage6.Controls.Add(Me.ATISArr)
        Me.TabPage6.Controls.Add(Me.Label25)
        Me.TabPage6.Controls.Add(Me.Label26)
        Me.TabPage6.Controls.Add(Me.Label15)
        Me.TabPage6.Location = New System.Drawing.Point(0, 0)
        Me.TabPage6.Size = New System.Drawing.Size(240, 169)
        Me.TabPage6.Text = "ATIS"
        '
        'CloseAirport5
        '
        Me.CloseAirport5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.CloseAirport5.Location = New System.Drawing.Point(200, 8)
        Me.CloseAirport5.Size = New System.Drawing.Size(32, 20)
        Me.CloseAirport5.Text = "Close"
        '
        'SaveAirport5
        '
        Me.SaveAirport5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SaveAirport5.Location = New System.Drawing.Point(136, 8)
        Me.SaveAirport5.Size = New System.Drawing.Size(32, 20)
        Me.SaveAirport5.Text = "Save"
        '
        'AirportNotesTxt
        '
        Me.AirportNotesTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.AirportNotesTxt.Location = New System.Drawing.Point(64, 104)
        Me.AirportNotesTxt.Size = New System.Drawing.Size(168, 17)
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label27.Location = New System.Drawing.Point(8, 96)
        Me.Label27.Size = New System.Drawing.Size(48, 32)
        Me.Label27.Text = "Airport Notes"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label30.Location = New System.Drawing.Point(8, 8)
        Me.Label30.Size = New System.Drawing.Size(120, 16)
        Me.Label30.Text = "London (Heathrow)"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(0, 32)
        Me.Label24.Size = New System.Drawing.Size(56, 16)
        Me.Label24.Text = "ATIS"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ATISDep
        '
        Me.ATISDep.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ATISDep.Location = New System.Drawing.Point(64, 48)
        Me.ATISDep.Size = New System.Drawing.Size(80, 17)
        '
        'ATISArr
        '
        Me.ATISArr.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ATISArr.Location = New System.Drawing.Point(152, 48)
        Me.ATISArr.Size = New System.Drawing.Size(80, 17)
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label25.Location = New System.Drawing.Point(64, 32)
        Me.Label25.Size = New System.Drawing.Size(80, 16)
        Me.Label25.Text = "Departure"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label26.Location = New System.Drawing.Point(152, 32)
        Me.Label26.Size = New System.Drawing.Size(80, 16)
        Me.Label26.Text = "Arrival"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(8, 152)
        Me.Label15.Size = New System.Drawing.Size(216, 16)
        Me.Label15.Text = "Information on this tab is optional"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'EditAirports
        '
        Me.ClientSize = New System.Drawing.Size(240, 293)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.Text = "Pocket RosterLog  Edit Airports"

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Airport As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LoadAirport As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UKTimeAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TimeZoneLess1btn As System.Windows.Forms.Button
    Friend WithEvents TimeZoneMore1btn As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ODFly As System.Windows.Forms.TextBox
    Friend WithEvents RptFly As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RptPax As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ODPax As System.Windows.Forms.TextBox
    Friend WithEvents ODOther As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents RptOther As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Volmet1cmbo As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents AprtName As System.Windows.Forms.TextBox
    Friend WithEvents Alt4 As System.Windows.Forms.TextBox
    Friend WithEvents Alt3 As System.Windows.Forms.TextBox
    Friend WithEvents Alt1 As System.Windows.Forms.TextBox
    Friend WithEvents Alt2 As System.Windows.Forms.TextBox
    Friend WithEvents RW1 As System.Windows.Forms.TextBox
    Friend WithEvents RW2 As System.Windows.Forms.TextBox
    Friend WithEvents RW3 As System.Windows.Forms.TextBox
    Friend WithEvents RW1Length As System.Windows.Forms.TextBox
    Friend WithEvents RW2Length As System.Windows.Forms.TextBox
    Friend WithEvents RW3Length As System.Windows.Forms.TextBox
    Friend WithEvents Volmet2cmbo As System.Windows.Forms.ComboBox
    Friend WithEvents Volmet3cmbo As System.Windows.Forms.ComboBox
    Friend WithEvents Volmet4cmbo As System.Windows.Forms.ComboBox
    Friend WithEvents Volmet5cmbo As System.Windows.Forms.ComboBox
    Friend WithEvents Volmet6cmbo As System.Windows.Forms.ComboBox
    Friend WithEvents Volmet7cmbo As System.Windows.Forms.ComboBox
    Friend WithEvents Volmet8cmbo As System.Windows.Forms.ComboBox
    Friend WithEvents FourCode As System.Windows.Forms.TextBox
    Friend WithEvents SaveAirport As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ATISDep As System.Windows.Forms.TextBox
    Friend WithEvents ATISArr As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents AirportNotesTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Domestic As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Internat As System.Windows.Forms.RadioButton
    Friend WithEvents LHAllowradio As System.Windows.Forms.RadioButton
    Friend WithEvents BehindUKRadio As System.Windows.Forms.CheckBox
    Friend WithEvents AheadUKRadio As System.Windows.Forms.CheckBox
    Friend WithEvents CloseAirport2 As System.Windows.Forms.Button
    Friend WithEvents SaveAirport2 As System.Windows.Forms.Button
    Friend WithEvents CloseAirport3 As System.Windows.Forms.Button
    Friend WithEvents SaveAirport3 As System.Windows.Forms.Button
    Friend WithEvents CloseAirport4 As System.Windows.Forms.Button
    Friend WithEvents SaveAirport4 As System.Windows.Forms.Button
    Friend WithEvents CloseAirport5 As System.Windows.Forms.Button
    Friend WithEvents SaveAirport5 As System.Windows.Forms.Button
    Friend WithEvents CloseAirport As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel

#End Region

End Class
