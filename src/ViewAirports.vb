''' <summary>
''' Shows a briefing for one airport, read from a comma-separated file named after the airport code,
''' and describes the VOLMET broadcasts chosen from two combo boxes. LoadAirports resets the form,
''' reads the file's first 32 fields into Stringy(1..32) through the shared fields String1 and
''' OneInteg, and then copies fixed positions into labels and the airport's VOLMET list. Picking a
''' VOLMET in either combo calls GetVolmet, which writes a fixed frequency and station list into
''' Volmetlbl. Clicking a filled alternate label loads that airport in place of the current one, so
''' the user can move from airport to airport within the same form.
''' </summary>
Public Class ViewAirports

    ''' <summary>
    ''' Holds the last character code taken from the reader; it is only scratch space for
    ''' LoadAirports.
    ''' </summary>
    Dim OneInteg As Integer
    ''' <summary>
    ''' Holds the decoded fields by position, from 1 upward; slot 0 and slots above 33 are never
    ''' written here, and LoadAirports only reads slots 9 to 31.
    ''' </summary>
    Dim Stringy(170) As String
    ''' <summary>
    ''' Builds up the field being read. It is a form-level field, so it is reset after each stored
    ''' field and in the ArgumentException handler; otherwise leftover text would start the next
    ''' field or the next airport.
    ''' </summary>
    Dim String1 As String
    Dim String2 As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Enables InputPanel1 while the form is open. CloseAirportBrief_Click disables it again before
    ''' closing.
    ''' </summary>
    Private Sub ViewAirports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InputPanel1.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads whatever code the user typed. LoadAirports writes the same value back into
    ''' Airport.Text.
    ''' </summary>
    Private Sub LoadBrief_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadBrief.Click
        Call LoadAirports(Me.Airport.Text)
    End Sub

    ''' <summary>
    ''' Returns no value, and every caller ignores the result; all of its output goes into the
    ''' form's controls. A file that is missing or cannot be opened shows a message and leaves every
    ''' display field blank, because the outer Catch jumps past the display code.
    ''' </summary>
    Private Function LoadAirports(ByVal AirportCode As String) As String
        Dim StationFile As IO.StreamReader
        ' Writes the code back into the box so that a load started from an alternate label shows
        ' which airport is now displayed.
        Airport.Text = AirportCode

        ' Blanks every display field before the file is opened. A failed load therefore never
        ' leaves the previous airport's details on screen.
        ATISlbl.Text = ""
        Alt1.Text = ""
        Alt2.Text = ""
        Alt3.Text = ""
        Alt4.Text = ""
        Me.AirportVolmetscmbo.Items.Clear()
        RunwayDir.Text = ""
        RunwayLen.Text = ""
        Me.VolmetAllcmbo.Text = ""
        AirportNameslbl.Text = ""

        Me.StationsVolmetslbl.Text = Airport.Text + "'s VOLMETs"
        ' Clears slots 1 to 33 so that a short file cannot leave values from the previous airport
        ' in slots it does not reach.
        Array.Clear(Stringy, 1, 33)

        Dim n As Integer
        n = 1
        Try
            ' The path is relative and built from the code as typed. A code that has no matching
            ' .rlt file raises an exception, which the outer Catch handles.
            StationFile = New System.IO.StreamReader("My Documents\RosterLog\Airports\" + AirportCode + ".rlt")
            Array.Clear(Stringy, 1, 33)
            Try
                ' Reads exactly 32 fields, into slots 1 to 32; anything after the 32nd comma is
                ' ignored.
                Do Until n = 33
                    ' Character 34 is a double quote and 35 is '#'. Either one is dropped before
                    ' the field starts.
                    If StationFile.Peek = 34 Or StationFile.Peek = 35 Then
                        'this looks at the quotation mark at the start of the line and moves on past it
                        OneInteg = StationFile.Read()
                    End If
                    ' A second leading quote is dropped as well, which is what makes an empty
                    ' field work. Example: for the input "", the first quote is skipped here and
                    ' the second one in this step, then the comma stops the inner loop at once,
                    ' and the slot is set to "".
                    If StationFile.Peek = 34 Then
                        'this looks at the quotation mark at the start of the CRLF and moves on past it
                        OneInteg = StationFile.Read()
                    End If
                    ' Reads up to, but not including, the next comma (44). Only quotes and '#' are
                    ' removed; any other character, including a line break, becomes part of the
                    ' field. If no comma ever comes, this loop does not stop on its own, and
                    ' reading ends only if the ArgumentException handler is reached.
                    Do While StationFile.Peek <> 44

                        'This is the main read/decode routine
                        'Read input string and convert to ascii - (Char)
                        OneInteg = StationFile.Read()
                        ' Example: for the input "AB", the leading quote has already been skipped,
                        ' so A and then B are appended. The quote after B is dropped in the next
                        ' step, and the comma ends the loop, giving "AB".
                        String1 = String1 & Chr(OneInteg)
                        ' Drops at most one quote or '#' after each character, so a closing quote
                        ' never reaches the field text.
                        If StationFile.Peek = 34 Or StationFile.Peek = 35 Then
                            'this looks at the quotation marks at the start of the line and moves on past it
                            OneInteg = StationFile.Read()
                        End If
                    Loop
                    ' Consumes the comma so that the next field starts on its first real
                    ' character.
                    OneInteg = StationFile.Read()     'flushes comma marker out of system
                    Stringy(n) = String1
                    String1 = ""
                    n = n + 1
                Loop
            Catch ex As ArgumentException
                ' An ArgumentException while decoding stops reading. Slots that were already
                ' filled are kept, and the partial text is thrown away so it cannot leak into a
                ' later load.
                String1 = ""

            End Try
            StationFile.Close()
        Catch ex As Exception
            ' Any other failure, such as opening the file, is reported as "not found" whatever the
            ' cause.
            MessageBox.Show(Airport.Text + " not found.", "Pocket RosterLog")

            GoTo leave
        End Try

        ' Fixed positions: slots 9 and 10 are the two ATIS lines, and slots 11 to 14 are the
        ' alternates that the Alt labels make clickable.
        ATISlbl.Text = Stringy(9) + vbCrLf + Stringy(10)

        Alt1.Text = Stringy(11)
        Alt2.Text = Stringy(12)
        Alt3.Text = Stringy(13)
        Alt4.Text = Stringy(14)

        ' Runway data is stored as direction-then-length pairs in slots 15 to 20, so odd slots go
        ' to RunwayDir and even slots go to RunwayLen, keeping each runway on the same line in
        ' both labels.
        RunwayDir.Text = Stringy(15) + vbCrLf + Stringy(17) + vbCrLf + Stringy(19)

        RunwayLen.Text = Stringy(16) + vbCrLf + Stringy(18) + vbCrLf + Stringy(20)

        ' Slots 21 to 28 become the airport's VOLMET list. Empty slots are still added as blank
        ' entries, so the list always has eight items.
        AirportVolmetscmbo.Items.Add(Stringy(21))
        AirportVolmetscmbo.Items.Add(Stringy(22))
        AirportVolmetscmbo.Items.Add(Stringy(23))
        AirportVolmetscmbo.Items.Add(Stringy(24))
        AirportVolmetscmbo.Items.Add(Stringy(25))
        AirportVolmetscmbo.Items.Add(Stringy(26))
        AirportVolmetscmbo.Items.Add(Stringy(27))
        AirportVolmetscmbo.Items.Add(Stringy(28))
        ' Shows slot 21 as the default VOLMET name in the box.
        AirportVolmetscmbo.Text = Stringy(21)

        ' Slot 31 is shown above slot 30. Slots 1 to 8, 29 and 32 are read from the file but not
        ' displayed by this form.
        AirportNameslbl.Text = Stringy(31) + vbCrLf + Stringy(30)

' The failure path jumps here, skipping every display assignment so the fields stay blank.
leave:
    End Function

    Private Sub CloseAirportBrief_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAirportBrief.Click
        ' Disables the input panel before the form closes.
        InputPanel1.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns no value; its only effect is to set Volmetlbl. The text is the name followed by its
    ''' frequency, then a line break, then the stations it broadcasts for.
    ''' </summary>
    Private Function GetVolmet(ByVal VolName As String) As String
        ' Matches the whole name exactly as it appears in the combo box or the airport file,
        ' spacing included: "Frankfurt 1" finds a case, but "Frankfurt1" falls through to Case
        ' Else.
        Select Case VolName
            Case "Algiers"
                Volmetlbl.Text = "Algiers  126.800" & vbCrLf & "Algiers, Annaba, Constantine, Oran, Tunis, Madrid, Barcelona, Palma, Marseille, Nice"
            Case "Alicante"
                Volmetlbl.Text = "Alicante  126.000" & vbCrLf & "Madrid, Palma, Malaga, Valencia, Alicante, Ibiza, Granada, Algiers, Oran"
            Case "Amsterdam"
                Volmetlbl.Text = "Amsterdam  126.200" & vbCrLf & "Amsterdam, Rotterdam, Brussels, Dusseldorf, Paris(CDG), Heathrow, Gatwick, Copenhagen, Hamberg"
            Case "Ankara"
                Volmetlbl.Text = "Ankara  127.000" & vbCrLf & "Ankara, Istanbul, Izmir, Beirut"
            Case "Athens"
                Volmetlbl.Text = "Athens  127.800" & vbCrLf & "Athens, Salonika, Andravida, Rhodes, Iraklion, Kerkyra, Larnaca, Cairo, Istanbul"
            Case "Barcelona"
                Volmetlbl.Text = "Barcelona  127.600" & vbCrLf & "Madrid, Barcelona, Palma, Malaga, Ibiza, Gerona, Minorca, Toulouse, Marseille"
            Case "Belgrade"
                Volmetlbl.Text = "Belgrade  126.400" & vbCrLf & "Belgrade, Zagreb, Dubrovnik, Vienna, Budapest, Bucharest, Sofia, Salonika"
            Case "Berlin"
                Volmetlbl.Text = "Berlin  128.400" & vbCrLf & "Berlin(Schoenefeld), Berlin(Templehof) , Berlin(Tegel), Dresden, Leipzig, Prague, Copenhagen, Warsaw, Vienna"
            Case "Bodo"
                Volmetlbl.Text = "Bodo  124.250" & vbCrLf & "Oslo, Trondheim, Bodo, Harstad/Narvik, Andoya, Bardufoss, Tromso, Alta"
            Case "Bordeaux"
                Volmetlbl.Text = "Bordeaux  126.400" & vbCrLf & "Bordeaux, Toulouse, Paris(CDG), Paris(Orly), Madrid, Barcelona, Palma, Lisbon, Geneva"
            Case "Bratislava"
                Volmetlbl.Text = "Bratislava  126.200" & vbCrLf & "Bratislava, Prague, Kosice, Poprad"
            Case "Bremen"
                Volmetlbl.Text = "Bremen  127.400" & vbCrLf & "Hanover, Hamburg, Bremen, Cologne, Frankfurt, Berlin(Templehof), Berlin(Tegel), Amsterdam, Copenhagen"
            Case "Brindisi"
                Volmetlbl.Text = "Brindisi  127.600" & vbCrLf & "Brindisi, Pisa, Rome(FCO), Rome(CIA), Naples, Athens, Salonika, Kerkyra, Andravida"
            Case "Brussels"
                Volmetlbl.Text = "Brussels  127.800" & vbCrLf & "Brussels, Ostend, Heathrow, Luxemburg, Amsterdam, Paris(Orly), Frankfurt, Cologne, Dusseldorf"
            Case "Bucharest"
                Volmetlbl.Text = "Bucharest  126.800" & vbCrLf & "Bucharest(Otopeni), Bucharest(Baneasa), Constanta, Timisoara, Belgrade, Sofia, Kyiv, Istanbul, Budapest"
            Case "Budapest"
                Volmetlbl.Text = "Budapest  127.400" & vbCrLf & "Budapest, Prague, Bratislava, Arad, Bucharest(Otopeni), Belgrade, Sofia, Warsaw, Vienna"
            Case "Cairo"
                Volmetlbl.Text = "Cairo  126.200" & vbCrLf & "Cairo, Alexandria, Aswan, Luxor, Beirut, Damascus, Nicosia, Athens, Ben Ghazi, Khartoum, Jeddah"
            Case "Casablanca"
                Volmetlbl.Text = "Casablanca  127.600" & vbCrLf & "Casablanca, Rabat, Marrakech, Tangier, Agadir, Ouja, Gran Canaria, Malaga, Seville"
            Case "Copenhagen"
                Volmetlbl.Text = "Copenhagen  127.000" & vbCrLf & "Copenhagen, Billund, Alborg, Hamburg, Malmo, Gothenburg, Stockholm(Arlanda), Oslo, Stavanger"
            Case "Dublin"
                Volmetlbl.Text = "Dublin  127.000" & vbCrLf & "Dublin, Shannon, Cork, Belfast(Aldergrove), Glasgow, Prestwick, Manchester, Heathrow, Gatwick"
            Case "Ekofisk"
                Volmetlbl.Text = "Ekofisk  118.975" & vbCrLf & "Stavanger, Haugesund, Farsund(Lista)"
            Case "Frankfurt 1"
                Volmetlbl.Text = "Frankfurt 1  127.600" & vbCrLf & "Frankfurt, Brussels, Amsterdam, Zurich, Geneva, Basle, Vienna, Prague, Paris(CDG)"
            Case "Frankfurt 2"
                Volmetlbl.Text = "Frankfurt 2  135.775" & vbCrLf & "Frankfurt, Cologne, Dusseldorf, Stuttgart, Nuenburg, Munich, Hamburg, Berlin(Templehof), Berlin(Tegel)"
            Case "Geneva"
                Volmetlbl.Text = "Geneva  126.800" & vbCrLf & "Geneva, Zurich, Basle, Nice, Lyons, Paris(CDG), Paris(Orly), Milan(Linate), Milan(Malpensa)"
            Case "Helsinki"
                Volmetlbl.Text = "Helsinki  128.400" & vbCrLf & "Helsinki, Tampere, Turku, Stockholm(Arlanda), St Petersburg, Tallin, Kuopio, Oulu, Vaasa"
            Case "Innsbruck"
                Volmetlbl.Text = "Innsbruck  130.475" & vbCrLf & "Innsbruck, Salzburg, Klagenfurt, Linz, Munich, Zurich, Altenrhien, Friedrichshafen, Alpe Rauz, Patscherkofel, Gerlos, Kufstein, Zell am Zee, Bolzano"
            Case "Istanbul"
                Volmetlbl.Text = "Istanbul  127.400" & vbCrLf & "Istanbul(Ataturk), Ankara(Esenboga), Izmir(Adnan Menderes), Antalya, Dalaman, Athens, Sofia, Bucarest"
            Case "Jonkoping"
                Volmetlbl.Text = "Jonkoping  127.200" & vbCrLf & "Stockholm(Arlanda), Stockholm((Bromma), Malmo, Gothenburg(Landvetter), Visby, Jonkoping, Karlstad, Halmstad, Angelholm, Ronneby, Kalmar, Norrkoping(Kungsangen)"
            Case "Khmelnytskyi"
                Volmetlbl.Text = "Khmelnytskyi  126.375" & vbCrLf & "Bratislava, Ivan-Frankivsk, Budapest, Chernivtsi, Ivano-Frankivsk, Lviv, Odesa, Rivne, Warsaw"
            Case "Klagenfurt"
                Volmetlbl.Text = "Klagenfurt  122.275" & vbCrLf & "Klagenfurt, Graz, Zell am See, Felbertauern, Lavant bei Lienz, Spittal/Drau, Neumarkter, Sattel, Sonnoblick, Materndauf, Schoberpass, Zeltweg, Aigen/Ennstal"
            Case "Kyiv"
                Volmetlbl.Text = "Kyiv  129.375" & vbCrLf & "Kyiv(Boryspil), Lviv, Minsk 2, Moscow(Sheremetyevo), Moscow(Vnukovo), Odesa, Riga"
            Case "Las Palmas"
                Volmetlbl.Text = "Las Palmas  126.200" & vbCrLf & "Las Palmas, Tenerife(North), Tenerife(South), Funchal, Lanzarote, Casablanca, Marrakech, Agadir, Madrid, Lisbon"
            Case "Lisbon"
                Volmetlbl.Text = "Lisbon  126.400" & vbCrLf & "Lisbon, Porto, Faro, Seville, Madrid, Las Palmas, Tenerife (South), Madeira, Porto Santo"
            Case "London North"
                Volmetlbl.Text = "London North  126.600" & vbCrLf & "Teeside, Humberside, Isle of Man, Leeds, Liverpool, Gatwick, Manchester, Newcastle, East Midlands"
            Case "London Main"
                Volmetlbl.Text = "London Main  135.375" & vbCrLf & "Amsterdam, Brussels, Dublin, Glasgow, Gatwick, Heathrow, Stansted, Manchester, Paris(CDG)"
            Case "London South"
                Volmetlbl.Text = "London South  128.600" & vbCrLf & "Birmingham, Bournemouth, Bristol, Cardiff, Jersey, Luton, Norwich, Southampton, Southend"
            Case "Madrid"
                Volmetlbl.Text = "Madrid  126.200" & vbCrLf & "Madrid, Barcelona, Seville, Malaga, Valencia, Alicante, Bilbao, Lisbon, Bordeaux"
            Case "Malta"
                Volmetlbl.Text = "Malta  126.800" & vbCrLf & "Rome, Naples, Palermo, Catania, Tunis, Tripoli, Benghazi, Malta"
            Case "Marseille"
                Volmetlbl.Text = "Marseille  127.400" & vbCrLf & "Marseille, Nice, Lyon, Geneva, Paris(CDG), Rome(Fiumicino), Milan(Linate), Palma, Barcelona"
            Case "Milan"
                Volmetlbl.Text = "Milan  126.600" & vbCrLf & "Milan(Linate), Milan(Malpensa), Turin, Genoa, Venice, Pisa, Rome(Fiumicino), Bergamo, Nice"
            Case "Minsk 2"
                Volmetlbl.Text = "Minsk 2  126.675" & vbCrLf & "Kyiv(Boryspil), Warsaw, Riga, Moscow(Sheremetyevo), Moscow(Vnukovo), Frankfurt(Main), Gomel, Brest"
            Case "Moscow"
                Volmetlbl.Text = "Moscow  127.875" & vbCrLf & "Moscow(Vnukovo), Moscow(Domodedovo), St Petersburg, Minsk, Kyiv, Nizhny, Novgorod, Samara, Riga, Ulyanovsk"
            Case "Nicosia"
                Volmetlbl.Text = "Nicosia  127.200" & vbCrLf & "Larnaca, Pafos, Athens, Rhodes, Beirut, Damascus, Ankara, Istanbul, Tel Aviv"
            Case "Oslo"
                Volmetlbl.Text = "Oslo  128.600" & vbCrLf & "Oslo, Bergen, Stavanger, Kristiansand, Gothenburg(Landvetter), Copenhagen(Kastrup), Stockholm(Arlanda)"
            Case "Paris"
                Volmetlbl.Text = "Paris  126.000" & vbCrLf & "Paris(CDG), Paris(Orly), Lyon(St Exupery), Geneva, Zurich, Heathrow, Gatwick, Brussels, Amsterdam"
            Case "Pisa"
                Volmetlbl.Text = "Pisa  128.400" & vbCrLf & "Pisa, Venice, Ronchi dei Legionari, Bologna, Rimini, Zurich, Geneva, Basle, Munich"
            Case "Prague"
                Volmetlbl.Text = "Prague  128.600" & vbCrLf & "Berlin(Schoenefeld), Bratislava, Budapest, Frankfurt, Munich, Prague, Warsaw, Zurich"
            Case "Riga"
                Volmetlbl.Text = "Riga  127.650" & vbCrLf & "Riga, Vilnius, Tallinn, Stockholm(Arlanda), Moscow(Sheremetyevo), St Petersburg"
            Case "Rome"
                Volmetlbl.Text = "Rome  126.000" & vbCrLf & "Rome(Ciampino), Rome(Fiumicino), Naples, Catania, Palermo, Milan(Linate), Milan(Malpensa), Malta, Tunis"
            Case "St Petersburg"
                Volmetlbl.Text = "St Petersburg  125.875" & vbCrLf & "St Petersburg, Moscow(Sheremetyevo), Moscow(Vnukovo), Kyiv(Boryspil), Minsk, Helsinki, Stockholm(Arlanda), Warsaw"
            Case "Santiago"
                Volmetlbl.Text = "Santiago  126.600" & vbCrLf & "Madrid, Barcelona, Asturias, Santiago, Lisbon, Porto, Faro, Brest, Nantes"
            Case "Scottish"
                Volmetlbl.Text = "Scottish  125.725" & vbCrLf & "Aberdeen, Belfast(Aldergrove), Edinburgh, Glasgow, Inverness, Heathrow, Prestwick, Stornoway, Sumburgh"
            Case "Seville"
                Volmetlbl.Text = "Seville  127.000" & vbCrLf & "Madrid, Seville, Malaga, Gibraltar, Lisbon, Faro, Casablanca, Tangier, Rabat"
            Case "Simferopol"
                Volmetlbl.Text = "Simferopol  128.125" & vbCrLf & "Chisinau, Dnipropetrovsk, Istanbul, Kryvyi Rih, Mykolaiv, Odesa, Simferopol, Sochi"
            Case "Skopje"
                Volmetlbl.Text = "Skopje  124.325" & vbCrLf & "Skopje, Ohrid, Belgrade, Sofia, Salonika, Triana"
            Case "Sofia"
                Volmetlbl.Text = "Sofia  126.600" & vbCrLf & "Sofia, Varna, Burgas, Budapest(Ferihegy), Budapest(Otopeni), Belgrade, Salonika(Makedonia), Istanbul(Ataturk)"
            Case "Stockholm"
                Volmetlbl.Text = "Stockholm  127.600" & vbCrLf & "Stockholm(Arlanda), Stockholm(Skavsta), Norrkoping(Kungsangen), Malmo, Copenhagen(Kastrup), Gothenburg(Landvetter), Oslo, Helsinki, Turku, Visby"
            Case "Sundsvall"
                Volmetlbl.Text = "Sundsvall  127.800" & vbCrLf & "Stockholm(Arlanda), Stockholm(Bromma), Sundsvall, Umea, Ostersund, Ornskoldsvik, Skelleftea, Lulea, Kiruna, Kramfors, Gallivare"
            Case "Tel Aviv"
                Volmetlbl.Text = "Tel Aviv  126.800" & vbCrLf & "Athens, Eilat, Jerusalem, Larnaca, Ovda, Tel Aviv(Ben Gurion)"
            Case "Tunis"
                Volmetlbl.Text = "Tunis  126.600" & vbCrLf & "Tunis(Carthage), Djerba(Zarzis), Monastir(Habib Bourguiba), Sfax(Thyna), Tabarka(7 November), Tozeur(Nefta)"
            Case "Vienna"
                Volmetlbl.Text = "Vienna  126.000" & vbCrLf & "Vienna(Schwechat), Linz, Salzburg, Graz, Klagenfurt, Bratislava, Budapest, Zagreb, Munich"
            Case "Warsaw"
                Volmetlbl.Text = "Warsaw  127.600" & vbCrLf & "Warsaw, Poznan, Gdansk, Moscow(Sheremetyevo), Budapest, Prague, Berlin(Schoenefeld), Copenhagen, Stockholm(Arlanda)"
            Case "Zagreb"
                Volmetlbl.Text = "Zagreb  127.800" & vbCrLf & "Zagreb, Dubrovnik, Split Rijeka, Ljubljana, Sarajevo, Belgrade, Zurich, Munich, Frankfurt"
            Case "Zurich"
                Volmetlbl.Text = "Zurich  127.200" & vbCrLf & "Zurich, Geneva, Basle, Frankfurt, Munich, Stuttgart, Milan(Malpensa), Milan(Linate), Lugano"
            ' Any unlisted name, including an empty one, replaces the previous description with
            ' this notice.
            Case Else
                Volmetlbl.Text = "Volmet not recognised."
        End Select
    End Function

    ''' <summary>
    ''' Fires on a change of selection, so the description always follows the chosen name.
    ''' </summary>
    Private Sub VolmetAllcmbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VolmetAllcmbo.SelectedIndexChanged
        Call GetVolmet(VolmetAllcmbo.Text)
    End Sub

    ''' <summary>
    ''' Uses the same lookup for the current airport's list. A blank entry from an empty file slot
    ''' shows the "not recognised" notice.
    ''' </summary>
    Private Sub AirportVolmetscmbo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirportVolmetscmbo.SelectedIndexChanged
        Call GetVolmet(AirportVolmetscmbo.Text)
    End Sub

    Private Sub Alt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alt1.Click
        ' An empty label means that alternate slot was blank or that no airport is loaded. Passing
        ' it on would try to open a file named only ".rlt" and show the "not found" message.
        If Alt1.Text = "" Then
            'do nothing
        Else
            Call LoadAirports(Me.Alt1.Text)
        End If
    End Sub

    Private Sub Alt2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alt2.Click
        If Alt2.Text = "" Then
            'do nothing
        Else
            Call LoadAirports(Me.Alt2.Text)
        End If
    End Sub

    Private Sub Alt3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alt3.Click
        If Alt3.Text = "" Then
            'do nothing
        Else
            Call LoadAirports(Me.Alt3.Text)
        End If
    End Sub

    Private Sub Alt4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alt4.Click
        If Alt4.Text = "" Then
            'do nothing
        Else
            Call LoadAirports(Me.Alt4.Text)
        End If
    End Sub

    Private Sub EditAirport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditAirport.Click
        ' Opens a new, non-modal editor on every click. This form does not reload afterwards, so
        ' changes show only after the airport is loaded again.
        Dim AirportEdit As New EditAirports
        AirportEdit.Show()
    End Sub
End Class
