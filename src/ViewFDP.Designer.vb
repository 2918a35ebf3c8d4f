Partial Class ViewFDP
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LocalReportTime As System.Windows.Forms.TextBox
    Friend WithEvents RptLess30 As System.Windows.Forms.Button
    Friend WithEvents RptLess5 As System.Windows.Forms.Button
    Friend WithEvents RptMore5 As System.Windows.Forms.Button
    Friend WithEvents RptMore30 As System.Windows.Forms.Button
    Friend WithEvents SectorsMore1 As System.Windows.Forms.Button
    Friend WithEvents SectorsLess1 As System.Windows.Forms.Button
    Friend WithEvents NumberOfSectors As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MaxFDPlbl As System.Windows.Forms.Label
    Friend WithEvents Calculatebtn As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ArrMore5 As System.Windows.Forms.Button
    Friend WithEvents ArrMore30 As System.Windows.Forms.Button
    Friend WithEvents ArrLess5 As System.Windows.Forms.Button
    Friend WithEvents ArrLess30 As System.Windows.Forms.Button
    Friend WithEvents LastArrivalTime As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ArrMore1 As System.Windows.Forms.Button
    Friend WithEvents ArrLess1 As System.Windows.Forms.Button
    Friend WithEvents MinRestMore30 As System.Windows.Forms.Button
    Friend WithEvents MinRestLess30 As System.Windows.Forms.Button
    Friend WithEvents MinRest As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NextAvail As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ActualFDP As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents OffDutyMore5 As System.Windows.Forms.Button
    Friend WithEvents OffDutyMore30 As System.Windows.Forms.Button
    Friend WithEvents OffDutyLess5 As System.Windows.Forms.Button
    Friend WithEvents OffDutyLess30 As System.Windows.Forms.Button
    Friend WithEvents OffDuty As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GMTLocalMore1 As System.Windows.Forms.Button
    Friend WithEvents GMTLocalLess1 As System.Windows.Forms.Button
    Friend WithEvents GMTLocal As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CloseFDP As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu

    Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.Label1 = New System.Windows.Forms.Label
        Me.LocalReportTime = New System.Windows.Forms.TextBox
        Me.RptLess30 = New System.Windows.Forms.Button
        Me.RptLess5 = New System.Windows.Forms.Button
        Me.RptMore5 = New System.Windows.Forms.Button
        Me.RptMore30 = New System.Windows.Forms.Button
        Me.SectorsMore1 = New System.Windows.Forms.Button
        Me.SectorsLess1 = New System.Windows.Forms.Button
        Me.NumberOfSectors = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.MaxFDPlbl = New System.Windows.Forms.Label
        Me.Calculatebtn = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.ArrMore5 = New System.Windows.Forms.Button
        Me.ArrMore30 = New System.Windows.Forms.Button
        Me.ArrLess5 = New System.Windows.Forms.Button
        Me.ArrLess30 = New System.Windows.Forms.Button
        Me.LastArrivalTime = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ArrMore1 = New System.Windows.Forms.Button
        Me.ArrLess1 = New System.Windows.Forms.Button
        Me.MinRestMore30 = New System.Windows.Forms.Button
        Me.MinRestLess30 = New System.Windows.Forms.Button
        Me.MinRest = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.NextAvail = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.ActualFDP = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.OffDutyMore5 = New System.Windows.Forms.Button
        Me.OffDutyMore30 = New System.Windows.Forms.Button
        Me.OffDutyLess5 = New System.Windows.Forms.Button
        Me.OffDutyLess30 = New System.Windows.Forms.Button
        Me.OffDuty = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GMTLocalMore1 = New System.Windows.Forms.Button
        Me.GMTLocalLess1 = New System.Windows.Forms.Button
        Me.GMTLocal = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.CloseFDP = New System.Windows.Forms.Button
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 27)
        Me.Label1.Size = New System.Drawing.Size(86, 18)
        Me.Label1.Text = "Report Time (GMT)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LocalReportTime
        '
        Me.LocalReportTime.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LocalReportTime.Location = New System.Drawing.Point(95, 27)
        Me.LocalReportTime.Size = New System.Drawing.Size(37, 18)
        Me.LocalReportTime.Text = "06:00"
        '
        'RptLess30
        '
        Me.RptLess30.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RptLess30.Location = New System.Drawing.Point(138, 27)
        Me.RptLess30.Size = New System.Drawing.Size(24, 18)
        Me.RptLess30.Text = "-30"
        '
        'RptLess5
        '
        Me.RptLess5.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RptLess5.Location = New System.Drawing.Point(164, 27)
        Me.RptLess5.Size = New System.Drawing.Size(20, 18)
        Me.RptLess5.Text = "-5"
        '
        'RptMore5
        '
        Me.RptMore5.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RptMore5.Location = New System.Drawing.Point(190, 27)
        Me.RptMore5.Size = New System.Drawing.Size(20, 18)
        Me.RptMore5.Text = "+5"
        '
        'RptMore30
        '
        Me.RptMore30.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.RptMore30.Location = New System.Drawing.Point(212, 27)
        Me.RptMore30.Size = New System.Drawing.Size(24, 18)
        Me.RptMore30.Text = "+30"
        '
        'SectorsMore1
        '
        Me.SectorsMore1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SectorsMore1.Location = New System.Drawing.Point(190, 78)
        Me.SectorsMore1.Size = New System.Drawing.Size(20, 18)
        Me.SectorsMore1.Text = "+1"
        '
        'SectorsLess1
        '
        Me.SectorsLess1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.SectorsLess1.Location = New System.Drawing.Point(164, 78)
        Me.SectorsLess1.Size = New System.Drawing.Size(20, 18)
        Me.SectorsLess1.Text = "-1"
        '
        'NumberOfSectors
        '
        Me.NumberOfSectors.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.NumberOfSectors.Location = New System.Drawing.Point(95, 78)
        Me.NumberOfSectors.Size = New System.Drawing.Size(37, 18)
        Me.NumberOfSectors.Text = "0"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(3, 78)
        Me.Label2.Size = New System.Drawing.Size(86, 18)
        Me.Label2.Text = "No. of Sectors"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(3, 99)
        Me.Label3.Size = New System.Drawing.Size(86, 18)
        Me.Label3.Text = "Flt Deck Max FDP"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MaxFDPlbl
        '
        Me.MaxFDPlbl.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.MaxFDPlbl.Location = New System.Drawing.Point(95, 99)
        Me.MaxFDPlbl.Size = New System.Drawing.Size(37, 18)
        '
        'Calculatebtn
        '
        Me.Calculatebtn.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Calculatebtn.Location = New System.Drawing.Point(95, 240)
        Me.Calculatebtn.Size = New System.Drawing.Size(67, 18)
        Me.Calculatebtn.Text = "Calculate"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(72, 0)
        Me.Label4.Size = New System.Drawing.Size(100, 15)
        Me.Label4.Text = "FDP Calculator"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ArrMore5
        '
        Me.ArrMore5.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ArrMore5.Location = New System.Drawing.Point(190, 107)
        Me.ArrMore5.Size = New System.Drawing.Size(20, 18)
        Me.ArrMore5.Text = "+5"
        '
        'ArrMore30
        '
        Me.ArrMore30.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ArrMore30.Location = New System.Drawing.Point(212, 117)
        Me.ArrMore30.Size = New System.Drawing.Size(24, 18)
        Me.ArrMore30.Text = "+30"
        '
        'ArrLess5
        '
        Me.ArrLess5.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ArrLess5.Location = New System.Drawing.Point(164, 107)
        Me.ArrLess5.Size = New System.Drawing.Size(20, 18)
        Me.ArrLess5.Text = "-5"
        '
        'ArrLess30
        '
        Me.ArrLess30.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ArrLess30.Location = New System.Drawing.Point(138, 117)
        Me.ArrLess30.Size = New System.Drawing.Size(24, 18)
        Me.ArrLess30.Text = "-30"
        '
        'LastArrivalTime
        '
        Me.LastArrivalTime.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LastArrivalTime.Location = New System.Drawing.Point(95, 117)
        Me.LastArrivalTime.Size = New System.Drawing.Size(37, 18)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(3, 117)
        Me.Label5.Size = New System.Drawing.Size(86, 18)
        Me.Label5.Text = "Last Arrival Time"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ArrMore1
        '
        Me.ArrMore1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ArrMore1.Location = New System.Drawing.Point(190, 128)
        Me.ArrMore1.Size = New System.Drawing.Size(20, 18)
        Me.ArrMore1.Text = "+1"
        '
        'ArrLess1
        '
        Me.ArrLess1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ArrLess1.Location = New System.Drawing.Point(164, 128)
        Me.ArrLess1.Size = New System.Drawing.Size(20, 18)
        Me.ArrLess1.Text = "-1"
        '
        'MinRestMore30
        '
        Me.MinRestMore30.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.MinRestMore30.Location = New System.Drawing.Point(212, 192)
        Me.MinRestMore30.Size = New System.Drawing.Size(24, 18)
        Me.MinRestMore30.Text = "+30"
        '
        'MinRestLess30
        '
        Me.MinRestLess30.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.MinRestLess30.Location = New System.Drawing.Point(138, 192)
        Me.MinRestLess30.Size = New System.Drawing.Size(24, 18)
        Me.MinRestLess30.Text = "-30"
        '
        'MinRest
        '
        Me.MinRest.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.MinRest.Location = New System.Drawing.Point(95, 192)
        Me.MinRest.Size = New System.Drawing.Size(37, 18)
        Me.MinRest.Text = "12:30"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(0, 188)
        Me.Label6.Size = New System.Drawing.Size(86, 27)
        Me.Label6.Text = "Min Rest (will use Duty if greater)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NextAvail
        '
        Me.NextAvail.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.NextAvail.Location = New System.Drawing.Point(95, 219)
        Me.NextAvail.Size = New System.Drawing.Size(37, 18)
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(3, 219)
        Me.Label8.Size = New System.Drawing.Size(86, 18)
        Me.Label8.Text = "Next Available Rpt"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ActualFDP
        '
        Me.ActualFDP.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ActualFDP.Location = New System.Drawing.Point(95, 144)
        Me.ActualFDP.Size = New System.Drawing.Size(37, 18)
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(3, 144)
        Me.Label10.Size = New System.Drawing.Size(86, 18)
        Me.Label10.Text = "Actual FDP"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'OffDutyMore5
        '
        Me.OffDutyMore5.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.OffDutyMore5.Location = New System.Drawing.Point(190, 163)
        Me.OffDutyMore5.Size = New System.Drawing.Size(20, 18)
        Me.OffDutyMore5.Text = "+5"
        '
        'OffDutyMore30
        '
        Me.OffDutyMore30.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.OffDutyMore30.Location = New System.Drawing.Point(212, 163)
        Me.OffDutyMore30.Size = New System.Drawing.Size(24, 18)
        Me.OffDutyMore30.Text = "+30"
        '
        'OffDutyLess5
        '
        Me.OffDutyLess5.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.OffDutyLess5.Location = New System.Drawing.Point(164, 163)
        Me.OffDutyLess5.Size = New System.Drawing.Size(20, 18)
        Me.OffDutyLess5.Text = "-5"
        '
        'OffDutyLess30
        '
        Me.OffDutyLess30.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.OffDutyLess30.Location = New System.Drawing.Point(138, 163)
        Me.OffDutyLess30.Size = New System.Drawing.Size(24, 18)
        Me.OffDutyLess30.Text = "-30"
        '
        'OffDuty
        '
        Me.OffDuty.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.OffDuty.Location = New System.Drawing.Point(95, 163)
        Me.OffDuty.Size = New System.Drawing.Size(37, 18)
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(3, 163)
        Me.Label7.Size = New System.Drawing.Size(86, 18)
        Me.Label7.Text = "Off Duty"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GMTLocalMore1
        '
        Me.GMTLocalMore1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.GMTLocalMore1.Location = New System.Drawing.Point(190, 51)
        Me.GMTLocalMore1.Size = New System.Drawing.Size(20, 18)
        Me.GMTLocalMore1.Text = "+1"
        '
        'GMTLocalLess1
        '
        Me.GMTLocalLess1.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.GMTLocalLess1.Location = New System.Drawing.Point(164, 51)
        Me.GMTLocalLess1.Size = New System.Drawing.Size(20, 18)
        Me.GMTLocalLess1.Text = "-1"
        '
        'GMTLocal
        '
        Me.GMTLocal.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.GMTLocal.Location = New System.Drawing.Point(95, 51)
        Me.GMTLocal.Size = New System.Drawing.Size(37, 18)
        Me.GMTLocal.Text = "1"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(3, 51)
        Me.Label9.Size = New System.Drawing.Size(86, 18)
        Me.Label9.Text = "GMT > Local"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(72, 15)
        Me.Label11.Size = New System.Drawing.Size(90, 18)
        Me.Label11.Text = "(All times GMT)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CloseFDP
        '
        Me.CloseFDP.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.CloseFDP.Location = New System.Drawing.Point(190, 240)
        Me.CloseFDP.Size = New System.Drawing.Size(46, 18)
        Me.CloseFDP.Text = "Close"
        '
        'ViewFDP
        '
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.CloseFDP)
        Me.Controls.Add(Me.GMTLocalMore1)
        Me.Controls.Add(Me.GMTLocalLess1)
        Me.Controls.Add(Me.GMTLocal)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.OffDutyMore5)
        Me.Controls.Add(Me.OffDutyMore30)
        Me.Controls.Add(Me.OffDutyLess5)
        Me.Controls.Add(Me.OffDutyLess30)
        Me.Controls.Add(Me.OffDuty)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ActualFDP)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.NextAvail)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.MinRestMore30)
        Me.Controls.Add(Me.MinRestLess30)
        Me.Controls.Add(Me.MinRest)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ArrMore1)
        Me.Controls.Add(Me.ArrLess1)
        Me.Controls.Add(Me.ArrMore5)
        Me.Controls.Add(Me.ArrMore30)
        Me.Controls.Add(Me.ArrLess5)
        Me.Controls.Add(Me.ArrLess30)
        Me.Controls.Add(Me.LastArrivalTime)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Calculatebtn)
        Me.Controls.Add(Me.MaxFDPlbl)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.SectorsMore1)
        Me.Controls.Add(Me.SectorsLess1)
        Me.Controls.Add(Me.NumberOfSectors)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.RptMore5)
        Me.Controls.Add(Me.RptMore30)
        Me.Controls.Add(Me.RptLess5)
        Me.Controls.Add(Me.RptLess30)
        Me.Controls.Add(Me.LocalReportTime)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label11)
        Me.Menu = Me.MainMenu1
        Me.Text = "Pocket RosterLog - FDP Calculator"

    End Sub

#End Region

End Class
