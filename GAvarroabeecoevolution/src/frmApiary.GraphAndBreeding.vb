' Draws the apiary's charts and runs the spring breeding step for the simulated colonies and their
' mites. Graph sorts the colony list and rebuilds the per-colony series by list position. It then
' records the step's averages into arrays indexed by krokNo, into time-series charts and into one
' semicolon-separated dataLine entry. DoBreeding chooses between DoSwarming and DoMakeSplits,
' which act only in May while the day of month is at most krok; both take breeders from the end of
' a sorted list, append new colonies after looping, replace old queens and get every new queen's
' drones from MatingDrones. ColonyGen is passed by reference so the caller sees its increment.
Option Explicit On

Imports Bratemex.MyMath
Imports Bratemex.Services

Partial Public Class frmApiary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws all charts for the current step. Per-colony series are cleared and rebuilt from the
    ''' sorted list, so a point's X is the colony's position, not a stable identity; time series
    ''' gain one point per call. Colony averages divide by Colonies.Count, while the three mite
    ''' traits divide by the total mite count, so colonies with more mites weigh more. With no
    ''' colonies or no mites these are Double divisions by zero and yield NaN rather than an
    ''' exception.
    ''' </summary>
    Private Sub Graph()
        Dim sumMites As Double = 0.0#
        Dim sumGrooming As Double = 0.0#
        Dim sumHorTransmission As Double = 0.0
        Dim sumLethalNoOfMites As Double = 0.0
        Dim sumNoOfSwarms As Double = 0.0
        Dim sumReproductiveRate As Double = 0.0
        Dim sumReproductiveCycles As Double = 0.0
        Dim sumDailyMiteDrop As Double = 0.0
        Dim sumPathogenity As Double = 0.0
        ' Sorting first fixes the X order of every per-colony series below.
        SortColonies(SelectBy1, True)
        serMites_colony.Points.Clear()
        serHorTransmission_Colony.Points.Clear()
        serGrooming_Colony.Points.Clear()
        serMiteReproductiveCycles_Colony.Points.Clear()
        serReproductiveRate_Colony.Points.Clear()
        serPathogenity_Colony.Points.Clear()
        serLethalNoOfMites_Colony.Points.Clear()
        serDaily_mite_drop_Colony.Points.Clear()
        serHealth_Colony.Points.Clear()
        For i As Integer = 0 To Colonies.Count - 1
            Dim C = Colonies(i)
            serGrooming_Colony.Points.AddXY(i, C.Grooming)
            ' Zero values of horizontal transmission, mite drop and health are left off their
            ' series, while grooming and lethal mite number are plotted for every colony.
            If C.HorTransmission > 0 Then serHorTransmission_Colony.Points.AddXY(i, C.HorTransmission)
            If C.DailyMiteDrop(False) > 0 Then serDaily_mite_drop_Colony.Points.AddXY(i, C.DailyMiteDrop(False))
            ' Totals are summed for every colony, including colonies without mites, so their zeros
            ' lower the per-colony averages.
            sumMites += C.Mites.Count
            sumGrooming += C.Grooming
            sumHorTransmission += C.HorTransmission
            sumLethalNoOfMites += C.LethalNoOfMites
            sumNoOfSwarms += C.NoOfSwarms
            sumDailyMiteDrop += C.DailyMiteDrop(False)
            ' Mite trait means exist only for colonies with mites, which also keeps the per-colony
            ' divisions below from dividing by zero.
            If C.Mites.Count > 0 Then
                serMites_colony.Points.AddXY(i, C.Mites.Count)
                Dim ReproductiveCycles As Double = 0.0
                Dim ReproductiveRate As Double = 0.0
                Dim Pathogenity As Double = 0.0
                For j As Integer = 0 To C.Mites.Count - 1
                    Dim M = C.Mites(j)
                    ReproductiveRate += M.ReproductiveRate
                    ReproductiveCycles += M.ReproductiveCycles
                    Pathogenity += M.Pathogenity
                Next
                ' Raw sums, not per-colony means, feed the totals, so the later averages over
                ' sumMites are means over all mites. Example: a colony with 2 mites of rate 1 and
                ' one with 8 mites of rate 2 give 18 / 10 = 1.8 overall, while their per-colony
                ' points are 1 and 2.
                sumReproductiveCycles += ReproductiveCycles
                sumReproductiveRate += ReproductiveRate
                sumPathogenity += Pathogenity
                ' Each per-colony point is that colony's mean over its own mites.
                serMiteReproductiveCycles_Colony.Points.AddXY(i, ReproductiveCycles / (C.Mites.Count))
                serReproductiveRate_Colony.Points.AddXY(i, ReproductiveRate / (C.Mites.Count))
                serPathogenity_Colony.Points.AddXY(i, Pathogenity / (C.Mites.Count))
                If C.Health(C.Mites) > 0 Then serHealth_Colony.Points.AddXY(i, C.Health(C.Mites))
            End If
            serLethalNoOfMites_Colony.Points.AddXY(i, C.LethalNoOfMites)
        Next
        '################################################
        txtDatum.Text = time.ToLongDateString
        ' Going through the long date string keeps only the date part of time.
        arrTime(krokNo) = CDate(time.ToLongDateString)
        Try
            dataLine(krokNo) = time.ToShortDateString
        Catch ex As Exception
            mbox(" dataLine.dim:  " & dataLine.GetLength(0) & " krokNo:  " & krokNo)
        End Try

        ' dataLine fields are appended in a fixed order: date, colony count, krokNo, ColonyGen,
        ' deaths due to mites, deaths due to hunger, then averages of horizontal transmission,
        ' grooming, swarms, lethal mite number, mites, daily mite drop, reproductive cycles,
        ' reproductive rate and pathogenity. Reordering these statements changes what each column
        ' means.
        txtColonies_count.Text = Colonies.Count
        arrColonies(krokNo) = Colonies.Count
        dataLine(krokNo) += "; " & Colonies.Count

        txtMitesGeneration.Text = krokNo
        dataLine(krokNo) += "; " & krokNo

        txtColonyGen.Text = ColonyGen
        dataLine(krokNo) += "; " & ColonyGen

        txtDied.Text = SumOfDiedColoniesDueMites & "/" & SumOfDiedColoniesDueHungry
        dataLine(krokNo) += "; " & SumOfDiedColoniesDueMites
        dataLine(krokNo) += "; " & SumOfDiedColoniesDueHungry
        '#################################################
        serColoniesTime.Points.AddXY(arrTime(krokNo),
                    {arrColonies(krokNo) / CDbl(txtColoniesCountInitial.Text) * 100})
        '#################################################
        serColoniesTime2.Points.AddXY(arrTime(krokNo),
                    {arrColonies(krokNo)})
        '#################################################
        txtHorTransmissionAver.Text = RoundToValNumTXT(sumHorTransmission / Colonies.Count, 3) * 100
        ' The text box shows the average times 100, while the array, charts and dataLine keep the
        ' unscaled average.
        arrHorTransmissionAver(krokNo) = sumHorTransmission / Colonies.Count
        ' A zero average is not plotted on the absolute chart.
        If arrHorTransmissionAver(krokNo) > 0 Then
            serHorTransmissionTime.Points.AddXY(arrTime(krokNo),
                                                {arrHorTransmissionAver(krokNo)})
        End If
        ' The relative chart is skipped when the input value is zero, so it never divides by it.
        If CDbl(txtHorTransmissionAverInput.Text) <> 0 Then
            serHorTransmissionRelativeTime.Points.AddXY(arrTime(krokNo),
                                                        {(arrHorTransmissionAver(krokNo) / CDbl(txtHorTransmissionAverInput.Text) * 100 - 1) * 100})
        End If
        dataLine(krokNo) += "; " & arrHorTransmissionAver(krokNo)
        '#################################################
        txtGroomingAver.Text = RoundToValNumTXT(sumGrooming / Colonies.Count, 3)
        ' Relative series plot the percent deviation from the input-box value, (average / input -
        ' 1) * 100. Example: an average of 0.55 against an input of 0.5 plots 10.
        arrGroomingAver(krokNo) = sumGrooming / Colonies.Count
        serGroomingTime.Points.AddXY(arrTime(krokNo),
                                    {arrGroomingAver(krokNo)})
        serGroomingRelativeTime.Points.AddXY(arrTime(krokNo),
                                    {(arrGroomingAver(krokNo) / CDbl(txtGroomingAverInput.Text) - 1) * 100})
        dataLine(krokNo) += "; " & arrGroomingAver(krokNo)
        '#################################################
        txtColonyReprodAver.Text = RoundToValNumTXT(sumNoOfSwarms / Colonies.Count, 3)
        ' NoOfSwarms is averaged over all colonies, including those that cast none.
        arrNoOfSwarmsAver(krokNo) = sumNoOfSwarms / Colonies.Count
        serNoOfSwarmsTime.Points.AddXY(arrTime(krokNo),
                                         {arrNoOfSwarmsAver(krokNo)})
        dataLine(krokNo) += "; " & arrNoOfSwarmsAver(krokNo)
        '#################################################
        txtLethalNoOfMitesAver.Text = RoundToValNumTXT(sumLethalNoOfMites / Colonies.Count, 4)
        arrLethalNoOfMitesAver(krokNo) = sumLethalNoOfMites / Colonies.Count
        serLethalNoOfMitesTime.Points.AddXY(arrTime(krokNo),
                                        {arrLethalNoOfMitesAver(krokNo)})
        serLethalNoOfMitesRelativeTime.Points.AddXY(arrTime(krokNo),
                                        {(arrLethalNoOfMitesAver(krokNo) / CDbl(txtLethalNoOfMitesAverInput.Text) - 1) * 100})
        dataLine(krokNo) += "; " & arrLethalNoOfMitesAver(krokNo)
        '#################################################
        txtMitesAver.Text = RoundToValNumTXT(sumMites / Colonies.Count, 3)
        ' sumMites is the total mite count, so this is mites per colony.
        arrMitesAver(krokNo) = sumMites / Colonies.Count
        serMitesTime.Points.AddXY(arrTime(krokNo),
                                        {arrMitesAver(krokNo)})
        dataLine(krokNo) += "; " & arrMitesAver(krokNo)
        '################################################
        If IsSummer(time.Month) Then
            '################################################
            If Not lastKrokNoInSeazon = krokNo Then
                ' lastKrokNoInSeazon holds the last step that was added, so a second Graph call in
                ' the same step does not count its colonies and mites twice.
                sumOfColoniesInSeazon += Colonies.Count
                sumOfMitesInSeazon += sumMites
            End If
            '################################################
            lastKrokNoInSeazon = krokNo
            ' Only a September step whose day of month is at most krok plots the seasonal mean,
            ' which weights every counted colony equally: steps of 10 colonies each with 200, 300
            ' and 400 mites give 900 / 30 = 30 mites per colony.
            If time.Month = 9 And time.Day <= krok Then
                '################################################
                serMitesAverSeazonalTime.Points.AddXY(arrTime(krokNo),
                                            {sumOfMitesInSeazon / sumOfColoniesInSeazon})
                '################################################
                txtMitesSeazonalAver.Text = RoundToValNumTXT(sumOfMitesInSeazon / sumOfColoniesInSeazon, 3)
            End If
        Else
            ' Outside the months IsSummer accepts, the seasonal totals reset, so every season
            ' starts from zero.
            sumOfMitesInSeazon = 0
            sumOfColoniesInSeazon = 0
        End If
        '################################################
        arrDaily_mite_dropAver(krokNo) = sumDailyMiteDrop / Colonies.Count
        ' The daily mite drop average goes to dataLine even when zero, but only positive values
        ' are plotted.
        If arrDaily_mite_dropAver(krokNo) > 0 Then
            serDaily_mite_dropTime.Points.AddXY(arrTime(krokNo),
                                            {arrDaily_mite_dropAver(krokNo)})
        End If
        dataLine(krokNo) += "; " & arrDaily_mite_dropAver(krokNo)
        '#################################################
        txtMiteReproductiveCyclesAver.Text = RoundToValNumTXT(sumReproductiveCycles / sumMites, 4)
        arrReproductiveCyclesAver(krokNo) = sumReproductiveCycles / sumMites
        serReproductiveCyclesTime.Points.AddXY(arrTime(krokNo),
                                        {arrReproductiveCyclesAver(krokNo)})
        serReproductiveCyclesRelativeTime.Points.AddXY(arrTime(krokNo),
                                        {(arrReproductiveCyclesAver(krokNo) / CDbl(txtReproductiveCyclesAverInput.Text) - 1) * 100})
        dataLine(krokNo) += "; " & arrReproductiveCyclesAver(krokNo)
        '#################################################
        txtReproductiveRateAver.Text = RoundToValNumTXT(sumReproductiveRate / sumMites, 4)
        arrReproductiveRateAver(krokNo) = sumReproductiveRate / sumMites
        serReproductiveRateTime.Points.AddXY(arrTime(krokNo),
                                        {arrReproductiveRateAver(krokNo)})
        serReproductiveRateRelativeTime.Points.AddXY(arrTime(krokNo),
                                        {(arrReproductiveRateAver(krokNo) / CDbl(txtReproductiveRateAverInput.Text) - 1) * 100})
        dataLine(krokNo) += "; " & arrReproductiveRateAver(krokNo)
        '#################################################
        txtPathogenityAver.Text = RoundToValNumTXT(sumPathogenity / sumMites, 4)
        arrPathogenityAver(krokNo) = sumPathogenity / sumMites
        serPathogenityTime.Points.AddXY(arrTime(krokNo),
                                        {arrPathogenityAver(krokNo)})
        serPathogenityRelativeTime.Points.AddXY(arrTime(krokNo),
                                        {(arrPathogenityAver(krokNo) / CDbl(txtPathogenityAverInput.Text) - 1) * 100})
        dataLine(krokNo) += "; " & arrPathogenityAver(krokNo)
        '#################################################
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Returns BeeGenome.NoOfMatingDrones drones for one new queen, sourced by the form's Mating1.
    ''' _Queen is used only for sister-brother mating, and _ColoniesSelectedForQueenBreeding only
    ''' for controlled mating, which needs that list to be non-empty.
    ''' </summary>
    Function MatingDrones(ByVal _ColoniesSelectedForQueenBreeding As List(Of Colony), ByVal _Queen As BeeGenome) As List(Of BeeGenome)
        Dim drons As New List(Of BeeGenome)
        ' Outside drones are in proportion to surrounding colonies among all colonies. Example:
        ' with 12 drones per mating, 30 colonies around and 10 in the apiary, 12 * 30 / 40 = 9
        ' come from outside and 3 from inside. The Double is converted implicitly to Integer,
        ' rounding to nearest with halves to even.
        Dim noOfDronesFromOuterColonies As Integer = BeeGenome.NoOfMatingDrones * CDbl(txtColoniesAroundNoOf.Text) / (Colonies.Count + CDbl(txtColoniesAroundNoOf.Text))
        ' via is a local copy, so the switch to within-apiary mating lasts only for this call. With
        ' no drone from outside, outside mating starts within the apiary.
        Dim via As Mating = If(Mating1 = Mating.NaturalOutsideApiary And noOfDronesFromOuterColonies = 0, Mating.NaturalWithinApiary, Mating1)
        '#########################################################
        For j As Integer = 1 To BeeGenome.NoOfMatingDrones
            Select Case via
                Case Mating.Controlled
                    ' A breeder is drawn anew for each drone, so one queen can father several
                    ' drones of the same mating.
                    drons.Add(_ColoniesSelectedForQueenBreeding(Rnd.Next(_ColoniesSelectedForQueenBreeding.Count)).Queen.SonOfMe)
                Case Mating.NaturalOutsideApiary
                    ' Outside drones are added first; once the list reaches the outside share, the
                    ' rest of this call's drones come from random apiary queens.
                    drons.Add(droneAround)
                    If drons.Count = noOfDronesFromOuterColonies Then via = Mating.NaturalWithinApiary
                Case Mating.NaturalWithinApiary
                    ' Any colony currently in the list can supply drones.
                    drons.Add(Colonies(Rnd.Next(Colonies.Count)).Queen.SonOfMe)
                Case Mating.InbreedingSister_Brother
                    ' All drones are sons of the queen passed in.
                    drons.Add(_Queen.SonOfMe)
            End Select
        Next
        Return drons
    End Function

    ''' <summary>
    ''' RateOfBestQueens is the share of colonies used as breeders in both branches;
    ''' RateOfWorstQueens is used only when splitting. ColonyGen is ByRef so an increment made by
    ''' either branch reaches the caller.
    ''' </summary>
    Sub DoBreeding(ByVal RateOfBestQueens As Double, _
                   ByVal RateOfWorstQueens As Double, _
                   ByVal selectBy1 As SelectBy, _
                   ByVal Mating1 As Mating, _
                   ByRef ColonyGen As Integer, _
                   ByVal swarming As Boolean, _
                   ByVal bCopyMites As Boolean, _
                   ByVal bShareMites As Boolean, _
                   ByVal bClearMites As Boolean)
        ' Swarming and splitting exclude each other. DoSwarming takes no selectBy1 or Mating1: it
        ' sorts by the form's SelectBy1, and MatingDrones always reads the form's Mating1.
        If swarming Then
            DoSwarming(RateOfBestQueens, ColonyGen, bCopyMites, bShareMites, bClearMites)
        Else
            DoMakeSplits(RateOfBestQueens, RateOfWorstQueens, selectBy1, Mating1, ColonyGen, bCopyMites, bShareMites, bClearMites)
        End If
    End Sub


    ''' <summary>
    ''' Each colony casts a whole number of swarms derived from its NoOfSwarms. New colonies collect
    ''' in newColonies and are appended only after the For Each, because adding to a List while
    ''' enumerating it with For Each throws.
    ''' </summary>
    Sub DoSwarming(ByVal RateOfBestQueens As Double, ByRef ColonyGen As Integer, ByVal bCopyMites As Boolean, ByVal bShareMites As Boolean, ByVal bClearMites As Boolean)
        If time.Month = 5 Then
            '### Kdyz je ocekavany prumerny den prvniho rojeni:
            If time.Day <= krok Then
                Dim newColonies = New List(Of Colony)
                Dim ColoniesSelectedForQueenBreeding As New List(Of Colony)
                Dim NoOfOuterSwarms As Integer
                '######################################################
                ''' Select colonies which will be used as queen breeders:
                SortColonies(SelectBy1, False)
                ' Breeders are the last entries after sorting: with 20 colonies and a rate of 0.2
                ' the Double counter runs from 19 down to 16, giving 4 colonies; a rate of 0 gives
                ' none and a rate of 1 gives all.
                For i As Double = Colonies.Count - 1 To Colonies.Count * (1 - RateOfBestQueens) Step -1
                    ColoniesSelectedForQueenBreeding.Add(Colonies(i))
                Next
                '############### SWARMING ################
                NoOfOuterSwarms = 0
                ' Re-sorting changes only the order in which colonies swarm; the breeder list
                ' already holds its references.
                SortColonies(SelectBy.SwarmsPerColony, False)
                For Each C In Colonies
                    ' The count comes from RoundToIntegerRandomly of NoOfSwarms; below one, the
                    ' colony is skipped by jumping to NextRaj.
                    C.CastedSwarms = RoundToIntegerRandomly(C.NoOfSwarms)
                    If C.CastedSwarms < 1 Then GoTo NextRaj
                    Dim drons As List(Of BeeGenome) = MatingDrones(ColoniesSelectedForQueenBreeding, C.Queen)
                    ' The first swarm takes over the colony's age and the parent's age restarts at
                    ' 0; the swarm gets a daughter of the parent's queen, mated with freshly drawn
                    ' drones.
                    Dim newC As New Colony
                    newC.CastedSwarms = C.CastedSwarms
                    newC.age = C.age
                    C.age = 0
                    newC.Queen = C.Queen.DaughterOfMe(time)
                    newC.Queen.SemenInSpermatheca = drons
                    newC.Mites.Clear()
                    Dim MitesCount As Integer = C.Mites.Count
                    ' Sharing moves floor(0.65 * n) + 1 mites from the front of the parent's list,
                    ' because the Double counter includes its bound: 10 mites give jj 0 to 6, so 7
                    ' move and 3 stay. Copying gives the swarm clones of all mites and leaves the
                    ' parent unchanged. Clearing moves every mite to the swarm and empties the
                    ' parent. Sharing and copying need more than one mite.
                    If bShareMites Then
                        If MitesCount > 1 Then
                            For jj As Double = 0 To MitesCount * 0.65
                                newC.Mites.Add(C.Mites(0))
                                C.Mites.Remove(C.Mites(0))
                            Next
                        End If
                    ElseIf bCopyMites Then
                        If MitesCount > 1 Then
                            For j As Integer = 0 To MitesCount - 1
                                newC.Mites.Add(C.Mites(j).Clone)
                            Next
                        End If
                    ElseIf bClearMites Then
                        newC.Mites.AddRange(C.Mites)
                        C.Mites.Clear()
                    Else
                        mboxEx("Došlo k nějaké chybě!")
                    End If
                    newColonies.Add(newC)
                    ' Afterswarms take mites from the first swarm, not the parent, and recount it
                    ' each time, so they split what is left: a first swarm holding 7 gives the
                    ' second swarm 5 (jj 0 to 4.55) and keeps 2, and a third swarm then takes
                    ' those 2. With clearing they start empty.
                    For ii = 1 To C.CastedSwarms - 1
                        Dim newCc As New Colony(1, Me)
                        newCc.CastedSwarms = C.CastedSwarms
                        newCc.Queen = C.Queen.DaughterOfMe(time)
                        newCc.Queen.SemenInSpermatheca = MatingDrones(ColoniesSelectedForQueenBreeding, C.Queen)
                        newCc.Mites.Clear()
                        MitesCount = newC.Mites.Count
                        If MitesCount > 1 Then
                            If bShareMites Then
                                If MitesCount > 1 Then
                                    For jj As Double = 0 To MitesCount * 0.65
                                        newCc.Mites.Add(newC.Mites(0))
                                        newC.Mites.Remove(newC.Mites(0))
                                    Next
                                End If
                            ElseIf bCopyMites Then
                                If MitesCount > 1 Then
                                    For j As Integer = 0 To MitesCount - 1
                                        newCc.Mites.Add(newC.Mites(j).Clone)
                                    Next
                                End If
                            ElseIf bClearMites Then
                                GoTo RojVytvoren
                            Else
                                mboxEx("Došlo k nějaké chybě!")
                            End If
                        End If
