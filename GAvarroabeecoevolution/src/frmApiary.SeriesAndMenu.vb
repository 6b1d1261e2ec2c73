' Styles the form's chart series, wires change handlers to the input controls, keeps per-step
' result arrays, orders the colony list by a chosen measure, and answers the start/stop, save,
' open and swarm-option menu commands. The constructor sets the UI culture, then builds the
' designer controls, then fixes each series' chart type, colour and axis, then attaches the
' handlers and sets a default file. Start_Click toggles on IsRunning: when idle it asks before
' discarding unsaved results, marked by a red ForeColor on the start/stop item, and calls Main.
' When a run is under way it only relabels the item and sets Ukoncit, so stopping is a request
' rather than an immediate halt. Most series and arrays are form fields, so they live as long as
' the form.
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports Bratemex.Services


Partial Public Class frmApiary
    Inherits Form

    ''' <summary>
    ''' Set True only by Start_Click, when the start/stop item is clicked while IsRunning is True.
    ''' Nothing in this file sets it back to False.
    ''' </summary>
    Dim Ukoncit As Boolean = False
    ''' <summary>
    ''' Path.Combine puts the Examples folder beside the executable. The constructor uses it for the
    ''' default file.
    ''' </summary>
    Friend workingDirectory As String = System.IO.Path.Combine(Application.StartupPath, "Examples")
    ''' <summary>
    ''' Nothing here assigns it, so it holds Nothing until other code opens a writer.
    ''' </summary>
    Public sw As StreamWriter
    ''' <summary>
    ''' SortColonies reorders this list in place, so a colony's index changes after every sort.
    ''' </summary>
    Public Colonies As New List(Of Colony)
    ''' <summary>
    ''' The bound NoKroku gives NoKroku + 1 slots, indices 0 to NoKroku, because Visual Basic array
    ''' bounds are inclusive.
    ''' </summary>
    Friend dataLine(NoKroku) As String
    ''' <summary>
    ''' All these arrays share the bound of dataLine, so one index reaches a matching entry in each.
    ''' An index above NoKroku throws IndexOutOfRangeException.
    ''' </summary>
    Dim arrTime(NoKroku) As Date, arrColonies(NoKroku) As Integer, arrMitesAver(NoKroku) As Double, arrLethalNoOfMitesAver(NoKroku) As Double,
        arrHorTransmissionAver(NoKroku) As Double, arrGroomingAver(NoKroku) As Double, arrNoOfSwarmsAver(NoKroku) As Double,
        arrDaily_mite_dropAver(NoKroku) As Integer, arrReproductiveRateAver(NoKroku) As Double, arrPathogenityAver(NoKroku) As Double,
        arrReproductiveCyclesAver(NoKroku) As Double

    ''' <summary>
    ''' In the constructor, every _Colony series is given a Point chart type.
    ''' </summary>
    Dim serMites_colony As New Series("Mites per colony"), serReproductiveRate_Colony As New Series("Reprod. rate"), serMiteReproductiveCycles_Colony As New Series("Reprod. cycles"),
        serPathogenity_Colony As New Series("Pathogenity"), serLethalNoOfMites_Colony As New Series("Lethal number of mites"), serGrooming_Colony As New Series("Grooming"),
        serHorTransmission_Colony As New Series("Hor. transmission"), serHealth_Colony As New Series("Health"), serDaily_mite_drop_Colony As New Series("Daily mite-drop")

    ''' <summary>
    ''' These names become legend text. The Time series are all Line charts except
    ''' serDaily_mite_dropTime, which is drawn as points. Several names repeat, such as "Colonies"
    ''' for both serColoniesTime and serColoniesTime2, and "Pathogenity " for both pathogenity
    ''' series. A Chart's Series collection rejects duplicate names, so each such pair can only be
    ''' shown in different charts. Trailing spaces, as in "Mites per colony ", keep a name apart
    ''' from the _Colony series' names.
    ''' </summary>
    Dim serMitesTime As New Series("Mites per colony "), serMitesAverSeazonalTime As New Series("Mites per colony - seazonal average "),
        serReproductiveRateTime As New Series("Reprod. rate"), serReproductiveCyclesTime As New Series("Reprod. Cycles"), serPathogenityTime As New Series("Pathogenity "),
        serColoniesTime As New Series("Colonies"), serColoniesTime2 As New Series("Colonies"), serLethalNoOfMitesTime As New Series("Lethal number of mites"),
        serGroomingTime As New Series("Grooming"), serHorTransmissionTime As New Series("Hor. transmission"), serNoOfSwarmsTime As New Series("Colony reproduction"),
        serPathogenityRelativeTime As New Series("Pathogenity "), serReproductiveRateRelativeTime As New Series("Reprod. rate"), serReproductiveCyclesRelativeTime As New Series("Reprod. Cycles"),
        serLethalNoOfMitesRelativeTime As New Series("Lethal number of mites"),
        serGroomingRelativeTime As New Series("Grooming"), serHorTransmissionRelativeTime As New Series("Hor. transmission"), serDaily_mite_dropTime As New Series("Daily mite-drop")
    ''' <summary>
    ''' A new form starts with no run active and nothing marked unsaved.
    ''' </summary>
    Dim _IsRuning As Boolean = False, _IsSaved As Boolean = True
    ''' <summary>
    ''' These seasonal totals start at zero. lastKrokNoInSeazon has no initializer, so it starts at
    ''' 0 as an Integer.
    ''' </summary>
    Dim sumOfMitesInSeazon As Double = 0
    Dim sumOfColoniesInSeazon As Double = 0
    Dim lastKrokNoInSeazon As Integer


    ''' <summary>
    ''' Order matters here. The culture must be set before InitializeComponent so the controls it
    ''' creates see it, and the series are styled before the handlers are attached and the default
    ''' file is set.
    ''' </summary>
    Public Sub New()
        ' Only CurrentUICulture is changed. CurrentCulture, which drives number and date
        ' formatting, is left as the thread had it.
        Dim cultureInfo As New System.Globalization.CultureInfo("en-gb")
        Threading.Thread.CurrentThread.CurrentUICulture = cultureInfo
        InitializeComponent()
        ' Mono registers a top-level menu item's shortcut only when it is set on the laid-out item,
        ' so F9 is set once more.
        Start_StopToolStripMenuItem.ShortcutKeys = Keys.None
        Start_StopToolStripMenuItem.ShortcutKeys = Keys.F9

        ' With no YAxisType set, this series uses the primary axis. MarkerStyle None draws the
        ' bare line, and BorderWidth 2 sets its thickness.
        serMitesTime.ChartType = SeriesChartType.Line
        serMitesTime.Color = Color.Brown
        serMitesTime.MarkerStyle = MarkerStyle.None
        serMitesTime.BorderWidth = 2
        ' Same brown as serMitesTime, but on the secondary axis, so the seasonal average gets its
        ' own scale next to the raw count.
        serMitesAverSeazonalTime.ChartType = SeriesChartType.Line
        serMitesAverSeazonalTime.YAxisType = AxisType.Secondary
        serMitesAverSeazonalTime.Color = Color.Brown
        serMitesAverSeazonalTime.MarkerStyle = MarkerStyle.None
        serMitesAverSeazonalTime.BorderWidth = 2

        ' Each measure comes in two colour-matched series: the Time one goes on the secondary axis
        ' and the RelativeTime one on the primary axis. Rate is blue, cycles pink, pathogenity
        ' red, grooming violet, horizontal transmission orange and lethal mites green.
        serReproductiveRateTime.ChartType = SeriesChartType.Line
        serReproductiveRateTime.YAxisType = AxisType.Secondary
        serReproductiveRateTime.Color = Color.Blue
        serReproductiveRateTime.MarkerStyle = MarkerStyle.None
        serReproductiveRateTime.BorderWidth = 2

        serReproductiveRateRelativeTime.ChartType = SeriesChartType.Line
        serReproductiveRateRelativeTime.YAxisType = AxisType.Primary
        serReproductiveRateRelativeTime.Color = Color.Blue
        serReproductiveRateRelativeTime.MarkerStyle = MarkerStyle.None
        serReproductiveRateRelativeTime.BorderWidth = 2
        serReproductiveCyclesTime.ChartType = SeriesChartType.Line
        serReproductiveCyclesTime.YAxisType = AxisType.Secondary
        serReproductiveCyclesTime.Color = Color.Pink
        serReproductiveCyclesTime.MarkerStyle = MarkerStyle.None
        serReproductiveCyclesTime.BorderWidth = 2

        serReproductiveCyclesRelativeTime.ChartType = SeriesChartType.Line
        serReproductiveCyclesRelativeTime.YAxisType = AxisType.Primary
        serReproductiveCyclesRelativeTime.Color = Color.Pink
        serReproductiveCyclesRelativeTime.MarkerStyle = MarkerStyle.None
        serReproductiveCyclesRelativeTime.BorderWidth = 2
        serPathogenityTime.ChartType = SeriesChartType.Line
        serPathogenityTime.YAxisType = AxisType.Secondary
        serPathogenityTime.Color = Color.Red
        serPathogenityTime.MarkerStyle = MarkerStyle.None
        serPathogenityTime.BorderWidth = 2

        serPathogenityRelativeTime.ChartType = SeriesChartType.Line

        serPathogenityRelativeTime.YAxisType = AxisType.Primary
        serPathogenityRelativeTime.Color = Color.Red
        serPathogenityRelativeTime.MarkerStyle = MarkerStyle.None
        serPathogenityRelativeTime.BorderWidth = 2
        ' Drawn as square points with no BorderWidth, unlike the other Time series, which are
        ' lines.
        serDaily_mite_dropTime.ChartType = SeriesChartType.Point
        serDaily_mite_dropTime.Color = Color.IndianRed
        serDaily_mite_dropTime.MarkerStyle = MarkerStyle.Square

        ' No YAxisType is set on serMites_colony, serPathogenity_Colony, serHealth_Colony,
        ' serLethalNoOfMites_Colony or serDaily_mite_drop_Colony, so these use the primary axis.
        ' The remaining _Colony series are moved to the secondary axis.
        serMites_colony.ChartType = SeriesChartType.Point
        serMites_colony.Color = Color.Brown
        serMites_colony.BorderWidth = 2

        serPathogenity_Colony.ChartType = SeriesChartType.Point
        serPathogenity_Colony.Color = Color.Red
        serPathogenity_Colony.BorderWidth = 2

        serReproductiveRate_Colony.ChartType = SeriesChartType.Point
        serReproductiveRate_Colony.YAxisType = AxisType.Secondary
        serReproductiveRate_Colony.Color = Color.Blue
        serReproductiveRate_Colony.MarkerStyle = MarkerStyle.None
        serReproductiveRate_Colony.BorderWidth = 2

        serMiteReproductiveCycles_Colony.ChartType = SeriesChartType.Point
        serMiteReproductiveCycles_Colony.YAxisType = AxisType.Secondary
        serMiteReproductiveCycles_Colony.Color = Color.Pink
        serMiteReproductiveCycles_Colony.MarkerStyle = MarkerStyle.None
        serMiteReproductiveCycles_Colony.MarkerSize = 10
        serMiteReproductiveCycles_Colony.BorderWidth = 2

        serGrooming_Colony.ChartType = SeriesChartType.Point
        serGrooming_Colony.YAxisType = AxisType.Secondary
        serGrooming_Colony.Color = Color.Violet
        serGrooming_Colony.MarkerStyle = MarkerStyle.None
        serGrooming_Colony.MarkerSize = 10
        serGrooming_Colony.BorderWidth = 2

        serHorTransmission_Colony.ChartType = SeriesChartType.Point
        serHorTransmission_Colony.YAxisType = AxisType.Secondary
        serHorTransmission_Colony.Color = Color.Orange
        serHorTransmission_Colony.MarkerStyle = MarkerStyle.None
        serHorTransmission_Colony.MarkerSize = 10
        serHorTransmission_Colony.BorderWidth = 2

        ' This shares violet with serGrooming_Colony but stays on the primary axis, while grooming
        ' is on the secondary one.
        serHealth_Colony.ChartType = SeriesChartType.Point
        serHealth_Colony.Color = Color.Violet
        serHealth_Colony.MarkerStyle = MarkerStyle.None
        serHealth_Colony.MarkerSize = 10
        serHealth_Colony.BorderWidth = 2

        serLethalNoOfMites_Colony.ChartType = SeriesChartType.Point
        serLethalNoOfMites_Colony.Color = Color.Green
        serLethalNoOfMites_Colony.MarkerStyle = MarkerStyle.None
        serLethalNoOfMites_Colony.BorderWidth = 2

        serDaily_mite_drop_Colony.ChartType = SeriesChartType.Point
        serDaily_mite_drop_Colony.Color = Color.IndianRed
        serDaily_mite_drop_Colony.MarkerStyle = MarkerStyle.Square
        serDaily_mite_drop_Colony.MarkerSize = 10
        serDaily_mite_drop_Colony.BorderWidth = 2

        ' serColoniesTime and serColoniesTime2 differ only in YAxisType, so the same colony count
        ' can be drawn against either axis.
        serColoniesTime.ChartType = SeriesChartType.Line
        serColoniesTime.Color = Color.Black
        serColoniesTime.MarkerStyle = MarkerStyle.None
        serColoniesTime.BorderWidth = 2

        serColoniesTime2.ChartType = SeriesChartType.Line
        serColoniesTime2.YAxisType = AxisType.Secondary
        serColoniesTime2.Color = Color.Black
        serColoniesTime2.MarkerStyle = MarkerStyle.None
        serColoniesTime2.BorderWidth = 2

        serGroomingTime.ChartType = SeriesChartType.Line
        serGroomingTime.YAxisType = AxisType.Secondary
        serGroomingTime.Color = Color.Violet
        serGroomingTime.MarkerStyle = MarkerStyle.None
        serGroomingTime.BorderWidth = 2

        serNoOfSwarmsTime.ChartType = SeriesChartType.Line
        serNoOfSwarmsTime.YAxisType = AxisType.Secondary
        serNoOfSwarmsTime.Color = Color.Cyan
        serNoOfSwarmsTime.MarkerStyle = MarkerStyle.None
        serNoOfSwarmsTime.BorderWidth = 2

        serHorTransmissionTime.ChartType = SeriesChartType.Line
        serHorTransmissionTime.YAxisType = AxisType.Secondary
        serHorTransmissionTime.Color = Color.Orange
        serHorTransmissionTime.MarkerStyle = MarkerStyle.None
        serHorTransmissionTime.BorderWidth = 2

        ' No YAxisType is set, so this uses the primary axis, the same axis as its RelativeTime
        ' partner.
        serLethalNoOfMitesTime.ChartType = SeriesChartType.Line
        serLethalNoOfMitesTime.Color = Color.Green
        serLethalNoOfMitesTime.MarkerStyle = MarkerStyle.None
        serLethalNoOfMitesTime.BorderWidth = 2


        serGroomingRelativeTime.ChartType = SeriesChartType.Line
        serGroomingRelativeTime.YAxisType = AxisType.Primary
        serGroomingRelativeTime.Color = Color.Violet
        serGroomingRelativeTime.MarkerStyle = MarkerStyle.None
        serGroomingRelativeTime.BorderWidth = 2


        serHorTransmissionRelativeTime.ChartType = SeriesChartType.Line
        serHorTransmissionRelativeTime.YAxisType = AxisType.Primary
        serHorTransmissionRelativeTime.Color = Color.Orange
        serHorTransmissionRelativeTime.MarkerStyle = MarkerStyle.None
        serHorTransmissionRelativeTime.BorderWidth = 2

        serLethalNoOfMitesRelativeTime.ChartType = SeriesChartType.Line
        serLethalNoOfMitesRelativeTime.YAxisType = AxisType.Primary
        serLethalNoOfMitesRelativeTime.Color = Color.Green
        serLethalNoOfMitesRelativeTime.MarkerStyle = MarkerStyle.None
        serLethalNoOfMitesRelativeTime.BorderWidth = 2

        ' Only direct children of the group box are visited, because Controls is not recursive, so
        ' controls inside a nested container get no handler. RadioButton and CheckBox do not
        ' derive from each other, so the order of the type tests does not matter. The assignments
        ' from Object rely on implicit narrowing being allowed.
        For Each c As Object In gbColoniesInput.Controls
            If TypeOf (c) Is TextBox Then
                Dim txt As TextBox = c
                AddHandler txt.KeyDown, AddressOf txt_KeyDown
            ElseIf TypeOf (c) Is RadioButton Then
                Dim rbt As RadioButton = c
                AddHandler rbt.CheckedChanged, AddressOf rbt_CheckedChanged
            ElseIf TypeOf (c) Is CheckBox Then
                Dim chb As CheckBox = c
                AddHandler chb.CheckedChanged, AddressOf chb_CheckedChanged
            End If
        Next

        For Each c As Object In gbMitesInput.Controls
            If TypeOf (c) Is TextBox Then
                Dim txt As TextBox = c
                AddHandler txt.KeyDown, AddressOf txt_KeyDown
            ElseIf TypeOf (c) Is RadioButton Then
                Dim rbt As RadioButton = c
                AddHandler rbt.CheckedChanged, AddressOf rbt_CheckedChanged
            ElseIf TypeOf (c) Is CheckBox Then
                Dim chb As CheckBox = c
                AddHandler chb.CheckedChanged, AddressOf chb_CheckedChanged
            End If
        Next

        For Each c As Object In gbTreatment.Controls
            If TypeOf (c) Is TextBox Then
                Dim txt As TextBox = c
                AddHandler txt.KeyDown, AddressOf txt_KeyDown
            ElseIf TypeOf (c) Is RadioButton Then
                Dim rbt As RadioButton = c
                AddHandler rbt.CheckedChanged, AddressOf rbt_CheckedChanged
            ElseIf TypeOf (c) Is CheckBox Then
                Dim chb As CheckBox = c
                AddHandler chb.CheckedChanged, AddressOf chb_CheckedChanged
            End If
        Next

        ' txtReinvasion gets only the KeyDown handler, attached singly rather than through a
        ' group-box loop.
        AddHandler txtReinvasion.KeyDown, AddressOf txt_KeyDown

        For Each c As Object In gbColoniesInput.Controls
            If TypeOf (c) Is TextBox Then
                Dim txt As TextBox = c
                AddHandler txt.KeyDown, AddressOf txt_KeyDown
            ElseIf TypeOf (c) Is RadioButton Then
                Dim rbt As RadioButton = c
                AddHandler rbt.CheckedChanged, AddressOf rbt_CheckedChanged
            ElseIf TypeOf (c) Is CheckBox Then
                Dim chb As CheckBox = c
                AddHandler chb.CheckedChanged, AddressOf chb_CheckedChanged
            End If
        Next

        For Each c As Object In gbMitesInput.Controls
            If TypeOf (c) Is TextBox Then
                Dim txt As TextBox = c
                AddHandler txt.KeyDown, AddressOf txt_KeyDown
            ElseIf TypeOf (c) Is RadioButton Then
                Dim rbt As RadioButton = c
                AddHandler rbt.CheckedChanged, AddressOf rbt_CheckedChanged
            ElseIf TypeOf (c) Is CheckBox Then
                Dim chb As CheckBox = c
                AddHandler chb.CheckedChanged, AddressOf chb_CheckedChanged
            End If
        Next

        For Each c As Object In gbTreatment.Controls
            If TypeOf (c) Is TextBox Then
                Dim txt As TextBox = c
                AddHandler txt.KeyDown, AddressOf txt_KeyDown
            ElseIf TypeOf (c) Is RadioButton Then
                Dim rbt As RadioButton = c
                AddHandler rbt.CheckedChanged, AddressOf rbt_CheckedChanged
            ElseIf TypeOf (c) Is CheckBox Then
                Dim chb As CheckBox = c
                AddHandler chb.CheckedChanged, AddressOf chb_CheckedChanged
            End If
        Next

        ' Same wiring for the controls in gbColoniesAround.
        For Each c As Object In gbColoniesAround.Controls
            If TypeOf (c) Is TextBox Then
                Dim txt As TextBox = c
                AddHandler txt.KeyDown, AddressOf txt_KeyDown
            ElseIf TypeOf (c) Is RadioButton Then
                Dim rbt As RadioButton = c
                AddHandler rbt.CheckedChanged, AddressOf rbt_CheckedChanged
            ElseIf TypeOf (c) Is CheckBox Then
                Dim chb As CheckBox = c
                AddHandler chb.CheckedChanged, AddressOf chb_CheckedChanged
            End If
        Next

        ' FileInfo does not need the file to exist, so this only records a default name and
        ' folder. The path is joined by plain concatenation with a backslash separator.
        File = New FileInfo(workingDirectory + "\New.txt")
    End Sub

    ''' <summary>
    ''' Sorts Colonies in place. Every case sorts ascending except the two time-based ones, which
    ''' put the larger value first. When graph is True, the x-axis title of ChartVlevoDole is set,
    ''' and the MiteDropGrowRate case also sets ChartVlevoNahore's title. List.Sort is not stable,
    ''' so tied colonies may come out in any order. Any SelectBy value not listed goes to
    ''' AuxiliaryFunctions.RandomizeList and sets no title.
    ''' </summary>
    Private Sub SortColonies(selectBy1 As SelectBy, Optional graph As Boolean = False)
        Select Case selectBy1
            Case SelectBy.Health
                ' Health is recomputed from each colony's Mites on every comparison, not cached.
                Colonies.Sort(Function(x As Colony, y As Colony) x.Health(x.Mites).CompareTo(y.Health(y.Mites)))
                If graph Then ChartVlevoDole.ChartAreas(0).AxisX.Title = "Colonies, sorted by Health"
            Case SelectBy.MiteDrop
                Colonies.Sort(Function(x As Colony, y As Colony) x.DailyMiteDrop.CompareTo(y.DailyMiteDrop))
                If graph Then ChartVlevoDole.ChartAreas(0).AxisX.Title = "Colonies, sorted by daily mitedrop"
            Case SelectBy.TimeSinceLastTreatment
                ' y is compared to x, which reverses the order. A colony with
                ' TimeSinceLastTreatment 10 goes ahead of one with 3.
                Colonies.Sort(Function(x As Colony, y As Colony) y.Queen.TimeSinceLastTreatment(time).CompareTo(x.Queen.TimeSinceLastTreatment(time)))
                If graph Then ChartVlevoDole.ChartAreas(0).AxisX.Title = "Colonies, sorted by time without treatment"
            Case SelectBy.TimeSinceLastTreatmentAndMiteDrop
                ' This compares (T+1)/(D+1) between colonies without dividing, where T is
                ' TimeSinceLastTreatment and D is DailyMiteDrop. The +1 keeps both factors at least 1
                ' when the values are zero or more, so the cross-multiplied form keeps the same
                ' order as the ratios. For example, T=9, D=1 gives 10/2 = 5, and T=4, D=0 gives
                ' 5/1 = 5, so those two colonies tie.
                Colonies.Sort(Function(x As Colony, y As Colony) ((y.Queen.TimeSinceLastTreatment(time) + 1) * (x.DailyMiteDrop + 1)).CompareTo((x.Queen.TimeSinceLastTreatment(time) + 1) * (y.DailyMiteDrop + 1)))
                ' Because y's time is on the left side, a larger ratio sorts first. For T=9, D=1
                ' (ratio 5) against T=4, D=4 (ratio 1), the comparison is 5*2=10 against 10*5=50,
                ' so the first colony goes ahead.
                If graph Then ChartVlevoDole.ChartAreas(0).AxisX.Title = "Colonies, sorted by treatment-free-period and daily mitedrop"
            Case SelectBy.MitesCount
                ' Ordered by how many entries each colony's Mites collection holds.
                Colonies.Sort(Function(x As Colony, y As Colony) x.Mites.Count.CompareTo(y.Mites.Count))
                If graph Then ChartVlevoDole.ChartAreas(0).AxisX.Title = "Colonies, sorted by mites count"
            Case SelectBy.MiteDropGrowRate
                Colonies.Sort(Function(x As Colony, y As Colony) x.MiteDropGrowRate.CompareTo(y.MiteDropGrowRate))
                If graph Then
                    ChartVlevoDole.ChartAreas(0).AxisX.Title = "Colonies, sorted by daily-mite-drop-grow-rate"
                    ChartVlevoNahore.ChartAreas(0).AxisX.Title = "Colonies, sorted by daily-mite-drop-grow-rate"
                End If
            Case SelectBy.SwarmsPerColony
                Colonies.Sort(Function(x As Colony, y As Colony) x.NoOfSwarms.CompareTo(y.NoOfSwarms))
                If graph Then ChartVlevoDole.ChartAreas(0).AxisX.Title = "Colonies, sorted by tendency to swarming"
            Case SelectBy.CastedSwarms
                Colonies.Sort(Function(x As Colony, y As Colony) x.CastedSwarms.CompareTo(y.CastedSwarms))
                If graph Then ChartVlevoDole.ChartAreas(0).AxisX.Title = "Colonies, sorted by casted swarms"
            Case Else
                AuxiliaryFunctions.RandomizeList(Colonies)
        End Select
    End Sub

    ''' <summary>
    ''' IsRunning is set before Main is called, so any click while it stays True takes the Else
    ''' branch instead of starting a second run. A red ForeColor on this item is the unsaved-results
    ''' marker checked here and in Open_Click.
    ''' </summary>
    Private Sub Start_Click(sender As Object, e As EventArgs) Handles Start_StopToolStripMenuItem.Click
        If Not IsRunning Then
            If Start_StopToolStripMenuItem.ForeColor = Color.Red Then
                ' MessageBoxDefaultButton.Button2 makes the second button the default, so pressing
                ' Enter does not pick the first one. Only a No answer cancels the start.
                If mboxq("Results has not been saved yet, continue anyway?", MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
            End If
            IsRunning = True
            Main()
        Else
            ' The label changes at once, while the run itself ends only when Ukoncit is acted on.
            Start_StopToolStripMenuItem.Text = "Please wait"
            Ukoncit = True
        End If
    End Sub

    ''' <summary>
    ''' Save and Save As differ only in the Boolean passed to SaveTask along with the form.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        SaveTask(Me, False)
    End Sub

    Private Sub SaveAs_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        SaveTask(Me, True)
    End Sub

    ''' <summary>
    ''' Same unsaved-results check as Start_Click, but with no IsRunning test before OpenTask is
    ''' called.
    ''' </summary>
    Private Sub Open_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        If Start_StopToolStripMenuItem.ForeColor = Color.Red Then
            If mboxq("Results has not been saved yet, continue anyway?", MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
        End If
        OpenTask(Me)
    End Sub


    ''' <summary>
    ''' One handler serves all three radio buttons. It checks the clicked one and clears the other
    ''' two, so exactly one of the three is checked after any click.
    ''' </summary>
    Private Sub rbCopyMitesDuringSwarming_Click(sender As Object, e As EventArgs) Handles rbShareMitesDuringSwarming.Click, rbCopyMitesDuringSwarming.Click, rbClearMitesinSwarms.Click
        ' sender is typed Object, so Checked is resolved by late binding at run time. The
        ' lower-case name still works because Visual Basic ignores case.
        sender.checked = True
        If sender Is rbClearMitesinSwarms Then
            rbShareMitesDuringSwarming.Checked = False
            rbCopyMitesDuringSwarming.Checked = False
        ElseIf sender Is rbShareMitesDuringSwarming Then
            rbCopyMitesDuringSwarming.Checked = False
            rbClearMitesinSwarms.Checked = False
        ElseIf sender Is rbCopyMitesDuringSwarming Then
            rbClearMitesinSwarms.Checked = False
            rbShareMitesDuringSwarming.Checked = False
        End If
    End Sub

End Class
