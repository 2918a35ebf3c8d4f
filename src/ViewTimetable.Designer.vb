Partial Class ViewTimetable
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FltNo As System.Windows.Forms.TextBox
    Friend WithEvents LoadTimetable As System.Windows.Forms.Button
    Friend WithEvents CloseTimetable As System.Windows.Forms.Button
    Friend WithEvents Routelbl As System.Windows.Forms.Label
    Friend WithEvents Periodscmbo As System.Windows.Forms.ComboBox
    Friend WithEvents Dayslbl As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.FltNo = New System.Windows.Forms.TextBox
        Me.LoadTimetable = New System.Windows.Forms.Button
        Me.CloseTimetable = New System.Windows.Forms.Button
        Me.Routelbl = New System.Windows.Forms.Label
        Me.Periodscmbo = New System.Windows.Forms.ComboBox
        Me.Dayslbl = New System.Windows.Forms.Label
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label1.Location = New System.Drawing.Point(70, 0)
        Me.Label1.Size = New System.Drawing.Size(100, 14)
        Me.Label1.Text = "Timetable Check"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(70, 14)
        Me.Label2.Size = New System.Drawing.Size(100, 14)
        Me.Label2.Text = "(All times GMT)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FltNo
        '
        Me.FltNo.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.FltNo.Location = New System.Drawing.Point(3, 3)
        Me.FltNo.Size = New System.Drawing.Size(32, 17)
        '
        'LoadTimetable
        '
        Me.LoadTimetable.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.LoadTimetable.Location = New System.Drawing.Point(38, 3)
        Me.LoadTimetable.Size = New System.Drawing.Size(32, 17)
        Me.LoadTimetable.Text = "Load"
        '
        'CloseTimetable
        '
        Me.CloseTimetable.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.CloseTimetable.Location = New System.Drawing.Point(205, 3)
        Me.CloseTimetable.Size = New System.Drawing.Size(32, 17)
        Me.CloseTimetable.Text = "Close"
        '
        'Routelbl
        '
        Me.Routelbl.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Routelbl.Location = New System.Drawing.Point(8, 32)
        Me.Routelbl.Size = New System.Drawing.Size(224, 29)
        Me.Routelbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Periodscmbo
        '
        Me.Periodscmbo.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Periodscmbo.Location = New System.Drawing.Point(50, 64)
        Me.Periodscmbo.Size = New System.Drawing.Size(140, 18)
        '
        'Dayslbl
        '
        Me.Dayslbl.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Dayslbl.Location = New System.Drawing.Point(8, 90)
        Me.Dayslbl.Size = New System.Drawing.Size(224, 100)
        Me.Dayslbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ViewTimetable
        '
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.Dayslbl)
        Me.Controls.Add(Me.Periodscmbo)
        Me.Controls.Add(Me.Routelbl)
        Me.Controls.Add(Me.CloseTimetable)
        Me.Controls.Add(Me.LoadTimetable)
        Me.Controls.Add(Me.FltNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.MainMenu1
        Me.Text = "Pocket RosterLog - Timetable Check"

    End Sub

#End Region

End Class