RojVytvoren:
                        newColonies.Add(newCc)
                    Next
NextRaj:
                Next
                ' NoOfOuterSwarms counts new swarms plus queens replaced below; any of these
                ' raises ColonyGen by one, however many occurred.
                Colonies.AddRange(newColonies)
                NoOfOuterSwarms += newColonies.Count
                newColonies.Clear()
                '########################################################
                For j As Integer = 0 To Colonies.Count - 1
                    Dim C = Colonies(j)
                    ' Every colony in the list, new swarms included, is checked; an old queen is
                    ' replaced by her own daughter, who is mated after being set, so
                    ' sister-brother drones are her sons.
                    If C.Queen.Age >= BeeGenome.maxAge Then
                        NoOfOuterSwarms += 1
                        C.Queen = C.Queen.DaughterOfMe(time)
                        C.Queen.SemenInSpermatheca = MatingDrones(ColoniesSelectedForQueenBreeding, C.Queen)
                    End If
                Next
                If NoOfOuterSwarms > 0 Then ColonyGen += 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Brings the apiary back toward InitialNoOfColonies by splitting, then replaces old queens and
    ''' those of the worst share. Sorting here uses the selectBy1 parameter, which shadows the
    ''' form's SelectBy1.
    ''' </summary>
    Sub DoMakeSplits(ByVal RateOfBestQueens As Double, ByVal RateOfWorstQueens As Double, ByVal selectBy1 As SelectBy, ByVal Mating1 As Mating, ByRef ColonyGen As Integer, ByVal bCopyMites As Boolean, ByVal bShareMites As Boolean, ByVal bClearMites As Boolean)

        ' The two month tests together mean month 5; the block runs while the day of month is at
        ' most krok.
        If time.Month <= 5 And time.Month >= 5 And time.Day <= krok Then

            Dim newColonies As New List(Of Colony)
            Dim ColoniesSelectedForQueenBreeding As New List(Of Colony)
            Dim NoOfOuterSplits As Integer
            Dim NoOfSplits As Integer
            Dim ColoniesWithWorstQueens As New List(Of Colony)
            ' Splits replace lost colonies but at most double the apiary: with 100 initial and 70
            ' left, min(30, 70) = 30; with 40 left, min(60, 40) = 40, giving 80. With no losses
            ' the method exits before any queen replacement.
            NoOfSplits = Math.Min(InitialNoOfColonies - Colonies.Count, Colonies.Count)
            If NoOfSplits < 1 Then Exit Sub
            '######################################################
            ''' Select colonies which will be used as queen breeders:
            NoOfOuterSplits = 0
            SortColonies(selectBy1, False)
            For i As Double = Colonies.Count - 1 To Colonies.Count * (1 - RateOfBestQueens) Step -1
                ColoniesSelectedForQueenBreeding.Add(Colonies(i))
            Next
            ' The worst colonies are the first entries of the sort: with 20 colonies and a rate of
            ' 0.1, i runs from 0 to 1, giving 2.
            For i As Double = 0 To Colonies.Count * RateOfWorstQueens - 1
                ColoniesWithWorstQueens.Add(Colonies(i))
            Next
            '###################################################################
            RandomizeList(ColoniesSelectedForQueenBreeding)
            RandomizeList(Colonies)


            For j As Integer = 0 To Colonies.Count - 1
                Dim C As Colony = Colonies(j)
                ' Only the first NoOfSplits colonies of the shuffled list are split.
                If newColonies.Count >= NoOfSplits Then ''' Other Colonies will keep their queen
                    Exit For
                End If
                '###################################################################################
                '###################################################################################
                Dim drons As List(Of BeeGenome) = MatingDrones(ColoniesSelectedForQueenBreeding, C.Queen)
                Dim newColony As New Colony

                Dim motherColony As Colony = C
                ' The mother is a random breeder when any exist; otherwise random colonies are
                ' drawn until one is outside the worst list, and C is kept when it is not in that
                ' list.
                If ColoniesSelectedForQueenBreeding.Count > 0 Then
                    motherColony = ColoniesSelectedForQueenBreeding(Rnd.Next(ColoniesSelectedForQueenBreeding.Count))
                Else
                    ''' Mother colony must not come from the pool of worse colonies (ColoniesWithWorstQueens):
                    Do While ColoniesWithWorstQueens.Contains(motherColony)
                        motherColony = Colonies(Rnd.Next(Colonies.Count))
                    Loop
                End If
                newColony.Queen = motherColony.Queen.DaughterOfMe(time)
                newColony.Queen.SemenInSpermatheca = drons

                ' Mites always come from C, the colony being split, with the same share and copy
                ' rules as swarming; clearing leaves the split without mites and C keeps all of
                ' its own.
                Dim MitesCount As Integer = C.Mites.Count
                If MitesCount > 1 Then
                    If bShareMites Then
                        For jj As Double = 0 To MitesCount * 0.65
                            newColony.Mites.Add(C.Mites(0))
                            C.Mites.Remove(C.Mites(0))
                        Next
                    ElseIf bCopyMites Then
                        For j1 As Integer = 0 To MitesCount - 1
                            newColony.Mites.Add(C.Mites(j1).Clone)
                        Next
                    ElseIf bClearMites Then
                        GoTo SplitVytvoren
                    Else
                        mboxEx("Došlo k nějaké chybě!")
                    End If
                End If
