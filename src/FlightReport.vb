Partial Public Class FlightReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These three Back/Forward pairs cover day, week and month, with BackMonthbtn and
    ''' ForwardMonthbtn declared further down. Each is a WithEvents field, so a handler that names
    ''' it in a Handles clause is attached to whatever control the field holds. Assigning a new
    ''' control to the field moves that handler onto the new control.
    ''' </summary>
    Friend WithEvents BackDaybtn As System.Windows.Forms.Button
    Friend WithEvents ForwardDaybtn As System.Windows.Forms.Button
    Friend WithEvents ForwardWeekbtn As System.Windows.Forms.Button
    Friend WithEvents BackWeekbtn As System.Windows.Forms.Button
    ''' <summary>
    ''' RptDate is declared as a Button, not a Label like the value fields around it, so it raises
    ''' Click and can take focus.
    ''' </summary>
    Friend WithEvents RptDate As System.Windows.Forms.Button
    ''' <summary>
    ''' Most value labels in this run have a separate partner control whose name ends in lbl.
    ''' Hiding, moving or clearing one leaves its partner unchanged.
    ''' </summary>
    Friend WithEvents FlyToday As System.Windows.Forms.Label
    Friend WithEvents FlyTodaylbl As System.Windows.Forms.Label
    Friend WithEvents Fly28 As System.Windows.Forms.Label
    Friend WithEvents Fly28lbl As System.Windows.Forms.Label
    Friend WithEvents DutyToday As System.Windows.Forms.Label
    Friend WithEvents DutyTodaylbl As System.Windows.Forms.Label
    Friend WithEvents Duty7 As System.Windows.Forms.Label
    Friend WithEvents Duty7lbl As System.Windows.Forms.Label
    Friend WithEvents Duty14 As System.Windows.Forms.Label
    Friend WithEvents Duty14lbl As System.Windows.Forms.Label
    Friend WithEvents Duty28 As System.Windows.Forms.Label
    Friend WithEvents Duty28lbl As System.Windows.Forms.Label
    ''' <summary>
    ''' NextAc pairs by position with NextActlbl, whose stem is spelled differently, so a search by
    ''' the shared stem misses this pair.
    ''' </summary>
    Friend WithEvents NextAc As System.Windows.Forms.Label
    Friend WithEvents NextActlbl As System.Windows.Forms.Label
    Friend WithEvents NextAv As System.Windows.Forms.Label
    ''' <summary>
    ''' Label13, Label11, Label4 and Label14 keep designer-style numbered names, so code must reach
    ''' them by these exact names.
    ''' </summary>
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ODty As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents AFDP As System.Windows.Forms.Label
    Friend WithEvents AFDPlbl As System.Windows.Forms.Label
    Friend WithEvents MFDP As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RptTime As System.Windows.Forms.Label
    Friend WithEvents ReportTimelbl As System.Windows.Forms.Label
    ''' <summary>
    ''' Five TabPage fields are declared: Othertab, Notestab, FltRpttab, Sectorstab and Commentstab.
    ''' They sit beside the single TabControl1.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Othertab As System.Windows.Forms.TabPage
    Friend WithEvents Notestab As System.Windows.Forms.TabPage
    ''' <summary>
    ''' These three warning Panels have names that line up with FltRpttab, Notestab and Othertab.
    ''' Being containers, each can be shown or hidden together with any controls placed on it.
    ''' </summary>
    Friend WithEvents FltRptWarn As System.Windows.Forms.Panel
    Friend WithEvents NotesWarn As System.Windows.Forms.Panel
    Friend WithEvents OtherDetailsWarn As System.Windows.Forms.Panel
    ''' <summary>
    ''' MainMenu and MenuItem are the older Windows Forms menu classes, not MenuStrip and
    ''' ToolStripMenuItem. Menu code for this form therefore works through MenuItem.Click and the
    ''' form's Menu property.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The eight S1 buttons form a grid of A or D, More or Less, and a step of 1 or 5. Each is its
    ''' own WithEvents field, so each needs its own handler or must be listed in a shared handler's
    ''' Handles clause.
    ''' </summary>
    Friend WithEvents S1AMore1 As System.Windows.Forms.Button
    Friend WithEvents S1DMore1 As System.Windows.Forms.Button
    Friend WithEvents S1ALess1 As System.Windows.Forms.Button
    Friend WithEvents S1DLess1 As System.Windows.Forms.Button
    Friend WithEvents S1lbl1 As System.Windows.Forms.Label
    Friend WithEvents S1lbl2 As System.Windows.Forms.Label
    Friend WithEvents S1DMore5 As System.Windows.Forms.Button
    Friend WithEvents S1DLess5 As System.Windows.Forms.Button
    Friend WithEvents S1AMore5 As System.Windows.Forms.Button
    Friend WithEvents S1ALess5 As System.Windows.Forms.Button
    Friend WithEvents FltRpttab As System.Windows.Forms.TabPage
    Friend WithEvents Sectorstab As System.Windows.Forms.TabPage
    Friend WithEvents Commentstab As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Comments is a TextBox while NotesText is a Label, so only Comments accepts typed input.
    ''' </summary>
    Friend WithEvents Comments As System.Windows.Forms.TextBox
    Friend WithEvents S1DepDeslbl As System.Windows.Forms.Label
    Friend WithEvents S1SDeplbl As System.Windows.Forms.Label
    Friend WithEvents NotesText As System.Windows.Forms.Label
    Friend WithEvents S1SArrlbl As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' There is one SNight box and one SFltNo box, while the Sec fields further down hold Night and
    ''' FltNo text for six sectors each.
    ''' </summary>
    Friend WithEvents SNight As System.Windows.Forms.TextBox
    Friend WithEvents SFltNo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Because this CheckBox field is named Split, an unqualified Split(...) call inside the class
    ''' binds to the field and not to the Visual Basic string function. Splitting text here needs
    ''' Strings.Split or the String.Split method.
    ''' </summary>
    Friend WithEvents Split As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Only three sector flight-time labels are declared, for S1 to S3, against six SecNFltTime
    ''' fields.
    ''' </summary>
    Friend WithEvents S3FltTimelbl As System.Windows.Forms.Label
    Friend WithEvents S2FltTimelbl As System.Windows.Forms.Label
    Friend WithEvents S1FltTimelbl As System.Windows.Forms.Label
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents BackMonthbtn As System.Windows.Forms.Button
    Friend WithEvents BackToFltRptbtn As System.Windows.Forms.Button
    Friend WithEvents MaxCompanyDP As System.Windows.Forms.Label
    Friend WithEvents MaxCompFDPlbl As System.Windows.Forms.Label
    ''' <summary>
    ''' DaysDutycmbo is a ComboBox and DaysDuty further down is a separate String field. Nothing in
    ''' these declarations keeps the two in step.
    ''' </summary>
    Friend WithEvents DaysDutycmbo As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PrevDuties As System.Windows.Forms.TextBox
    Friend WithEvents ForwardMonthbtn As System.Windows.Forms.Button

    ''' <summary>
    ''' Class-level Dim fields are Private to FlightReport. Until they are assigned, Strings hold
    ''' Nothing, Dates hold #1/1/0001 12:00:00 AM# and Integers hold 0, so any read before a load
    ''' step sees those defaults.
    ''' </summary>
    Dim Duty2day As String
    Dim Fly2day As String
    Dim Dep As String
    Dim Des As String
    ''' <summary>
    ''' STD, STA and SectorLength are Dates. Subtracting one Date from another gives a TimeSpan.
    ''' Adding a TimeSpan to SectorLength keeps its date part, so a length held here carries a
    ''' calendar date along with its time of day.
    ''' </summary>
    Dim STD As Date
    Dim STA As Date
    Dim Dty As String
    Dim SectorLength As Date
    Dim MiBase As String
    Dim MiJT As String
    Dim MiFleet As String
    Dim Rank As String
    Dim DefaultDuty As String
    ''' <summary>
    ''' The four rest limits are Dates while the MiAllow fields beside them are Strings. Comparing a
    ''' computed rest against a rest limit therefore uses Date or TimeSpan arithmetic, not text.
    ''' </summary>
    Dim MiMinRestBase As Date
    Dim MiMinRestAway As Date
    Dim MaxRestBase As Date
    Dim MaxRestAway As Date
    Dim MiAllowDom As String
    Dim MiAllowInt As String
    Dim MiAllowLH As String
    ''' <summary>
    ''' This field named Path hides System.IO.Path inside the class. A call like Path.Combine here
    ''' binds to this String, so the file-path helper needs its full System.IO.Path name.
    ''' </summary>
    Dim Path As String
    ''' <summary>
    ''' In Visual Basic .NET each name in a list such as DomAllow, IntAllow As String takes the
    ''' trailing type. All twelve Dom and Int allowance names on these lines are therefore Strings.
    ''' </summary>
    Dim DomAllow, IntAllow As String
    Dim DomAllow2, IntAllow2 As String
    Dim DomAllow3, IntAllow3 As String
    Dim DomAllow4, IntAllow4 As String
    Dim DomAllow5, IntAllow5 As String
    Dim DomAllow6, IntAllow6 As String
    ''' <summary>
    ''' The LH set has six String fields, the same count as the Dom and Int sets. StartAllow to
    ''' StartAllow6 below match that count but are Dates.
    ''' </summary>
    Dim LHAllow, LHAllow2 As String
    Dim LHAllow3 As String
    Dim LHAllow4 As String
    Dim LHAllow5 As String
    Dim LHAllow6 As String
    Dim StartAllow As Date
    Dim StartAllow2 As Date
    Dim StartAllow3 As Date
    Dim StartAllow4 As Date
    Dim StartAllow5 As Date
    Dim StartAllow6 As Date
    ''' <summary>
    ''' Blah, FourCode and AprtName are all Strings under the same shared-type rule, and BlahDate is
    ''' the only Date in this group.
    ''' </summary>
    Dim Blah, FourCode, AprtName As String
    Dim BlahDate As Date
    Dim ATISDep As String
    Dim ATISArr As String
    ''' <summary>
    ''' Alt1 to Alt4 and Alternate1 to Alternate4 are two separate sets of four Strings. Each RW
    ''' field pairs with a Length field that is also text, so comparing lengths needs a parse first.
    ''' </summary>
    Dim Alt1 As String
    Dim Alt2 As String
    Dim Alt3 As String
    Dim Alt4 As String
    Dim Alternate1 As String
    Dim Alternate2 As String
    Dim Alternate3 As String
    Dim Alternate4 As String
    Dim RW1 As String
    Dim RW1Length As String
    Dim RW2 As String
    Dim RW2Length As String
    Dim RW3 As String
    Dim RW3Length As String
    ''' <summary>
    ''' All eight Volmet names on these two lines are Strings under the shared-type rule.
    ''' </summary>
    Dim Volmet1, Volmet2, Volmet3, Volmet4 As String
    Dim Volmet5, Volmet6, Volmet7, Volmet8 As String
    ''' <summary>
    ''' Vol1 to Vol6 are single Strings, while Vol() is an array that stays Nothing until ReDim or
    ''' an assignment. Indexing it before then throws NullReferenceException.
    ''' </summary>
    Dim AirportNotes, Vol1, Vol2, Vol3, Vol4, Vol5, Vol6 As String
    Dim Vol() As String
    Dim DaysDuty As String
    Dim LongLocalReport As String
    Dim LongLocalOffDuty As String
    ''' <summary>
    ''' SaveMarker, like the other Marker fields, is a String and not a Boolean, so tests on it
    ''' compare text.
    ''' </summary>
    Dim SaveMarker As String
    Dim Company As Integer
    Dim CompanyCode As String
    ''' <summary>
    ''' GMTReport and GMTOffDuty are Dates while LongLocalReport and LongLocalOffDuty above are
    ''' Strings. Moving a value between them needs parsing or formatting.
    ''' </summary>
    Dim GMTReport As Date
    Dim GMTOffDuty As Date

    ''' <summary>
    ''' All five BlockWindow fields are Strings, including BlockWindowDate and BlockWindowTime.
    ''' Ordering or comparing them as times needs a parse first, because text comparison orders them
    ''' character by character.
    ''' </summary>
    Dim BlockWindowStart As String
    Dim BlockWindowFlights As String
    Dim BlockWindowEnd As String
    Dim BlockWindowDate As String
    Dim BlockWindowTime As String

    ''' <summary>
    ''' The seven Marker fields here are Strings, while MaxFDP and StandbyDuty are Dates.
    ''' </summary>
    Dim Duty28Marker As String
    Dim Duty14Marker As String
    Dim Duty7Marker As String
    Dim Fly28Marker As String
    Dim FDPMarker As String
    Dim RestMarker As String
    Dim CDPMarker As String
    Dim MaxFDP As Date
    Dim StandbyDuty As Date

    ''' <summary>
    ''' STATime and STDTime are Strings, while STD and STA above are Dates of the same stem.
    ''' </summary>
    Dim DepPort As String
    Dim DesPort As String
    Dim STATime As String
    Dim STDTime As String
    ''' <summary>
    ''' GMTBST, GMTReportTime, Subscription and SecondLocalReport are Dates and hold the 1/1/0001
    ''' default until set.
    ''' </summary>
    Dim GMTBST As Date
    Dim GMTReportTime As Date
    Dim Subscription As Date
    Dim FullName As String
    Dim SecondLocalReport As Date

    ''' <summary>
    ''' MinTR and MaxTR are Strings with Double twins, MinTRDec and MaxTRDec. These declarations do
    ''' not link each pair, so code that changes one must set the other itself.
    ''' </summary>
    Dim MinTR As String
    Dim MaxTR As String
    Dim MinTRDec As Double
    Dim MaxTRDec As Double
    Dim MaxBaseMin As String
    Dim MaxAwayMin As String
    ''' <summary>
    ''' Five suffixed Min/Max pairs follow, all Strings, separate from the unsuffixed MinTR and
    ''' MaxTR.
    ''' </summary>
    Dim MinTR319 As String
    Dim MaxTR319 As String
    Dim MinTR320 As String
    Dim MaxTR320 As String
    Dim MinTR321 As String
    Dim MaxTR321 As String
    Dim MinTR330 As String
    Dim MaxTR330 As String
    Dim MinTR737 As String
    Dim MaxTR737 As String
    ''' <summary>
    ''' The three ProStartDate fields are Dates and read as 1/1/0001 until assigned.
    ''' </summary>
    Dim ProStartDate As Date
    Dim ProStartDate2 As Date
    Dim ProStartDate3 As Date

    ''' <summary>
    ''' Four rate sets share one layout: unsuffixed, 2, 3 and X. Each set has a monthly text with
    ''' MCA, MCB, MFA and MFB rates, and an annual text with ACA, ACB, AFA and AFB rates. That is
    ''' ten fields per set and 40 in all. All of them are Strings, so any arithmetic on them has to
    ''' parse them first.
    ''' </summary>
    Dim MonthlyOTimetxt As String
    Dim MCARate As String
    Dim MCBRate As String
    Dim MFARate As String
    Dim MFBRate As String
    Dim AnnualOTimetxt As String
    Dim ACARate As String
    Dim ACBRate As String
    Dim AFARate As String
    Dim AFBRate As String
    Dim MonthlyOTime2txt As String
    Dim MCA2Rate As String
    Dim MCB2Rate As String
    Dim MFA2Rate As String
    Dim MFB2Rate As String
    Dim AnnualOTime2txt As String
    Dim ACA2Rate As String
    Dim ACB2Rate As String
    Dim AFA2Rate As String
    Dim AFB2Rate As String
    Dim MonthlyOTime3txt As String
    Dim MCA3Rate As String
    Dim MCB3Rate As String
    Dim MFA3Rate As String
    Dim MFB3Rate As String
    Dim AnnualOTime3txt As String
    Dim ACA3Rate As String
    Dim ACB3Rate As String
    Dim AFA3Rate As String
    Dim AFB3Rate As String
    Dim MonthlyOTimeXtxt As String
    Dim MCAXRate As String
    Dim MCBXRate As String
    Dim MFAXRate As String
    Dim MFBXRate As String
    Dim AnnualOTimeXtxt As String
    Dim ACAXRate As String
    Dim ACBXRate As String
    Dim AFAXRate As String
    Dim AFBXRate As String

    ''' <summary>
    ''' Week limits are stored as text in Winter, Summer and Legal variants, for 1, 2 and 4 weeks
    ''' and for 28 days of flying. FlyYearLegal has only the Legal variant. Comparing any of these
    ''' against a computed total needs a parse first.
    ''' </summary>
    Dim Week1Winter As String
    Dim Week1Summer As String
    Dim Week1Legal As String
    Dim Week2Winter As String
    Dim Week2Summer As String
    Dim Week2Legal As String
    Dim Week4Winter As String
    Dim Week4Summer As String
    Dim Week4Legal As String
    Dim Fly28Winter As String
    Dim Fly28Summer As String
    Dim Fly28Legal As String
    Dim FlyYearLegal As String


    ''' <summary>
    ''' Sector data sits in six numbered field groups, which match the buttons S1btn to S6btn and
    ''' the label rows S1 to S6. A seventh sector would need a new field in every column plus its
    ''' own controls. Sector times here are Strings while STD and STA above are Dates, so moving a
    ''' value between them needs parsing or formatting.
    ''' </summary>
    Dim Sec1FltNo As String
    Dim Sec1Dty As String
    Dim Sec2FltNo As String
    Dim Sec2Dty As String
    Dim Sec3FltNo As String
    Dim Sec3Dty As String
    Dim Sec4FltNo As String
    Dim Sec4Dty As String
    Dim Sec5FltNo As String
    Dim Sec5Dty As String
    Dim Sec6FltNo As String
    Dim Sec6Dty As String
    Dim Sec1Dep As String
    Dim Sec1Des As String
    Dim Sec2Dep As String
    Dim Sec2Des As String
    Dim Sec3Dep As String
    Dim Sec3Des As String
    Dim Sec4Dep As String
    Dim Sec4Des As String
    Dim Sec5Dep As String
    Dim Sec5Des As String
    Dim Sec6Dep As String
    Dim Sec6Des As String
    Dim Sec1STD As String
    Dim Sec1STA As String
    Dim Sec2STD As String
    Dim Sec2STA As String
    Dim Sec3STD As String
    Dim Sec3STA As String
    Dim Sec4STD As String
    Dim Sec4STA As String
    Dim Sec5STD As String
    Dim Sec5STA As String
    Dim Sec6STD As String
    Dim Sec6STA As String
    Dim Sec1ATD As String
    Dim Sec1ATA As String
    Dim Sec2ATD As String
    Dim Sec2ATA As String
    Dim Sec3ATD As String
    Dim Sec3ATA As String
    Dim Sec4ATD As String
    Dim Sec4ATA As String
    Dim Sec5ATD As String
    Dim Sec5ATA As String
    Dim Sec6ATD As String
    Dim Sec6ATA As String
    Dim Sec1FltTime As String
    Dim Sec2FltTime As String
    Dim Sec3FltTime As String
    Dim Sec4FltTime As String
    Dim Sec5FltTime As String
    Dim Sec6FltTime As String
    Dim Sec1Type As String
    Dim Sec2Type As String
    Dim Sec3Type As String
    Dim Sec4Type As String
    Dim Sec5Type As String
    Dim Sec6Type As String
    Dim Sec1Reg As String
    Dim Sec2Reg As String
    Dim Sec3Reg As String
    Dim Sec4Reg As String
    Dim Sec5Reg As String
    Dim Sec6Reg As String
    Dim Sec1Crew As String
    Dim Sec2Crew As String
    Dim Sec3Crew As String
    Dim Sec4Crew As String
    Dim Sec5Crew As String
    Dim Sec6Crew As String
    Dim Sec1Night As String
    Dim Sec2Night As String
    Dim Sec3Night As String
    Dim Sec4Night As String
    Dim Sec5Night As String
    Dim Sec6Night As String

    ''' <summary>
    ''' Autoland keeps one text slot per sector, numbered 1 to 6 like the Sec fields.
    ''' </summary>
    Dim Autoland1 As String
    Dim Autoland2 As String
    Dim Autoland3 As String
    Dim Autoland4 As String
    Dim Autoland5 As String
    Dim Autoland6 As String

    ''' <summary>
    ''' These five Split fields are Strings, one fewer than the six sector groups. They are separate
    ''' from the Split CheckBox.
    ''' </summary>
    Dim Split1 As String
    Dim Split2 As String
    Dim Split3 As String
    Dim Split4 As String
    Dim Split5 As String

    ''' <summary>
    ''' SecX has the same thirteen columns as each of Sec1 to Sec6, FltNo through Night, so it can
    ''' hold one sector's values in the same shape. Any column added to the numbered sets needs a
    ''' SecX twin as well.
    ''' </summary>
    Dim SecXFltNo As String
    Dim SecXDty As String
    Dim SecXDep As String
    Dim SecXDes As String
    Dim SecXSTD As String
    Dim SecXSTA As String
    Dim SecXATD As String
    Dim SecXATA As String
    Dim SecXFltTime As String
    Dim SecXType As String
    Dim SecXReg As String
    Dim SecXCrew As String
    Dim SecXNight As String

    ''' <summary>
    ''' SectorB4 and TabHistory are Strings, while DenySave, OneInteg and BlankDay are Integers that
    ''' start at 0.
    ''' </summary>
    Dim SectorB4 As String
    Dim TabHistory As String
    Dim DenySave As Integer
    ''' <summary>
    ''' NewLongReport and SchOffDutyTime are Dates, while PlannedDuty is a String.
    ''' </summary>
    Dim NewLongReport As Date
    Dim SchOffDutyTime As Date
    Dim PlannedDuty As String
    ''' <summary>
    ''' AirportVersion and TimetableVersion are Strings, so comparing two of them compares text. For
    ''' example, "10" sorts before "9" under ordinary String comparison.
    ''' </summary>
    Dim AirportVersion As String
    Dim TimetableVersion As String
    Dim OneInteg As Integer
    ''' <summary>
    ''' Stringy() is Nothing until it is assigned or ReDim'd. Assigning it the result of
    ''' String.Split gives it exactly as many elements as there were pieces.
    ''' </summary>
    Dim Stringy() As String
    Dim String1 As String
    Dim String2 As String
    Dim BlankDay As Integer

    ''' <summary>
    ''' There are ten Start and ten End fields, the same count as the ten numbered weekday sets
    ''' below. Changing how many sets there are means changing both groups.
    ''' </summary>
    Dim LayOverHere As String
    ''' <summary>
    ''' Start1 to Start10 and End1 to End10 are all Strings, so ordering them as times needs a
    ''' parse.
    ''' </summary>
    Dim Start1 As String
    Dim Start2 As String
    Dim Start3 As String
    Dim Start4 As String
    Dim Start5 As String
    Dim Start6 As String
    Dim Start7 As String
    Dim Start8 As String
    Dim Start9 As String
    Dim Start10 As String
    Dim End1 As String
    Dim End2 As String
    Dim End3 As String
    Dim End4 As String
    Dim End5 As String
    Dim End6 As String
    Dim End7 As String
    Dim End8 As String
    Dim End9 As String
    Dim End10 As String

    ''' <summary>
    ''' Each numbered set holds a departure and a destination for each of seven days, which is 14
    ''' fields. Ten sets give 140 fields. Thursday is spelled Thur in these names, so code that
    ''' builds or searches the names by day must use that spelling.
    ''' </summary>
    Dim MonDep1 As String
    ''' <summary>
    ''' All 140 weekday fields start as Nothing. The &amp; operator treats Nothing as empty text,
    ''' but calling .Trim or .Length on a field that was never assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Dim MonDes1 As String
    Dim TueDep1 As String
    Dim TueDes1 As String
    Dim WedDep1 As String
    Dim WedDes1 As String
    Dim ThurDep1 As String
    Dim ThurDes1 As String
    Dim FriDep1 As String
    Dim FriDes1 As String
    Dim SatDep1 As String
    Dim SatDes1 As String
    Dim SunDep1 As String
    Dim SunDes1 As String

    ''' <summary>
    ''' The second set repeats the first set's fourteen Dep and Des names with suffix 2. Code that
    ''' copies or clears a set must touch all fourteen.
    ''' </summary>
    Dim MonDep2 As String
    Dim MonDes2 As String
    Dim TueDep2 As String
    Dim TueDes2 As String
    Dim WedDep2 As String
    Dim WedDes2 As String
    Dim ThurDep2 As String
    Dim ThurDes2 As String
    Dim FriDep2 As String
    Dim FriDes2 As String
    Dim SatDep2 As String
    Dim SatDes2 As String
    Dim SunDep2 As String
    Dim SunDes2 As String

    Dim MonDep3 As String
    Dim MonDes3 As String
    Dim TueDep3 As String
    Dim TueDes3 As String
    Dim WedDep3 As String
    Dim WedDes3 As String
    Dim ThurDep3 As String
    Dim ThurDes3 As String
    Dim FriDep3 As String
    Dim FriDes3 As String
    Dim SatDep3 As String
    Dim SatDes3 As String
    Dim SunDep3 As String
    Dim SunDes3 As String

    Dim MonDep4 As String
    Dim MonDes4 As String
    Dim TueDep4 As String
    Dim TueDes4 As String
    Dim WedDep4 As String
    Dim WedDes4 As String
    Dim ThurDep4 As String
    Dim ThurDes4 As String
    Dim FriDep4 As String
    Dim FriDes4 As String
    Dim SatDep4 As String
    Dim SatDes4 As String
    Dim SunDep4 As String
    Dim SunDes4 As String

    Dim MonDep5 As String
    Dim MonDes5 As String
    Dim TueDep5 As String
    Dim TueDes5 As String
    Dim WedDep5 As String
    Dim WedDes5 As String
    Dim ThurDep5 As String
    Dim ThurDes5 As String
    Dim FriDep5 As String
    Dim FriDes5 As String
    Dim SatDep5 As String
    Dim SatDes5 As String
    Dim SunDep5 As String
    Dim SunDes5 As String

    Dim MonDep6 As String
    Dim MonDes6 As String
    Dim TueDep6 As String
    Dim TueDes6 As String
    Dim WedDep6 As String
    Dim WedDes6 As String
    Dim ThurDep6 As String
    Dim ThurDes6 As String
    Dim FriDep6 As String
    Dim FriDes6 As String
    Dim SatDep6 As String
    Dim SatDes6 As String
    Dim SunDep6 As String
    Dim SunDes6 As String

    Dim MonDep7 As String
    Dim MonDes7 As String
    Dim TueDep7 As String
    Dim TueDes7 As String
    Dim WedDep7 As String
    Dim WedDes7 As String
    Dim ThurDep7 As String
    Dim ThurDes7 As String
    Dim FriDep7 As String
    Dim FriDes7 As String
    Dim SatDep7 As String
    Dim SatDes7 As String
    Dim SunDep7 As String
    Dim SunDes7 As String

    Dim MonDep8 As String
    Dim MonDes8 As String
    Dim TueDep8 As String
    Dim TueDes8 As String
    Dim WedDep8 As String
    Dim WedDes8 As String
    Dim ThurDep8 As String
    Dim ThurDes8 As String
    Dim FriDep8 As String
    Dim FriDes8 As String
    Dim SatDep8 As String
    Dim SatDes8 As String
    Dim SunDep8 As String
    Dim SunDes8 As String

    Dim MonDep9 As String
    Dim MonDes9 As String
    Dim TueDep9 As String
    Dim TueDes9 As String
    Dim WedDep9 As String
    Dim WedDes9 As String
    Dim ThurDep9 As String
    Dim ThurDes9 As String
    Dim FriDep9 As String
    Dim FriDes9 As String
    Dim SatDep9 As String
    Dim SatDes9 As String
    Dim SunDep9 As String
    Dim SunDes9 As String

    ''' <summary>
    ''' As the tenth set, this one is the upper bound for any set number used to reach these fields,
    ''' matching Start10 and End10.
    ''' </summary>
    Dim MonDep10 As String
    Dim MonDes10 As String
    Dim TueDep10 As String
    Dim TueDes10 As String
    Dim WedDep10 As String
    Dim WedDes10 As String
    Dim ThurDep10 As String
    Dim ThurDes10 As String
    Dim FriDep10 As String
    Dim FriDes10 As String
    Dim SatDep10 As String
    Dim SatDes10 As String
    Dim SunDep10 As String
    Dim SunDes10 As String

End Class
