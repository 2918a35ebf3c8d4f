' Starts the application with this form as its main window and sets up the form's starting state.
' The constructor gives its fields their starting values before calling InitializeComponent, so
' those values are already in place while the designer-built controls are created. Disposal passes
' straight through to the base form.
Partial Public Class FlightReport
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Application.Run shows the new form and runs its message loop on this thread, returning only
	''' once the form closes.
	''' </summary>
	Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New FlightReport())
    End Sub 'Main

 
	''' <summary>
	''' Field setup comes before InitializeComponent; moving it after would leave these fields at
	''' their defaults while the controls are being built.
	''' </summary>
	Public Sub New()
        MyBase.New()

        ' An upper bound of 10 gives 11 elements, indices 0 through 10, each starting as Nothing.
        Vol = New String(10) {}
        ' Unlike PlannedDuty below, this starts as Nothing rather than as an empty string.
        StandbyDuty = Nothing
        ' SectorB4 and TabHistory start as the text "1" and "0".
        SectorB4 = "1"
        TabHistory = "0"
        DenySave = 0
        PlannedDuty = ""
        ' An upper bound of 170 gives 171 elements, indices 0 through 170, all starting as
        ' Nothing.
        Stringy = New String(170) {}
        ' The next 140 assignments cover seven day prefixes, each with a Dep and a Des field for
        ' slots 1 to 10, so none of them starts as Nothing.
        MonDep1 = ""
        MonDes1 = ""
        TueDep1 = ""
        TueDes1 = ""
        WedDep1 = ""
        WedDes1 = ""
        ThurDep1 = ""
        ThurDes1 = ""
        FriDep1 = ""
        FriDes1 = ""
        SatDep1 = ""
        SatDes1 = ""
        SunDep1 = ""
        SunDes1 = ""
        MonDep2 = ""
        MonDes2 = ""
        TueDep2 = ""
        TueDes2 = ""
        WedDep2 = ""
        WedDes2 = ""
        ThurDep2 = ""
        ThurDes2 = ""
        FriDep2 = ""
        FriDes2 = ""
        SatDep2 = ""
        SatDes2 = ""
        SunDep2 = ""
        SunDes2 = ""
        MonDep3 = ""
        MonDes3 = ""
        TueDep3 = ""
        TueDes3 = ""
        WedDep3 = ""
        WedDes3 = ""
        ThurDep3 = ""
        ThurDes3 = ""
        FriDep3 = ""
        FriDes3 = ""
        SatDep3 = ""
        SatDes3 = ""
        SunDep3 = ""
        SunDes3 = ""
        MonDep4 = ""
        MonDes4 = ""
        TueDep4 = ""
        TueDes4 = ""
        WedDep4 = ""
        WedDes4 = ""
        ThurDep4 = ""
        ThurDes4 = ""
        FriDep4 = ""
        FriDes4 = ""
        SatDep4 = ""
        SatDes4 = ""
        SunDep4 = ""
        SunDes4 = ""
        MonDep5 = ""
        MonDes5 = ""
        TueDep5 = ""
        TueDes5 = ""
        WedDep5 = ""
        WedDes5 = ""
        ThurDep5 = ""
        ThurDes5 = ""
        FriDep5 = ""
        FriDes5 = ""
        SatDep5 = ""
        SatDes5 = ""
        SunDep5 = ""
        SunDes5 = ""
        MonDep6 = ""
        MonDes6 = ""
        TueDep6 = ""
        TueDes6 = ""
        WedDep6 = ""
        WedDes6 = ""
        ThurDep6 = ""
        ThurDes6 = ""
        FriDep6 = ""
        FriDes6 = ""
        SatDep6 = ""
        SatDes6 = ""
        SunDep6 = ""
        SunDes6 = ""
        MonDep7 = ""
        MonDes7 = ""
        TueDep7 = ""
        TueDes7 = ""
        WedDep7 = ""
        WedDes7 = ""
        ThurDep7 = ""
        ThurDes7 = ""
        FriDep7 = ""
        FriDes7 = ""
        SatDep7 = ""
        SatDes7 = ""
        SunDep7 = ""
        SunDes7 = ""
        MonDep8 = ""
        MonDes8 = ""
        TueDep8 = ""
        TueDes8 = ""
        WedDep8 = ""
        WedDes8 = ""
        ThurDep8 = ""
        ThurDes8 = ""
        FriDep8 = ""
        FriDes8 = ""
        SatDep8 = ""
        SatDes8 = ""
        SunDep8 = ""
        SunDes8 = ""
        MonDep9 = ""
        MonDes9 = ""
        TueDep9 = ""
        TueDes9 = ""
        WedDep9 = ""
        WedDes9 = ""
        ThurDep9 = ""
        ThurDes9 = ""
        FriDep9 = ""
        FriDes9 = ""
        SatDep9 = ""
        SatDes9 = ""
        SunDep9 = ""
        SunDes9 = ""
        MonDep10 = ""
        MonDes10 = ""
        TueDep10 = ""
        TueDes10 = ""
        WedDep10 = ""
        WedDes10 = ""
        ThurDep10 = ""
        ThurDes10 = ""
        FriDep10 = ""
        FriDes10 = ""
        SatDep10 = ""
        SatDes10 = ""
        SunDep10 = ""
        SunDes10 = ""

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub 'New
    #Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Only forwards to the base form's Dispose, which releases the form's resources.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub 'Dispose

#End Region

End Class
