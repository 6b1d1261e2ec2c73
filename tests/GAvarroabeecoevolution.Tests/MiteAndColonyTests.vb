Imports Xunit

Public Class MiteAndColonyTests
    <Fact>
    Public Sub RandomMitesComeFromTheMitesInputsAndFemalesComeMated()
        Using frm As New frmApiary()
            ' txtPathogenityRandomize keeps the form's own value; the range 1 to 3 allows up to 50
            ' percent either way around 2.
            frm.txtPathogenityAverInput.Text = "2"
            frm.txtReproductiveRateAverInput.Text = "1"
            ' A randomize of 0 makes the rate and the cycles exactly their averages.
            frm.txtReprRateRandomize.Text = "0"
            frm.txtReproductiveCyclesAverInput.Text = "3"
            frm.txtReprCyclesRandomize.Text = "0"
            For i As Integer = 1 To 50
                Dim female As New miteGenom(BeeGenome.enSex.female, frm)
                Assert.InRange(female.Pathogenity, 1.0, 3.0)
                Assert.Equal(1.0, female.ReproductiveRate)
                Assert.Equal(3.0, female.ReproductiveCycles)
                Assert.Equal(0, female.Age)
                ' The female carries exactly one male, and that male carries none of its own.
                Assert.Empty(Assert.Single(female.SemenInSpermatheca).SemenInSpermatheca)
            Next
            Assert.Empty(New miteGenom(BeeGenome.enSex.male, frm).SemenInSpermatheca)
        End Using
    End Sub

    <Fact>
    Public Sub DaughtersTakeEachTraitFromMotherOrMateAndSonsFromTheMother()
        Dim mother As miteGenom = Mite(1, 2, 3)
        mother.Age = 2
        ' The mate's traits are ten times the mother's, so each daughter shows which parent each
        ' trait came from.
        mother.SemenInSpermatheca(0) = New miteGenom() With {.Pathogenity = 10, .ReproductiveRate = 20, .ReproductiveCycles = 30}
        Dim daughters As New List(Of miteGenom)
        For i As Integer = 1 To 100
            Dim daughter As miteGenom = mother.DaughterOfMe()
            Assert.Contains(daughter.Pathogenity, {1.0, 10.0})
            Assert.Contains(daughter.ReproductiveRate, {2.0, 20.0})
            Assert.Contains(daughter.ReproductiveCycles, {3.0, 30.0})
            Assert.Equal(0, daughter.Age)
            Assert.Empty(daughter.SemenInSpermatheca)
            daughters.Add(daughter)
            Dim son As miteGenom = mother.SonOfMe()
            ' A son is his mother mutated by 5 percent or not at all: 1 becomes 0.95, 1 or 1.05,
            ' and 3 becomes 2.85, 3 or 3.15.
            Assert.InRange(son.Pathogenity, 0.94, 1.06)
            Assert.InRange(son.ReproductiveCycles, 2.84, 3.16)
            Assert.Equal(0, son.Age)
        Next
        ' Over 100 daughters both parents' pathogenity turn up.
        Assert.Contains(daughters, Function(m) m.Pathogenity = 1.0)
        Assert.Contains(daughters, Function(m) m.Pathogenity = 10.0)
        ' The copy keeps the age and has its own list, but that list holds the same male object.
        Dim copy As miteGenom = mother.Clone()
        Assert.Equal(2, copy.Age)
        Assert.NotSame(mother.SemenInSpermatheca, copy.SemenInSpermatheca)
        Assert.Same(mother.SemenInSpermatheca(0), copy.SemenInSpermatheca(0))
    End Sub

    <Fact>
    Public Sub MutationChangesATraitByFivePercentOrNotAtAll()
        Dim mutated As Integer = 0
        ' All 1000 mites start with every trait at 1, so a changed trait is off by exactly 0.05;
        ' the test expects between 60 and 300 changes among 3000 traits.
        For i As Integer = 1 To 1000
            Dim m As miteGenom = Mite(1, 1, 1)
            m.DoMutate()
            For Each trait As Double In {m.Pathogenity, m.ReproductiveRate, m.ReproductiveCycles}
                If trait <> 1.0 Then
                    Assert.Equal(0.05, Math.Abs(trait - 1.0), 9)
                    mutated += 1
                End If
            Next
        Next
        Assert.InRange(mutated, 60, 300)
    End Sub

    <Fact>
    Public Sub HealthFallsWithThePathogenityOfTheMitesAgainstTheLethalNumber()
        ' 250 mites of pathogenity 1 against a lethal number of 1000 give 100 − 250/1000·100 = 75.
        Dim col As Colony = NewColony(Queen(1000), 250)
        Assert.Equal(1000, col.LethalNoOfMites)
        Assert.Equal(75.0, col.Health(col.Mites))
        Assert.Equal(100.0, col.Health(New List(Of miteGenom)))
        Assert.True(col.Health(NewColony(Queen(1000), 1200).Mites) < 0)
        Dim noLethal As Colony = NewColony(Queen(0), 1)
        ' A lethal number of 0 yields a health of 0.
        Assert.Equal(0.0, noLethal.Health(noLethal.Mites))
    End Sub

    <Fact>
    Public Sub TreatmentWorksOnlyFromItsThresholdOfDailyMiteDrop()
        Dim day As New Date(2001, 3, 1)
        Dim col As Colony = NewColony(Queen(100000), 500)
        ' A drop of 14·21 falls short of the threshold 15, so nothing is removed and no date is
        ' stored; 15·21 reaches it.
        col.DailyMiteDrop = 14 * 21
        col.DoTreat(15, 90, day)
        Assert.Equal(500, col.Mites.Count)
        Assert.Equal(0.0, col.MiteDropAfterTreatment)
        Assert.NotEqual(day, col.Queen.DateOfLastTreatment)

        col.DailyMiteDrop = 15 * 21
        col.DoTreat(15, 90, day)
        ' An efficacy of 90 takes 450 of the 500 mites, and those 450 are counted as drop.
        Assert.Equal(50, col.Mites.Count)
        Assert.Equal(450.0, col.MiteDropAfterTreatment)
        Assert.Equal(day, col.Queen.DateOfLastTreatment)
        ' Three days after the treatment the count is 4, so the treatment day itself is counted.
        Assert.Equal(4, col.Queen.TimeSinceLastTreatment(day.AddDays(3)))
        ' Even 100 percent efficacy leaves one mite.
        col.DoTreat(0, 100, day)
        Assert.Single(col.Mites)
    End Sub

    <Fact>
    Public Sub GroomingRemovesMitesByTheColonyRateAndCountsThemAsDrop()
        Dim col As Colony = NewColony(Queen(100000, grooming:=0.001), 1000)
        col.DoGrooming()
        ' 0.001·21·ln(1000)·1000 ≈ 145.06, which CInt makes 145, and the daily drop is that number
        ' over the 21 days.
        Dim groomed As Integer = CInt(0.001 * 21 * Math.Log(1000) * 1000)
        Assert.Equal(1000 - groomed, col.Mites.Count)
        Assert.Equal(groomed / 21, col.DailyMiteDrop, 9)
        Dim lone As Colony = NewColony(Queen(100000, grooming:=0.5), 1)
        lone.DoGrooming()
        ' A lone mite survives grooming, and three mites at rate 1 come down to one.
        Assert.Single(lone.Mites)
        Dim few As Colony = NewColony(Queen(100000, grooming:=1), 3)
        few.DoGrooming()
        Assert.Single(few.Mites)
    End Sub

    ''' <summary>
    ''' Two mites told apart by pathogenity breed once; the number of daughters mated with a son of
    ''' the other mite rather than of their mother.
    ''' </summary>
    Private Shared Function DaughtersMatedOutside(ByVal frm As frmApiary, ByVal level As RadioButton) As Integer
        level.Checked = True
        Dim col As Colony = NewColony(Queen(100000), 0)
        col.Mites.Add(Mite(1, 10, 1))
        col.Mites.Add(Mite(100, 20, 1))
        col.DoCrossoverMites(frm, New Date(2001, 6, 1))
        ' The 30 mites equal the two rates, 10 + 20, with both mothers gone after their one cycle.
        Assert.Equal(30, col.Mites.Count)
        ' Both mites end their single cycle and drop, the mate as well as the mother.
        Assert.Equal(2 / 21, col.DailyMiteDrop, 9)
        ' Daughters inherit no mutation, so a daughter's pathogenity is near 1 or 100, just like a
        ' son; a daughter counts as mated outside when her mate falls on the other side of 10.
        Return col.Mites.Where(Function(m) (m.Pathogenity < 10) <> (m.SemenInSpermatheca(0).Pathogenity < 10)).Count()
    End Function

    <Fact>
    Public Sub InbreedingLevelDecidesWhomTheMitesMateWith()
        Using frm As New frmApiary()
            Assert.Equal(0, DaughtersMatedOutside(frm, frm.rbInbreeding100))
            ' At level 0 all 30 daughters mate outside their own family.
            Assert.Equal(30, DaughtersMatedOutside(frm, frm.rbInbreeding0))
            ' Two mites in 30000 brood cells almost always sit alone, so each mates with its son.
            Assert.Equal(0, DaughtersMatedOutside(frm, frm.rbInbreedingReal))

            Dim winter As Colony = NewColony(Queen(100000), 5)
            ' On a December date the five mites remain five.
            winter.DoCrossoverMites(frm, New Date(2001, 12, 1))
            Assert.Equal(5, winter.Mites.Count)
            Dim overrun As Colony = NewColony(Queen(5), 0)
            overrun.Mites.Add(Mite(1, 10, 1))
            overrun.DoCrossoverMites(frm, New Date(2001, 6, 1))
            ' With a lethal number of 5, a mite of rate 10 overruns the colony, and Health then
            ' reads 0 even for an empty list.
            Assert.Equal(0.0, overrun.Health(New List(Of miteGenom)))
        End Using
    End Sub
End Class
