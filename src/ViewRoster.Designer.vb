Partial Class ViewRoster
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CloseRoster As System.Windows.Forms.Button
    Friend WithEvents ForwardAWeek As System.Windows.Forms.Button
    Friend WithEvents BackAWeek As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CloseRoster = New System.Windows.Forms.Button
        Me.ForwardAWeek = New System.Windows.Forms.Button
        Me.BackAWeek = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(70, 0)
        Me.Label1.Size = New System.Drawing.Size(100, 14)
        Me.Label1.Text = "View Roster"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(70, 14)
        Me.Label2.Size = New System.Drawing.Size(100, 14)
        Me.Label2.Text = "(All times UK local)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CloseRoster
        '
        Me.CloseRoster.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.CloseRoster.Location = New System.Drawing.Point(205, 3)
        Me.CloseRoster.Size = New System.Drawing.Size(32, 17)
        Me.CloseRoster.Text = "Close"
        '
        'ForwardAWeek
        '
        Me.ForwardAWeek.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.ForwardAWeek.Location = New System.Drawing.Point(167, 3)
        Me.ForwardAWeek.Size = New System.Drawing.Size(32, 17)
        Me.ForwardAWeek.Text = ">>"
        '
        'BackAWeek
        '
        Me.BackAWeek.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.BackAWeek.Location = New System.Drawing.Point(41, 3)
        Me.BackAWeek.Size = New System.Drawing.Size(32, 17)
        Me.BackAWeek.Text = "<<"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(3, 26)
        Me.Panel1.Size = New System.Drawing.Size(237, 242)
        '
        'ViewRoster
        '
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BackAWeek)
        Me.Controls.Add(Me.ForwardAWeek)
        Me.Controls.Add(Me.CloseRoster)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.MainMenu1
        Me.Text = "Pocket RosterLog - View Roster"

    End Sub

#End Region

End Class
