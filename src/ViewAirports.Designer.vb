Partial Class ViewAirports
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents LoadBrief As System.Windows.Forms.Button
    Friend WithEvents AirportNameslbl As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RunwayDir As System.Windows.Forms.Label
    Friend WithEvents RunwayLen As System.Windows.Forms.Label
    Friend WithEvents ATISlbl As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Alt1 As System.Windows.Forms.Button
    Friend WithEvents Alt2 As System.Windows.Forms.Button
    Friend WithEvents Alt3 As System.Windows.Forms.Button
    Friend WithEvents Alt4 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Volmetlbl As System.Windows.Forms.Label
    Friend WithEvents Airport As System.Windows.Forms.TextBox
    Friend WithEvents VolmetAllcmbo As System.Windows.Forms.ComboBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents CloseAirportBrief As System.Windows.Forms.Button
    Friend WithEvents AirportVolmetscmbo As System.Windows.Forms.ComboBox
    Friend WithEvents StationsVolmetslbl As System.Windows.Forms.Label
    Friend WithEvents EditAirport As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Airport = New System.Windows.Forms.TextBox
        Me.LoadBrief = New System.Windows.Forms.Button
        Me.AirportNameslbl = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.RunwayDir = New System.Windows.Forms.Label
        Me.RunwayLen = New System.Windows.Forms.Label
        Me.ATISlbl = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Alt1 = New System.Windows.Forms.Button
        Me.Alt2 = New System.Windows.Forms.Button
        Me.Alt3 = New System.Windows.Forms.Button
        Me.Alt4 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.VolmetAllcmbo = New System.Windows.Forms.ComboBox
        Me.Volmetlbl = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.CloseAirportBrief = New System.Windows.Forms.Button
        Me.AirportVolmetscmbo = New System.Windows.Forms.ComboBox
        Me.StationsVolmetslbl = New System.Windows.Forms.Label
        Me.EditAirport = New System.Windows.Forms.Button
        '
        'Airport
        '
        Me.Airport.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Airport.Location = New System.Drawing.Point(3, 3)
        Me.Airport.Size = New System.Drawing.Size(32, 17)
        '
        'LoadBrief
        '
        Me.LoadBrief.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LoadBrief.Location = New System.Drawing.Point(38, 3)
        Me.LoadBrief.Size = New System.Drawing.Size(32, 17)
        Me.LoadBrief.Text = "Load"
        '
        'AirportNameslbl
        '
        Me.AirportNameslbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.AirportNameslbl.Location = New System.Drawing.Point(64, 3)
        Me.AirportNameslbl.Size = New System.Drawing.Size(112, 29)
        Me.AirportNameslbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.Text = "Runways"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RunwayDir
        '
        Me.RunwayDir.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RunwayDir.Location = New System.Drawing.Point(0, 48)
        Me.RunwayDir.Size = New System.Drawing.Size(40, 40)
        Me.RunwayDir.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RunwayLen
        '
        Me.RunwayLen.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RunwayLen.Location = New System.Drawing.Point(48, 48)
        Me.RunwayLen.Size = New System.Drawing.Size(40, 40)
        '
        'ATISlbl
        '
        Me.ATISlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ATISlbl.Location = New System.Drawing.Point(92, 48)
        Me.ATISlbl.Size = New System.Drawing.Size(56, 40)
        Me.ATISlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(96, 32)
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.Text = "ATIS"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(176, 32)
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.Text = "Alternates"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Alt1
        '
        Me.Alt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Alt1.Location = New System.Drawing.Point(170, 48)
        Me.Alt1.Size = New System.Drawing.Size(32, 17)
        '
        'Alt2
        '
        Me.Alt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Alt2.Location = New System.Drawing.Point(205, 48)
        Me.Alt2.Size = New System.Drawing.Size(32, 17)
        '
        'Alt3
        '
        Me.Alt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Alt3.Location = New System.Drawing.Point(170, 66)
        Me.Alt3.Size = New System.Drawing.Size(32, 17)
        '
        'Alt4
        '
        Me.Alt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Alt4.Location = New System.Drawing.Point(205, 66)
        Me.Alt4.Size = New System.Drawing.Size(32, 17)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(128, 88)
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.Text = "All VOLMETs"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'VolmetAllcmbo
        '
        Me.VolmetAllcmbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.VolmetAllcmbo.Items.Add("")
        Me.VolmetAllcmbo.Items.Add("Algiers")
        Me.VolmetAllcmbo.Items.Add("Alicante")
        Me.VolmetAllcmbo.Items.Add("Amsterdam")
        Me.VolmetAllcmbo.Items.Add("Ankara")
        Me.VolmetAllcmbo.Items.Add("Athens")
        Me.VolmetAllcmbo.Items.Add("Barcelona")
        Me.VolmetAllcmbo.Items.Add("Belgrade")
        Me.VolmetAllcmbo.Items.Add("Berlin")
        Me.VolmetAllcmbo.Items.Add("Bodo")
        Me.VolmetAllcmbo.Items.Add("Bordeaux")
        Me.VolmetAllcmbo.Items.Add("Bratislava")
        Me.VolmetAllcmbo.Items.Add("Bremen")
        Me.VolmetAllcmbo.Items.Add("Brindisi")
        Me.VolmetAllcmbo.Items.Add("Brussels")
        Me.VolmetAllcmbo.Items.Add("Bucharest")
        Me.VolmetAllcmbo.Items.Add("Budapest")
        Me.VolmetAllcmbo.Items.Add("Cairo")
        Me.VolmetAllcmbo.Items.Add("Casablanca")
        Me.VolmetAllcmbo.Items.Add("Copenhagen")
        Me.VolmetAllcmbo.Items.Add("Dublin")
        Me.VolmetAllcmbo.Items.Add("Ekofisk")
        Me.VolmetAllcmbo.Items.Add("Frankfurt 1")
        Me.VolmetAllcmbo.Items.Add("Frankfurt 2")
        Me.VolmetAllcmbo.Items.Add("Geneva")
        Me.VolmetAllcmbo.Items.Add("Helsinki")
        Me.VolmetAllcmbo.Items.Add("Innsbruck")
        Me.VolmetAllcmbo.Items.Add("Istanbul")
        Me.VolmetAllcmbo.Items.Add("Jonkoping")
        Me.VolmetAllcmbo.Items.Add("Khmelnytskyi")
        Me.VolmetAllcmbo.Items.Add("Kyiv")
        Me.VolmetAllcmbo.Items.Add("Las Palmas")
        Me.VolmetAllcmbo.Items.Add("Lisbon")
        Me.VolmetAllcmbo.Items.Add("London Main")
        Me.VolmetAllcmbo.Items.Add("London South")
        Me.VolmetAllcmbo.Items.Add("London North")
        Me.VolmetAllcmbo.Items.Add("Madrid")
        Me.VolmetAllcmbo.Items.Add("Malta")
        Me.VolmetAllcmbo.Items.Add("Marseille")
        Me.VolmetAllcmbo.Items.Add("Milan")
        Me.VolmetAllcmbo.Items.Add("Minsk 2")
        Me.VolmetAllcmbo.Items.Add("Moscow")
        Me.VolmetAllcmbo.Items.Add("Nicosia")
        Me.VolmetAllcmbo.Items.Add("Oslo")
        Me.VolmetAllcmbo.Items.Add("Paris")
        Me.VolmetAllcmbo.Items.Add("Pisa")
        Me.VolmetAllcmbo.Items.Add("Prague")
        Me.VolmetAllcmbo.Items.Add("Riga")
        Me.VolmetAllcmbo.Items.Add("Rome")
        Me.VolmetAllcmbo.Items.Add("St Petersburg")
        Me.VolmetAllcmbo.Items.Add("Santiago")
        Me.VolmetAllcmbo.Items.Add("Scottish")
        Me.VolmetAllcmbo.Items.Add("Seville")
        Me.VolmetAllcmbo.Items.Add("Simferopol")
        Me.VolmetAllcmbo.Items.Add("Skopje")
        Me.VolmetAllcmbo.Items.Add("Sofia")
        Me.VolmetAllcmbo.Items.Add("Stockholm")
        Me.VolmetAllcmbo.Items.Add("Sundsvall")
        Me.VolmetAllcmbo.Items.Add("Tel Aviv")
        Me.VolmetAllcmbo.Items.Add("Tunis")
        Me.VolmetAllcmbo.Items.Add("Vienna")
        Me.VolmetAllcmbo.Items.Add("Warsaw")
        Me.VolmetAllcmbo.Items.Add("Zagreb")
        Me.VolmetAllcmbo.Items.Add("Zurich")
        Me.VolmetAllcmbo.Location = New System.Drawing.Point(128, 104)
        Me.VolmetAllcmbo.Size = New System.Drawing.Size(109, 18)
        '
        'Volmetlbl
        '
        Me.Volmetlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Volmetlbl.Location = New System.Drawing.Point(8, 128)
        Me.Volmetlbl.Size = New System.Drawing.Size(224, 72)
        Me.Volmetlbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'InputPanel1
        '
        Me.InputPanel1.Enabled = True
        '
        'CloseAirportBrief
        '
        Me.CloseAirportBrief.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.CloseAirportBrief.Location = New System.Drawing.Point(205, 3)
        Me.CloseAirportBrief.Size = New System.Drawing.Size(32, 17)
        Me.CloseAirportBrief.Text = "Close"
        '
        'AirportVolmetscmbo
        '
        Me.AirportVolmetscmbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.AirportVolmetscmbo.Location = New System.Drawing.Point(3, 104)
        Me.AirportVolmetscmbo.Size = New System.Drawing.Size(109, 18)
        '
        'StationsVolmetslbl
        '
        Me.StationsVolmetslbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.StationsVolmetslbl.Location = New System.Drawing.Point(8, 88)
        Me.StationsVolmetslbl.Size = New System.Drawing.Size(96, 16)
        Me.StationsVolmetslbl.Text = "VOLMETs"
        Me.StationsVolmetslbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'EditAirport
        '
        Me.EditAirport.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.EditAirport.Location = New System.Drawing.Point(170, 3)
        Me.EditAirport.Size = New System.Drawing.Size(32, 17)
        Me.EditAirport.Text = "Edit"
        '
        'ViewAirports
        '
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.EditAirport)
        Me.Controls.Add(Me.StationsVolmetslbl)
        Me.Controls.Add(Me.AirportVolmetscmbo)
        Me.Controls.Add(Me.CloseAirportBrief)
        Me.Controls.Add(Me.VolmetAllcmbo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Alt4)
        Me.Controls.Add(Me.Alt3)
        Me.Controls.Add(Me.Alt2)
        Me.Controls.Add(Me.Alt1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ATISlbl)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.RunwayLen)
        Me.Controls.Add(Me.RunwayDir)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LoadBrief)
        Me.Controls.Add(Me.Airport)
        Me.Controls.Add(Me.Volmetlbl)
        Me.Controls.Add(Me.AirportNameslbl)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Pocket RosterLog  - Airport Brief"

    End Sub

#End Region

End Class
