' Runs the per-step colony and mite operations of the apiary form: grooming, mite exchange between
' colonies and the surrounding area, mite breeding, treatments, and the removal of colonies that
' die from mites, swarming or hunger, with part of their mites handed to survivors. It also sets
' the document file, which drives the window title and image folder, clears output boxes, toggles
' input controls and rebuilds the chart series. These steps read and change shared form state:
' Colonies, time, krok, horTransmissionSumAround, the dying counters and Ukoncit. Colonies are
' removed from the shared list in place, so the steps see each other's results.
Imports System.IO
Imports Bratemex
Imports Bratemex.Services
Imports Bratemex.MyMath

Partial Public Class frmApiary
    Inherits System.Windows.Forms.Form

#Region "Public declarations"
#End Region

#Region "Private declarations"

#End Region

#Region "Form declarations"

#Region "Public declarations"
#End Region

#Region "Private declarations"
#End Region

#End Region

#Region "Public declarations"

#End Region

#Region "Graphing variables declaration"

#End Region

#Region "Declarations of accessing data"

#End Region

#Region "Public controls to which other forms can access"

#End Region

#Region " File "
    ''' <summary>
    ''' File of current document
    ''' </summary>
    Public Property File() As System.IO.FileInfo
        Get
            Return _file
        End Get
        Set(value As System.IO.FileInfo)
            _file = value
            ' Assigning Nothing stores it but leaves the title, working directory and image folder
            ' unchanged.
            If _file Is Nothing Then Exit Property
            shortFileName = System.IO.Path.GetFileNameWithoutExtension(_file.Name)
            ' Me_text reads File, so _file has to be stored first, as it is above.
            Me.Text = Me_text
            workingDirectory = _file.Directory.FullName
            ' The image folder sits beside the document and is named after it without extension,
            ' e.g. run1.x gives a folder run1.
            Me.FileImgDirectory = New System.IO.DirectoryInfo(_file.Directory.FullName & "\" & shortFileName)
        End Set
    End Property

    Private ReadOnly Property Me_text As String
        Get
            ' Recomputes shortFileName as a side effect; File.Name throws if no file has been set.
            shortFileName = System.IO.Path.GetFileNameWithoutExtension(File.Name)
            Return System.Reflection.Assembly.GetEntryAssembly.GetName.Name & "  " & Me.Version.ToString & " - " & shortFileName
        End Get
    End Property
#End Region

    Private Sub ClearOutputControls()
        ' Only direct TextBox children are cleared; controls nested in inner containers are not
        ' reached.
        For Each ctl In gbColoniesOutput.Controls
            If TypeOf ctl Is TextBox Then
                ctl.text = ""
            End If
        Next
        For Each ctl In gbMitesOutput.Controls
            If TypeOf ctl Is TextBox Then
                ctl.text = ""
            End If
        Next
    End Sub

    Public Sub EnableInputControls(ByVal enable As Boolean)

#Region "Enable or disable controls"
        ' Every direct child of the four input group boxes is switched, labels included.
        For Each ctl In gbColoniesInput.Controls
            ctl.enabled = enable
        Next
        For Each ctl In gbMitesInput.Controls
            ctl.enabled = enable
        Next
        For Each ctl In gbTreatment.Controls
            ctl.enabled = enable
        Next
        For Each ctl In gbColoniesAround.Controls
            ctl.enabled = enable
        Next
        txtReinvasion.Enabled = enable
#End Region

        ' The menu item colour shows the state: green while inputs are editable, red while they
        ' are locked.
        If enable Then
            Start_StopToolStripMenuItem.ForeColor = Color.Green
        Else
            Start_StopToolStripMenuItem.ForeColor = Color.Red
        End If
    End Sub

    Public Sub ClearGraphs()
        ' Allocates NoKroku + 1 empty slots, discarding any previous lines.
        ReDim dataLine(NoKroku)

        'Clear points
        For Each ser In ChartVpravoNahore.Series
            ' Points are cleared before the series are detached, so the same series objects come
            ' back empty when re-added below.
            ser.Points.Clear()
        Next
        For Each ser In ChartVpravoDole.Series
            ser.Points.Clear()
        Next
        For Each ser In ChartVlevoNahore.Series
            ser.Points.Clear()
        Next
        For Each ser In ChartVlevoDole.Series
            ser.Points.Clear()
        Next
        For Each ser In ChartMitesRelativeChange.Series
            ser.Points.Clear()
        Next
        For Each ser In ChartColoniesRelativeChange.Series
            ser.Points.Clear()
        Next

        'Clear series
        ChartVpravoNahore.Series.Clear()
        ChartVlevoDole.Series.Clear()
        ChartVlevoNahore.Series.Clear()
        ChartVpravoDole.Series.Clear()
        ChartMitesRelativeChange.Series.Clear()
        ChartColoniesRelativeChange.Series.Clear()

        'Put series to charts
        ChartVpravoNahore.Series.Add(serMitesTime)
        ChartVpravoNahore.Series.Add(serReproductiveRateTime)
        ChartVpravoNahore.Series.Add(serReproductiveCyclesTime)
        ChartVpravoNahore.Series.Add(serPathogenityTime)
        ChartVpravoNahore.Series.Add(serLethalNoOfMitesTime)
        ChartVpravoNahore.Series.Add(serDaily_mite_dropTime)
        ChartVpravoNahore.Series.Add(serNoOfSwarmsTime)

        ChartVlevoDole.Series.Add(serMites_colony)
        ChartVlevoDole.Series.Add(serReproductiveRate_Colony)
        ChartVlevoDole.Series.Add(serMiteReproductiveCycles_Colony)
        ChartVlevoDole.Series.Add(serLethalNoOfMites_Colony)
        ChartVlevoDole.Series.Add(serDaily_mite_drop_Colony)
        ChartVlevoDole.Series.Add(serHealth_Colony)

        ChartVpravoDole.Series.Add(serColoniesTime)
        ChartVpravoDole.Series.Add(serHorTransmissionTime)
        ChartVpravoDole.Series.Add(serGroomingTime)

        ChartVlevoNahore.Series.Add(serPathogenity_Colony)
        ChartVlevoNahore.Series.Add(serHorTransmission_Colony)
        ChartVlevoNahore.Series.Add(serGrooming_Colony)

        ChartMitesRelativeChange.Series.Add(serPathogenityRelativeTime)
        ChartMitesRelativeChange.Series.Add(serReproductiveRateRelativeTime)
        ChartMitesRelativeChange.Series.Add(serReproductiveCyclesRelativeTime)
        ChartMitesRelativeChange.Series.Add(serMitesAverSeazonalTime)

        ChartColoniesRelativeChange.Series.Add(serLethalNoOfMitesRelativeTime)
        ChartColoniesRelativeChange.Series.Add(serGroomingRelativeTime)
        ChartColoniesRelativeChange.Series.Add(serHorTransmissionRelativeTime)
        ChartColoniesRelativeChange.Series.Add(serColoniesTime2)

    End Sub

    ''' <summary>
    ''' Processes grooming
    ''' </summary>
    Private Sub DoGrooming()
        ' Each colony handles its own grooming.
        For Each col As Colony In Colonies
            col.DoGrooming()
        Next
    End Sub

    ''' <summary>
    ''' Process horizontal tranmition of mites among colonies
    ''' </summary>
    ''' <param name="txtMitesSeazonalAroundText">
    ''' String number, sum of huge amount of mites seazonal amount 
    ''' sources around weighted by pro ha representation of honey bee colonies per one km2
    ''' </param>
    Private Sub DoHorizontalTranmitionOfMites(ByVal txtMitesSeazonalAroundText As Double)
        ' The whole exchange, including mites leaving, happens only in months for which
        ' IsSummer(time.Month) is True.
        If IsSummer(time.Month) Then
            ' Pool of mites that will be dealt out to colonies at the end of this step.
            Dim mitesWhichShouldGetIn As New List(Of miteGenom)

            ' The sort order matters below: receiving runs from the last colony to the first, so
            ' later colonies take first from the pool.
            SortColonies(SelectBy.MitesCount, False)

            ' Apiary total of horizontal transmission, used both for the share of emigrants kept
            ' in the apiary and for each colony's share of arrivals.
            Dim horTransmissionSum As Double = 0
            For Each col As Colony In Colonies
                horTransmissionSum += col.HorTransmission
            Next

            For Each col As Colony In Colonies
                ' Emigrants per colony are rate × mite count × krok, randomly rounded; e.g. 0.01 ×
                ' 300 × 7 = 21.
                Dim no As Integer = RoundToIntegerRandomly((col.HorTransmission * col.Mites.Count) * krok) 'one colony's lost due to horizontal transmission
                For ii = 1 To no
                    Dim poz As Integer = Rnd.Next(0, col.Mites.Count)
                    Try
                        ' The ratio is the apiary's share of total transmission; e.g. sums 2 and 6
                        ' give 0.25. Mites not added to the pool are lost to the area.
                        If RandomSelector(True, False, horTransmissionSum / (horTransmissionSum + horTransmissionSumAround)) = True Then
                            mitesWhichShouldGetIn.Add(col.Mites(poz))
                        End If
                    Catch ex As Exception
                        Stop
                    End Try
                    'remove mite which went out
                    If Not col.Mites.Remove(col.Mites(poz)) Then
                        Stop
                    End If
                Next
            Next

            'mites from the area around
            Dim areaSourcedMitesTransmission As Integer = RoundToIntegerRandomly((horTransmissionSumAround * txtMitesSeazonalAroundText) * krok)

            ' Guards against dividing by zero when neither the apiary nor the area transmits.
            If (horTransmissionSum + horTransmissionSumAround) <> 0 Then
                For ii = 1 To RoundToIntegerRandomly(areaSourcedMitesTransmission * horTransmissionSum / (horTransmissionSum + horTransmissionSumAround))
                    mitesWhichShouldGetIn.Add(miteAround)
                Next
            End If

            Dim ColoniesNoOfMites As Integer
            Dim receivedMites As Integer
            ' Each pass splits the pool as it stood at the start of the pass; random rounding can
            ' leave mites over, which the next pass deals out.
            Do
                ColoniesNoOfMites = mitesWhichShouldGetIn.Count

                For cc = Colonies.Count - 1 To 0 Step -1
                    'Morder if kept mites in order to supress looking for colonies 
                    'while noone should not get in, typicaly september - winter period
                    If (horTransmissionSum + horTransmissionSumAround) * mitesWhichShouldGetIn.Count > 0 Then
                        ' A colony gets its rate over the apiary sum times the pool size; e.g. 0.5
                        ' / 2 × 20 = 5.
                        receivedMites = RoundToIntegerRandomly((Colonies(cc).HorTransmission / horTransmissionSum) * ColoniesNoOfMites)
                    Else
                        receivedMites = 0
                    End If
                    For mm = 1 To receivedMites
                        ' An empty pool ends the whole distribution, not just this colony.
                        If mitesWhichShouldGetIn.Count < 1 Then Exit Do
                        Dim poz As Integer = Rnd.Next(0, mitesWhichShouldGetIn.Count)
                        Colonies(cc).Mites.Add(mitesWhichShouldGetIn(poz))
                        mitesWhichShouldGetIn.RemoveAt(poz)
                    Next
                Next
            Loop While mitesWhichShouldGetIn.Count > 0
        End If

    End Sub

    Private Sub DoBreedMites()
        For Each col As Colony In Colonies
            ' Each colony breeds its mites, given the form and the current time.
            col.DoCrossoverMites(Me, time)
        Next
    End Sub

    Private Sub DoTreat()
        ' Treatment 0 runs every step, with no month condition.
        If ChbTreatment0.Checked Then
            For Each col As Colony In Colonies
                col.DoTreat(txtTreatment0Threshold.Text, txtTreatment0Efficiency.Text, time)
            Next
        End If
        If ChbTreatment1.Checked Then
            For Each col As Colony In Colonies
                ' Treatments 1–3 apply only in the configured month and only while the day is at
                ' most krok, i.e. in the month's opening steps.
                If time.Month = txtTreatment1Month.Text And time.Day <= krok Then
                    col.DoTreat(txtTreatment1Threshold.Text, txtTreatment1Efficiency.Text, time)
                End If
            Next
        End If
        If ChbTreatment2.Checked Then
            For Each col As Colony In Colonies
                If time.Month = txtTreatment2Month.Text And time.Day <= krok Then
                    col.DoTreat(txtTreatment2Threshold.Text, txtTreatment2Efficiency.Text, time)
                End If
            Next
        End If
        If ChbTreatment3.Checked Then
            For Each col As Colony In Colonies
                If time.Month = txtTreatment3Month.Text And time.Day <= krok Then
                    col.DoTreat(txtTreatment3Threshold.Text, txtTreatment3Efficiency.Text, time)
                End If
            Next
        End If
    End Sub

    Private Sub LetThemDie(ByVal ShareOfReivasion As Double, ByVal swarming As Boolean)

        ' Mites freed by dead colonies, later spread over the survivors.
        Dim mitesLeftToReinvade As New List(Of miteGenom)

        ' Per-step counters restart here; the Sum counters keep growing across steps.
        DyingColoniesPerKrokDueMites = 0
        DyingColoniesPerKrokDueHungry = 0

        '########################
        'Let them die due to mites infestation
        For pp = Colonies.Count - 1 To 0 Step -1
            If Colonies(pp).Health(Colonies(pp).Mites) <= 0 Then
                DyingColoniesPerKrokDueMites += 1
                SumOfDiedColoniesDueMites += 1

                If IsSummer(time.Month) Then
                    ' Takes the first share of the mites in list order; e.g. 200 mites × 0.3 gives
                    ' indices 0 to 59, i.e. 60 mites. Outside summer the mites die with the
                    ' colony.
                    For cc1 = 0 To Colonies(pp).Mites.Count * ShareOfReivasion - 1
                        mitesLeftToReinvade.Add(Colonies(pp).Mites(cc1))
                    Next
                End If

                Colonies.RemoveAt(pp)

            End If
        Next

        '########################
        'Let them die due to swarming
        If swarming = True Then
            Dim swarmedColonies As New List(Of Colony)

            'Get colonies ready to swarming
            For pp = Colonies.Count - 1 To 0 Step -1
                ' A queen age of zero or less marks the colony as ready to swarm.
                If Colonies(pp).Queen.Age <= 0 Then
                    swarmedColonies.Add(Colonies(pp))
                End If
            Next

            'Randomize them
            RandomizeList(swarmedColonies)

            'Let them die, if not enough of colonies, let the last remain
            If swarmedColonies.Count > 0 Then
                ' Takes CInt(n × 0.1) + 1 colonies from the end of the shuffled list; e.g. 25
                ' gives CInt(2.5) = 2, so indices 24 to 22, three colonies. A single ready colony
                ' is also removed.
                For pp = swarmedColonies.Count - 1 To swarmedColonies.Count - 1 - CInt(swarmedColonies.Count * 0.1) Step -1
                    '10% leave their colony including mites which can pick colony again
                    If IsSummer(time.Month) Then
                        For cc1 = 0 To swarmedColonies(pp).Mites.Count * ShareOfReivasion - 1
                            mitesLeftToReinvade.Add(swarmedColonies(pp).Mites(cc1))
                        Next
                    End If
                    Colonies.Remove(swarmedColonies(pp))
                Next
            End If
        End If

        ' Hunger culling happens only in month 9.
        If time.Month = 9 Then
            '###################################################################
            'Let them die due to hungry
#Region "Hungry "

            Dim x As Double = 0
            Dim selectedColony As Integer

            ' The backward scan stops at the first colony with no cast swarms; earlier colonies
            ' are not scanned. Candidates also need an age below 12, and Insert(0) keeps their
            ' order as in Colonies.
            SortColonies(SelectBy.CastedSwarms, False)
            Dim Coloniesfit As New List(Of Colony)
            For pp = Colonies.Count - 1 To 0 Step -1
                If Colonies(pp).CastedSwarms = 0 Then Exit For
                If Colonies(pp).age < 12 Then Coloniesfit.Insert(0, Colonies(pp))
            Next

            ' Culls fit colonies one at a time until the apiary is back to InitialNoOfColonies or
            ' no fit colony is left.
            While Colonies.Count > InitialNoOfColonies And Coloniesfit.Count > 0
                'One cycle per one colonies which will die
                'Roulletwheel
                Dim c() As Double
                ReDim c(Coloniesfit.Count - 1)

                ' With x = 0 each weight is 1 (0 ^ 0 is 1 too), so the roulette wheel picks
                ' uniformly; e.g. four candidates give c = 1, 2, 3, 4.
                c(0) = ((Coloniesfit(0).CastedSwarms) ^ x)
                For pp = 1 To Coloniesfit.Count - 1
                    c(pp) = c(pp - 1) + (Coloniesfit(pp).CastedSwarms) ^ x
                Next

                ' The first cumulative weight reaching r is chosen; r = 2.4 picks index 2.
                Dim r As Double = Rnd.NextDouble * c(Coloniesfit.Count - 1)
                For pp = 0 To Coloniesfit.Count - 1
                    If c(pp) >= r Then
                        selectedColony = pp
                        Exit For
                    End If
                Next

                DyingColoniesPerKrokDueHungry += 1
                SumOfDiedColoniesDueHungry += 1

                If IsSummer(time.Month) Then
                    For cc1 = 0 To Coloniesfit(selectedColony).Mites.Count * ShareOfReivasion - 1
                        mitesLeftToReinvade.Add(Coloniesfit(selectedColony).Mites(cc1))
                    Next
                End If

                ' Candidates were taken from Colonies, so the removal is expected to succeed.
                If Not Colonies.Remove(Coloniesfit(selectedColony)) Then
                    mbox("something is wrong!")
                End If

                ' Dropped from the candidates so it cannot be chosen again.
                Coloniesfit.RemoveAt(selectedColony)
            End While
#End Region

        End If

        ' With no colony left, the run is flagged to end and the freed mites are not
        ' redistributed.
        If Colonies.Count < 1 Then
            For ii = 1 To 100
                Beep()
            Next
            mboxErr(File.Name & vbCrLf & "All colonies died")
            Ukoncit = True
            Exit Sub
        End If

        'Spread mites in the area
        While mitesLeftToReinvade.Count > 0

            ' Each freed mite goes to a uniformly random surviving colony.
            Dim RandomPoz1 As Integer = Rnd.Next(0, mitesLeftToReinvade.Count)
            Dim poz2 As Integer = Rnd.Next(0, Colonies.Count)

            Try
                Colonies(poz2).Mites.Add(mitesLeftToReinvade(RandomPoz1))
            Catch ex As Exception
                Services.mbox(ex.ToString)
            End Try

            mitesLeftToReinvade.RemoveAt(RandomPoz1)

        End While

    End Sub

End Class
