Imports Xunit

''' <summary>
''' Selection, breeding and dying: the steps of a run, each on a small apiary of chosen colonies.
''' </summary>
Public Class SelectionTests
    ''' <summary>
    ''' AssertSortedBy builds 50 colonies that differ only in what setUp makes of v, calls the
    ''' private SortColonies with the given selection, and passes when key, read from the colonies
    ''' in their new order, never decreases. Ties are allowed.
    ''' </summary>
    Private Shared Sub AssertSortedBy(ByVal selectBy As frmApiary.SelectBy, ByVal setUp As Action(Of Colony, Integer), ByVal key As Func(Of Colony, Double))
        Using frm As New frmApiary()
            frm.time = New Date(2001, 6, 1)
            ' The values 0 to 49 are added in random order, so the list is not already sorted and
            ' the test cannot pass unless SortColonies sorts it.
            For Each v As Integer In Enumerable.Range(0, 50).OrderBy(Function(i) MyMath.Rnd.Next())
                Dim col As Colony = NewColony(Queen(1000, swarms:=1), 0)
                ' Every queen starts with its last treatment at frm.time, so the
                ' time-since-treatment keys differ only by the days that setUp subtracts.
                col.Queen.DateOfLastTreatment = frm.time
                setUp(col, v)
                frm.Colonies.Add(col)
            Next
            CallPrivate(frm, "SortColonies", selectBy, False)
            Dim keys As List(Of Double) = frm.Colonies.Select(key).ToList()
            ' Assert.Equal compares the two sequences item by item, so it holds only when the list
            ' is already in ascending key order.
            Assert.Equal(keys.OrderBy(Function(k) k), keys)
        End Using
    End Sub

    <Fact>
    Public Sub EachSelectionSortsTheColoniesItsWay()
        ' Each colony takes the mites of a fresh colony built with v, so its health comes from v,
        ' and the sort is checked on Health of its own mites.
        AssertSortedBy(frmApiary.SelectBy.Health, Sub(c, v) c.Mites.AddRange(NewColony(Nothing, v).Mites), Function(c) c.Health(c.Mites))
        ' v is spread out as a mite drop, for example v = 3 gives 63.
        AssertSortedBy(frmApiary.SelectBy.MiteDrop, Sub(c, v) c.DailyMiteDrop = v * 21, Function(c) c.DailyMiteDrop)
        ' A larger v moves the last treatment v days earlier, so ascending Ticks puts the colony
        ' treated longest ago first.
        AssertSortedBy(frmApiary.SelectBy.TimeSinceLastTreatment, Sub(c, v) c.Queen.DateOfLastTreatment = c.Queen.DateOfLastTreatment.AddDays(-v),
                       Function(c) c.Queen.DateOfLastTreatment.Ticks)
        ' With v Mod 7, many colonies have a drop of 0 and the two factors do not rise together,
        ' so neither one alone gives the order. Given the same time since treatment, a drop of 0
        ' divides by 1 and a drop of 63 divides by 64, so the negated key puts the drop of 0
        ' first.
        AssertSortedBy(frmApiary.SelectBy.TimeSinceLastTreatmentAndMiteDrop,
                       Sub(c, v)
                           c.Queen.DateOfLastTreatment = c.Queen.DateOfLastTreatment.AddDays(-v)
                           c.DailyMiteDrop = (v Mod 7) * 21
                       End Sub,
                       Function(c) -(c.Queen.TimeSinceLastTreatment(New Date(2001, 6, 1)) + 1) / (c.DailyMiteDrop + 1))
        AssertSortedBy(frmApiary.SelectBy.MitesCount, Sub(c, v) c.Mites.AddRange(NewColony(Nothing, v).Mites), Function(c) c.Mites.Count)
        ' Three readings are pushed through DailyMiteDrop(True), and each series rises faster as v
        ' grows: v = 0 gives 1, 2, 7 and v = 2 gives 1, 4, 13.
        AssertSortedBy(frmApiary.SelectBy.MiteDropGrowRate,
                       Sub(c, v)
                           c.DailyMiteDrop(True) = 1
                           c.DailyMiteDrop(True) = v + 2
                           c.DailyMiteDrop(True) = 3 * v + 7
                       End Sub,
                       Function(c) c.MiteDropGrowRate)
        ' The queen is replaced so that NoOfSwarms follows v.
        AssertSortedBy(frmApiary.SelectBy.SwarmsPerColony, Sub(c, v) c.Queen = Queen(1000, swarms:=v), Function(c) c.NoOfSwarms)
        AssertSortedBy(frmApiary.SelectBy.CastedSwarms, Sub(c, v) c.CastedSwarms = v, Function(c) c.CastedSwarms)
    End Sub

    ''' <summary>
    ''' Four colonies of ten mites breed in May, as swarms or as splits with one mites option.
    ''' </summary>
    Private Shared Function Breed(ByVal swarming As Boolean, ByVal copy As Boolean, ByVal share As Boolean, ByVal clear As Boolean, Optional ByVal initial As Integer = 8) As List(Of Colony)
        ' A fresh form is used for each call, so the four parents are always Colonies(0) to
        ' Colonies(3), and anything added after them is the young colonies.
        Using frm As New frmApiary()
            frm.time = New Date(2001, 5, 1)
            frm.InitialNoOfColonies = initial
            For i As Integer = 1 To 4
                frm.Colonies.Add(NewColony(Queen(100000, swarms:=1), 10))
                ' Age 7 marks the parents, so the tests can see which side of a swarm keeps the
                ' colony's age.
                frm.Colonies(i - 1).age = 7
            Next
            Dim generation As Integer = 0
            frm.DoBreeding(0.5, 0, frmApiary.SelectBy.Health, frmApiary.Mating.Controlled, generation, swarming, copy, share, clear)
            ' generation is passed by reference, and it is expected to be 1 exactly when breeding
            ' added colonies and 0 when it added none.
            Assert.Equal(If(frm.Colonies.Count > 4, 1, 0), generation)
            Return frm.Colonies
        End Using
    End Function

    <Fact>
    Public Sub SwarmsAndSplitsTakeTheirMitesAsTheOptionSays()
        ' DoBreeding appends the young after the four parents, so Take(4) and Skip(4) split the
        ' list into parents and young.
        Dim parents As Func(Of List(Of Colony), IEnumerable(Of Integer)) = Function(l) l.Take(4).Select(Function(c) c.Mites.Count)
        Dim young As Func(Of List(Of Colony), IEnumerable(Of Integer)) = Function(l) l.Skip(4).Select(Function(c) c.Mites.Count)

        ' With the share option the ten mites are split between parent and young: 3 stay and 7 go.
        Dim swarms As List(Of Colony) = Breed(True, False, True, False)
        Assert.Equal({3, 3, 3, 3}, parents(swarms))
        Assert.Equal({7, 7, 7, 7}, young(swarms))
        ' After swarming, the parent colonies restart at age 0 and the swarms carry the age 7.
        Assert.All(swarms.Take(4), Sub(c) Assert.Equal(0.0, c.age))
        Assert.All(swarms.Skip(4), Sub(c) Assert.Equal(7.0, c.age))
        swarms = Breed(True, True, False, False)
        Assert.Equal({10, 10, 10, 10}, parents(swarms))
        Assert.Equal({10, 10, 10, 10}, young(swarms))
        ' With the copy option both sides end with 10 mites, but no mite of the first swarm equals
        ' any parent mite.
        Assert.Empty(swarms(4).Mites.Intersect(swarms.Take(4).SelectMany(Function(c) c.Mites)))
        swarms = Breed(True, False, False, True)
        ' With the clear option the parents lose their mites while the swarms keep all 10.
        Assert.Equal({0, 0, 0, 0}, parents(swarms))
        Assert.Equal({10, 10, 10, 10}, young(swarms))

        Dim splits As List(Of Colony) = Breed(False, False, True, False)
        Assert.Equal({3, 3, 3, 3}, parents(splits))
        Assert.Equal({7, 7, 7, 7}, young(splits))
        ' The queens of the splits start at age 0.
        Assert.All(splits.Skip(4), Sub(c) Assert.Equal(0.0, c.Queen.Age))
        splits = Breed(False, True, False, False)
        Assert.Equal({10, 10, 10, 10}, parents(splits))
        Assert.Equal({10, 10, 10, 10}, young(splits))
        splits = Breed(False, False, False, True)
        ' With clear on splits the young are the ones left without mites, the reverse of swarming.
        Assert.Equal({10, 10, 10, 10}, parents(splits))
        Assert.Equal({0, 0, 0, 0}, young(splits))
        ' At the initial number of colonies no splits are made.
        Assert.Equal(4, Breed(False, False, True, False, initial:=4).Count)
    End Sub

    <Fact>
    Public Sub DronesComeFromTheColoniesTheMatingModeNames()
        Using frm As New frmApiary()
            ' The queens are told apart by grooming: the apiary's 1 and 2, the breeder's 3, the
            ' queen being mated 4 and the colonies around 5.
            frm.Colonies.Add(NewColony(Queen(1000, grooming:=1), 0))
            frm.Colonies.Add(NewColony(Queen(1000, grooming:=2), 0))
            Dim breeders As New List(Of Colony) From {NewColony(Queen(1000, grooming:=3), 0)}
            Dim mated As BeeGenome = Queen(1000, grooming:=4)
            Dim around As New BeeGenome()
            around.Gens.Add(New beeGen(5, 0, 1000, 1))
            ' droneAround is private and is set by reflection. The outside-apiary case hands out
            ' this very object, which Assert.Same checks later.
            GetType(frmApiary).GetField("droneAround", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, around)
            ' The lambda is run again at each call, so it picks up whichever mating radio button
            ' is checked at that moment. The first gene's grooming is rounded to tell the drone
            ' sources apart.
            Dim groomings As Func(Of IEnumerable(Of Double)) = Function() frm.MatingDrones(breeders, mated).Select(Function(d) Math.Round(d.Gens(0).Grooming))

            frm.rbMatingControlled.Checked = True
            ' Controlled mating gives ten drones, all from the breeder.
            Assert.Equal(Enumerable.Repeat(3.0, 10), groomings())
            frm.rbMatingInbreedingSister_Brother.Checked = True
            ' Sister-brother inbreeding takes every drone from the queen being mated herself.
            Assert.Equal(Enumerable.Repeat(4.0, 10), groomings())
            frm.rbMatingWithinApiary.Checked = True
            Assert.All(groomings(), Sub(g) Assert.Contains(g, {1.0, 2.0}))
            frm.rbMatingOutsideApiary.Checked = True
            frm.txtColoniesAroundNoOf.Text = "3"
            ' 10 drones * 3 colonies around / (2 + 3) colonies come from around, the rest from within.
            Dim drones As List(Of BeeGenome) = frm.MatingDrones(breeders, mated)
            ' The first 6 drones are the around object itself, and the other 4 come from the
            ' apiary's two colonies.
            Assert.All(drones.Take(6), Sub(d) Assert.Same(around, d))
            Assert.All(drones.Skip(6), Sub(d) Assert.Contains(Math.Round(d.Gens(0).Grooming), {1.0, 2.0}))
            ' With no colonies around every drone comes from within.
            frm.txtColoniesAroundNoOf.Text = "0"
            Assert.All(groomings(), Sub(g) Assert.Contains(g, {1.0, 2.0}))
        End Using
    End Sub

    <Fact>
    Public Sub ColoniesDieOfMitesOfSwarmingAndOfHunger()
        Using frm As New frmApiary()
            ' Mites: in summer half of the dead colony's mites reinvade the living ones.
            frm.time = New Date(2001, 7, 1)
            Dim sick As Colony = NewColony(Queen(100), 200)
            Dim healthy As Colony = NewColony(Queen(100000), 10)
            frm.Colonies.AddRange({sick, healthy})
            ' 200 mites kill the sick colony, and 200 × 0.5 = 100 of them join the healthy
            ' colony's 10, which gives the 110 checked below.
            CallPrivate(frm, "LetThemDie", 0.5, False)
            Assert.Same(healthy, Assert.Single(frm.Colonies))
            Assert.Equal(110, healthy.Mites.Count)

            ' Swarming: of the ten colonies whose queen is 0 steps old, 10 % + 1 leave.
            frm.Colonies.Clear()
            For i As Integer = 1 To 20
                frm.Colonies.Add(NewColony(Queen(100000), 0))
                If i <= 10 Then frm.Colonies(i - 1).Queen.Age = 0
            Next
            CallPrivate(frm, "LetThemDie", 0.5, True)
            ' Of the 10 colonies with queens of age 0, 10 % + 1 = 2 swarm away, so 20 colonies
            ' become 18.
            Assert.Equal(18, frm.Colonies.Count)
            ' Only colonies with a queen of age 0 leave: 8 remain and the 10 older ones are all
            ' kept.
            Assert.Equal(8, frm.Colonies.Where(Function(c) c.Queen.Age = 0).Count())

            ' Hunger: in September young colonies that cast swarms die down to the initial number.
            frm.time = New Date(2001, 9, 1)
            frm.InitialNoOfColonies = 4
            frm.Colonies.Clear()
            For i As Integer = 1 To 8
                frm.Colonies.Add(NewColony(Queen(100000), 0))
                frm.Colonies(i - 1).CastedSwarms = If(i <= 2, 0, 1)
            Next
            Dim neverSwarmed As List(Of Colony) = frm.Colonies.Take(2).ToList()
            CallPrivate(frm, "LetThemDie", 0.5, False)
            ' 8 colonies against an initial number of 4, so the 4 extra die, all taken from the 6
            ' that cast swarms.
            Assert.Equal(4, frm.Colonies.Count)
            ' Assert.Subset checks that both colonies that never swarmed are among the survivors.
            Assert.Subset(frm.Colonies.ToHashSet(), neverSwarmed.ToHashSet())
            ' With too few young swarming colonies, hunger takes those there are and no more.
            frm.Colonies.Clear()
            For i As Integer = 1 To 8
                frm.Colonies.Add(NewColony(Queen(100000), 0))
                frm.Colonies(i - 1).CastedSwarms = If(i <= 6, 0, 1)
            Next
            CallPrivate(frm, "LetThemDie", 0.5, False)
            ' Only the 2 colonies that cast swarms can die, so 6 remain even though the initial
            ' number is 4.
            Assert.Equal(6, frm.Colonies.Count)
            Assert.All(frm.Colonies, Sub(c) Assert.Equal(0, c.CastedSwarms))
        End Using
    End Sub
End Class