SplitVytvoren:
                newColonies.Add(newColony)
            Next

            ' Splits are appended after the loop, so the replacement pass below covers them too.
            Colonies.AddRange(newColonies)

            NoOfOuterSplits += newColonies.Count
            newColonies.Clear()


            '########################################################
            For j As Integer = 0 To Colonies.Count - 1
                Dim C = Colonies(j)
                ' A queen is replaced when old or when her colony's index is below Colonies.Count
                ' * RateOfWorstQueens in the list as it now stands, shuffled and extended by the
                ' splits.
                If C.Queen.Age >= BeeGenome.maxAge Or j < Colonies.Count * RateOfWorstQueens Then
                    NoOfOuterSplits += 1
                    ' The replacement is a daughter of a random breeder unless every colony is a
                    ' breeder (rate 1) or none exist; then low-index colonies get a daughter of a
                    ' random colony from index Colonies.Count * RateOfWorstQueens upward, and old
                    ' queens a daughter of their own.
                    If RateOfBestQueens < 1 And ColoniesSelectedForQueenBreeding.Count > 0 Then
                        C.Queen = ColoniesSelectedForQueenBreeding(Rnd.Next(0, ColoniesSelectedForQueenBreeding.Count)).Queen.DaughterOfMe(time)
                    ElseIf j < Colonies.Count * RateOfWorstQueens Then ''' Sent queen to the beginning of the array (worst bees):
                        ' The Double lower bound is converted to Integer for Rnd.Next: 25 colonies
                        ' at 0.1 give 2.5, which rounds to 2, so indices 2 to 24 can be drawn.
                        C.Queen = Colonies(Rnd.Next(Colonies.Count * RateOfWorstQueens, Colonies.Count)).Queen.DaughterOfMe(time)
                    Else
                        C.Queen = C.Queen.DaughterOfMe(time)
                    End If
                    ' Mating happens after the new queen is set, so with sister-brother mating the
                    ' drones are sons of this new queen.
                    C.Queen.SemenInSpermatheca = MatingDrones(ColoniesSelectedForQueenBreeding, C.Queen)
                End If
            Next
            ' ColonyGen rises by one for a season with any split or replacement.
            If NoOfOuterSplits > 0 Then ColonyGen += 1
        End If
    End Sub

End Class
