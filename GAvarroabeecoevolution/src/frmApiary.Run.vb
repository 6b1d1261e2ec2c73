Imports Bratemex.MyMath

Partial Public Class frmApiary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The run of the genetic algorithm: the colonies and their mites are built from the inputs,
    ''' then every step of krok days the mites breed, are groomed, treated and carried between
    ''' colonies, the queens are bred and the colonies selected, and the results are drawn, for
    ''' txtNoOfYears years or until Ukoncit is raised (F9, or every colony dead).
    ''' </summary>
    Private Sub Main()
        KeyPreview = True
        Ukoncit = False
        ClearGraphs()
        time = StartDate
        krokNo = 0
        ColonyGen = 0
        SumOfDiedColoniesDueMites = 0
        SumOfDiedColoniesDueHungry = 0
        sumOfMitesInSeazon = 0
        sumOfColoniesInSeazon = 0
        lastKrokNoInSeazon = -1
        InitialNoOfColonies = txtColoniesCountInitial.Text
        Colonies.Clear()
        For i As Integer = 1 To InitialNoOfColonies
            Dim noOfMites As Double = Math.Max(0, txtMitesInitialNo.Text * (1 + RandomSign() * Rnd.NextDouble() * txtMitesInitialNoRandomize.Text / 100))
            Colonies.Add(New Colony(RoundToIntegerRandomly(noOfMites), Me))
        Next

        'colonies around: their drones, their mites and their share of the horizontal transmission
        droneAround = New BeeGenome()
        droneAround.Gens.Add(New beeGen(txtGroomingAround.Text, txtHorTransmissionAround.Text / 100, txtLethalNoOfMitesAround.Text, txtColonyReprodAround.Text))
        miteAround = New miteGenom(BeeGenome.enSex.female, Me)
        miteAround.Pathogenity = txtPathogenityAround.Text
        miteAround.ReproductiveRate = txtReproductiveRateAround.Text
        miteAround.ReproductiveCycles = txtMiteReproductiveCyclesAround.Text
        horTransmissionSumAround = txtColoniesAroundNoOf.Text * txtHorTransmissionAround.Text / 100

        Dim endTime As Date = StartDate.AddYears(txtNoOfYears.Text)
        Do While time < endTime And Not Ukoncit
            ' The drop of the last step goes into the history; this step's drop counts from 0.
            For Each col As Colony In Colonies
                col.DailyMiteDrop(True) = 0
            Next
            DoBreedMites()
            DoGrooming()
            DoTreat()
            DoHorizontalTranmitionOfMites(txtMitesSeazonalAround.Text)
            DoBreeding(txtRateOfBestQueens.Text / 100, txtRateOfWorstQueens.Text / 100, SelectBy1, Mating1, ColonyGen, rbSwarming.Checked,
                       rbCopyMitesDuringSwarming.Checked, rbShareMitesDuringSwarming.Checked, rbClearMitesinSwarms.Checked)
            LetThemDie(txtReinvasion.Text / 100, rbSwarming.Checked)
            If Ukoncit Then Exit Do
            Graph()
            For Each col As Colony In Colonies
                col.Queen.Age += 1
                col.age += 1
            Next
            time = time.AddDays(krok)
            krokNo += 1
            ' Lets the window draw and take F9 between two steps.
            Application.DoEvents()
        Loop
        IsRunning = False
    End Sub

    ''' <summary>
    ''' Under Mono the DoEvents of a run hands no shortcut key to the menu, so F9 typed during the
    ''' run comes in as the window's key press (KeyPreview) and stops it.
    ''' </summary>
    Private Sub frmApiary_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F9 AndAlso IsRunning Then Start_StopToolStripMenuItem.PerformClick()
    End Sub

End Class
