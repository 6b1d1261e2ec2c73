' Keeps the apiary form's input controls consistent and copies the user's choices into form state.
' Click handlers for each radio-button group check the clicked button and uncheck its siblings by
' hand. The CheckedChanged events that follow write only the newly checked choice into SelectBy1
' or Mating1, because unchecking is ignored. Every input edit goes through txtInput_changed, which
' marks the setup as unsaved and clears the displayed results. The values for colonies around the
' apiary can be loaded from a results text file read as INI sections, or reset to zero, and the
' manual can be opened from the menu.
Imports Bratemex.Services
Imports GA_varroa_bee_coevolution.Mite
Imports GA_varroa_bee_coevolution.Colony
Imports Bratemex.MyMath.Stats
Imports GA_varroa_bee_coevolution.Mite.LifeStage

Partial Public Class frmApiary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mating scheme picked by the mating radio buttons and kept in Mating1. The members have no
    ''' explicit values, so they count up from 0 in the order listed, and reordering them changes
    ''' their integer values.
    ''' </summary>
    Public Enum Mating
        NaturalWithinApiary
        Controlled
        NaturalOutsideApiary
        InbreedingSister_Brother
    End Enum

#Region "Set up"


    ''' <summary>
    ''' Makes the six selection buttons mutually exclusive by hand: the clicked button is forced
    ''' checked and each sibling is set to Not sender.checked, which is False. sender is late-bound,
    ''' so .checked is resolved at run time. A new selection button needs its own branch here and a
    ''' False assignment in every other branch, or two buttons could stay checked together.
    ''' </summary>
    Private Sub rbSelectByFittness_Click(sender As Object, e As EventArgs) Handles rbSelectByDailyMiteDrop.Click, rbSelectByFittness.Click, rbSelectNoSelection.Click, rbSelectByTimeWithoutTreatment.Click, rbSelectByTreatmentDateAndDailyMiteDrop.Click, rbSelectByDailyMiteDropGrowRate.Click
        sender.checked = True
        If sender Is rbSelectByDailyMiteDrop Then
            rbSelectByFittness.Checked = Not sender.checked
            rbSelectNoSelection.Checked = Not sender.checked
            rbSelectByTimeWithoutTreatment.Checked = Not sender.checked
            rbSelectByTreatmentDateAndDailyMiteDrop.Checked = Not sender.checked
            rbSelectByDailyMiteDropGrowRate.Checked = Not sender.checked
        ElseIf sender Is rbSelectByFittness Then
            rbSelectByDailyMiteDrop.Checked = Not sender.checked
            rbSelectNoSelection.Checked = Not sender.checked
            rbSelectByTimeWithoutTreatment.Checked = Not sender.checked
            rbSelectByTreatmentDateAndDailyMiteDrop.Checked = Not sender.checked
            rbSelectByDailyMiteDropGrowRate.Checked = Not sender.checked
        ElseIf sender Is rbSelectNoSelection Then
            rbSelectByFittness.Checked = Not sender.checked
            rbSelectByDailyMiteDrop.Checked = Not sender.checked
            rbSelectByTimeWithoutTreatment.Checked = Not sender.checked
            rbSelectByTreatmentDateAndDailyMiteDrop.Checked = Not sender.checked
            rbSelectByDailyMiteDropGrowRate.Checked = Not sender.checked
        ElseIf sender Is rbSelectByTimeWithoutTreatment Then
            rbSelectByFittness.Checked = Not sender.checked
            rbSelectByDailyMiteDrop.Checked = Not sender.checked
            rbSelectNoSelection.Checked = Not sender.checked
            rbSelectByTreatmentDateAndDailyMiteDrop.Checked = Not sender.checked
            rbSelectByDailyMiteDropGrowRate.Checked = Not sender.checked
        ElseIf sender Is rbSelectByDailyMiteDropGrowRate Then
            rbSelectByFittness.Checked = Not sender.checked
            rbSelectNoSelection.Checked = Not sender.checked
            rbSelectByTimeWithoutTreatment.Checked = Not sender.checked
            rbSelectByTreatmentDateAndDailyMiteDrop.Checked = Not sender.checked
            rbSelectByDailyMiteDrop.Checked = Not sender.checked
        ElseIf sender Is rbSelectByTreatmentDateAndDailyMiteDrop Then
            rbSelectByFittness.Checked = Not sender.checked
            rbSelectNoSelection.Checked = Not sender.checked
            rbSelectByTimeWithoutTreatment.Checked = Not sender.checked
            rbSelectByDailyMiteDrop.Checked = Not sender.checked
            rbSelectByDailyMiteDropGrowRate.Checked = Not sender.checked
        End If
    End Sub

    ''' <summary>
    ''' Shared handler for edits to any input: flags the setup as not saved and clears the output
    ''' controls, so results computed from earlier inputs are not left on screen.
    ''' </summary>
    Private Sub txtInput_changed()
        IsSaved = False
        ClearOutputControls()
    End Sub

    ''' <summary>
    ''' KeyDown fires for every key press, including keys that leave the text unchanged, so even
    ''' moving the cursor marks the setup unsaved and clears the outputs.
    ''' </summary>
    Private Sub txt_KeyDown(sender As Object, e As KeyEventArgs)
        txtInput_changed()
    End Sub

    Private Sub rbt_CheckedChanged(sender As Object, e As EventArgs)
        txtInput_changed()
    End Sub

    Private Sub chb_CheckedChanged(sender As Object, e As EventArgs)
        txtInput_changed()
    End Sub
    ''' <summary>
    ''' Same hand-made exclusivity as the selection group, for the four mating buttons: the clicked
    ''' one is checked and the other three are set to False.
    ''' </summary>
    Private Sub rbMating_Clicked(sender As Object, e As EventArgs) Handles rbMatingControlled.Click, rbMatingOutsideApiary.Click, rbMatingWithinApiary.Click, rbMatingInbreedingSister_Brother.Click
        sender.checked = True
        If sender Is rbMatingControlled Then
            rbMatingOutsideApiary.Checked = False
            rbMatingWithinApiary.Checked = False
            rbMatingInbreedingSister_Brother.Checked = False
        ElseIf sender Is rbMatingOutsideApiary Then
            rbMatingControlled.Checked = False
            rbMatingWithinApiary.Checked = False
            rbMatingInbreedingSister_Brother.Checked = False
        ElseIf sender Is rbMatingWithinApiary Then
            rbMatingOutsideApiary.Checked = False
            rbMatingControlled.Checked = False
            rbMatingInbreedingSister_Brother.Checked = False
        ElseIf sender Is rbMatingInbreedingSister_Brother Then
            rbMatingOutsideApiary.Checked = False
            rbMatingControlled.Checked = False
            rbMatingWithinApiary.Checked = False
        End If
    End Sub
    
#End Region

#Region "Connection to other controls"

    ''' <summary>
    ''' Copies the checked selection button into SelectBy1. One click raises CheckedChanged on the
    ''' button being unchecked as well as the one being checked, and the early exit drops the
    ''' unchecked one, so only the new choice is written. A checked button with no branch below
    ''' leaves SelectBy1 unchanged.
    ''' </summary>
    Private Sub rbSelectByDailyMiteDrop_CheckedChanged(sender As Object, e As EventArgs) Handles rbShareMitesDuringSwarming.CheckedChanged, rbSelectByDailyMiteDrop.CheckedChanged, rbSelectByFittness.CheckedChanged, rbSelectNoSelection.CheckedChanged, rbSelectByTimeWithoutTreatment.CheckedChanged, rbSelectByTreatmentDateAndDailyMiteDrop.CheckedChanged, rbSelectByDailyMiteDropGrowRate.CheckedChanged, rbClearMitesinSwarms.CheckedChanged
        If sender.checked = False Then Exit Sub
        If sender Is rbSelectByDailyMiteDrop Then
            SelectBy1 = SelectBy.MiteDrop
        ElseIf sender Is rbSelectByFittness Then
            SelectBy1 = SelectBy.Health
        ElseIf sender Is rbSelectNoSelection Then
            SelectBy1 = SelectBy.Random
        ElseIf sender Is rbSelectByTimeWithoutTreatment Then
            SelectBy1 = SelectBy.TimeSinceLastTreatment
        ElseIf sender Is rbSelectByDailyMiteDropGrowRate Then
            SelectBy1 = SelectBy.MiteDropGrowRate
        ElseIf sender Is rbSelectByTreatmentDateAndDailyMiteDrop Then
            SelectBy1 = SelectBy.TimeSinceLastTreatmentAndMiteDrop
        End If
    End Sub

    ''' <summary>
    ''' Copies the checked mating button into Mating1. As with SelectBy1, unchecking events exit
    ''' early, so the value that remains is the last button to become checked.
    ''' </summary>
    Private Sub rbMatingControlled_CheckedChanged(sender As Object, e As EventArgs) Handles rbMatingControlled.CheckedChanged, rbMatingOutsideApiary.CheckedChanged, rbMatingWithinApiary.CheckedChanged, rbMatingInbreedingSister_Brother.CheckedChanged
        If sender.checked = False Then Exit Sub
        If sender Is rbMatingControlled Then
            Mating1 = Mating.Controlled
        ElseIf sender Is rbMatingOutsideApiary Then
            Mating1 = Mating.NaturalOutsideApiary
        ElseIf sender Is rbMatingWithinApiary Then
            Mating1 = Mating.NaturalWithinApiary
        ElseIf sender Is rbMatingInbreedingSister_Brother Then
            Mating1 = Mating.InbreedingSister_Brother
        End If
    End Sub
#End Region

#Region "Input colonies around this apiary"

    ''' <summary>
    ''' Asks for a results file and fills the colonies-around group from two of its INI sections.
    ''' Each section is split on null characters into key names. In each name, Aver is replaced by
    ''' Around and the result is compared with the name of each direct child of gbColoniesAround, so
    ''' key xAverY fills control xAroundY with that key's value. Controls nested inside other
    ''' containers in the group are not reached.
    ''' </summary>
    Private Sub btnColoniesAroundFind_Click(sender As Object, e As EventArgs) Handles btnColoniesAroundFind.Click
        Dim fileName As String = OpenFile(workingDirectory, "(.txt)|*.txt")
        txtColoniesAroundFile.Text = fileName
        Dim section As String
        section = INIAccess.INIRead(fileName, "Colonies-results")
        Dim Inputlines() As String = section.Split(ControlChars.NullChar)
        For Each oControl In gbColoniesAround.Controls
            For i = 0 To Inputlines.Length - 1
                If oControl.name = Inputlines(i).Replace("Aver", "Around") Then
                    oControl.Text = INIAccess.INIRead(fileName, "Colonies-results", Inputlines(i))
                End If
            Next
        Next
        ' The mites section is matched the same way. A control whose name matches keys in both
        ' sections ends up with the mites value, since that one is written last.
        section = INIAccess.INIRead(fileName, "Mites-results")
        Inputlines = section.Split(ControlChars.NullChar)
        For Each oControl In gbColoniesAround.Controls
            For i = 0 To Inputlines.Length - 1
                If oControl.name = Inputlines(i).Replace("Aver", "Around") Then
                    oControl.Text = INIAccess.INIRead(fileName, "Mites-results", Inputlines(i))
                End If
            Next
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Resets only TextBox children of the group; the late-bound assignment turns the integer 0
    ''' into the text "0".
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        For Each oControl In gbColoniesAround.Controls
            If TypeOf oControl Is TextBox Then oControl.text = 0
        Next
    End Sub

    Private Sub frmApiary_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Keeps swarming and making splits exclusive: the clicked button is checked and the other one
    ''' is set to False.
    ''' </summary>
    Private Sub rbSwarming_Click(sender As Object, e As EventArgs) Handles rbMakingSplits.Click, rbSwarming.Click
        sender.checked = True
        If sender Is rbSwarming Then
            rbMakingSplits.Checked = Not sender.checked
        ElseIf sender Is rbMakingSplits Then
            rbSwarming.Checked = Not sender.checked
        End If
    End Sub

#Region "Checking consistency"

    Private Sub UsersGuideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UsersGuideToolStripMenuItem.Click
        ' The manual is looked up next to the executable and opened by its file association.
        ' Process.Start throws if the file is missing. Mono hands a document to no opener, so
        ' there the desktop's opener is started with the manual.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The path is wrapped in double quotes so that a startup path containing spaces
            ' reaches xdg-open as a single argument.
            Process.Start("xdg-open", """" & Application.StartupPath & "/Manual.pdf""")
        Else
            Process.Start(Application.StartupPath & "\Manual.pdf")
        End If
    End Sub
#End Region

End Class
