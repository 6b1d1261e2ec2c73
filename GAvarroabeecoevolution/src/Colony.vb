' Models one honeybee colony in a coevolution simulation: a queen genome plus her stored drone
' semen set the colony's heritable traits, and a list of mite genomes is bred, groomed and treated
' against those traits. A caller typically runs DoCrossoverMites for a brood cycle, then
' DoGrooming and DoTreat, reading DailyMiteDrop and Health between steps. The counter _MiteDrop is
' shared state: breeding, grooming and the DailyMiteDrop setter all change it, and the setter can
' shift it into a three-value history used by MiteDropGrowRate. Once breeding finds Health at or
' below zero, IsDead is set and Health reports 0 from then on.
Imports Bratemex

Public Class Colony
    Public Mites As New List(Of miteGenom)
    Public Const proliferace As Integer = 2
    Dim IsDead As Boolean = False

    Property Queen As BeeGenome
    Property CastedSwarms As Integer = 0

    Dim _NoOfSwarms As Double

    ''' <summary>
    ''' Colony trait is the mean of the queen's two alleles and the drones' average allele, halved
    ''' again. Example: queen alleles 0.4 and 0.6 give 0.5; two drones at 0.2 and 0.8 add 0.1 and
    ''' 0.4; the total of 1.0 halves to 0.5. The Grooming, LethalNoOfMites and HorTransmission
    ''' properties below use the same formula.
    ''' </summary>
    Public ReadOnly Property NoOfSwarms As Double
        Get
            _NoOfSwarms = (Me.Queen.Gens(0).NoOfSwarms + Me.Queen.Gens(1).NoOfSwarms) / 2
            For i As Integer = 0 To BeeGenome.NoOfMatingDrones - 1
                _NoOfSwarms = _NoOfSwarms + (Me.Queen.SemenInSpermatheca(i).Gens(0).NoOfSwarms / BeeGenome.NoOfMatingDrones)
            Next
            Return _NoOfSwarms / 2
        End Get
    End Property

    Dim _grooming As Double

    Public ReadOnly Property Grooming As Double
        Get
            _grooming = (Me.Queen.Gens(0).Grooming + Me.Queen.Gens(1).Grooming) / 2
            For i As Integer = 0 To BeeGenome.NoOfMatingDrones - 1
                _grooming = _grooming + (Me.Queen.SemenInSpermatheca(i).Gens(0).Grooming / BeeGenome.NoOfMatingDrones)
            Next
            Return _grooming / 2
        End Get
    End Property

    Dim _LethalNoOfMites As Integer

    ''' <summary>
    ''' The backing field is Integer, so each assignment of the running Double total rounds it to a
    ''' whole number before the next drone is added.
    ''' </summary>
    Public ReadOnly Property LethalNoOfMites As Integer
        Get
            _LethalNoOfMites = (Me.Queen.Gens(0).LethalNoOfMites + Me.Queen.Gens(1).LethalNoOfMites) / 2
            For i As Integer = 0 To BeeGenome.NoOfMatingDrones - 1
                _LethalNoOfMites = _LethalNoOfMites + (Me.Queen.SemenInSpermatheca(i).Gens(0).LethalNoOfMites / BeeGenome.NoOfMatingDrones)
            Next
            Return _LethalNoOfMites / 2
        End Get
    End Property

    Dim _HorTransmission As Double

    Public ReadOnly Property HorTransmission As Double
        Get
            _HorTransmission = (Me.Queen.Gens(0).HorTransmission + Me.Queen.Gens(1).HorTransmission) / 2
            For i As Integer = 0 To BeeGenome.NoOfMatingDrones - 1
                _HorTransmission = _HorTransmission + (Me.Queen.SemenInSpermatheca(i).Gens(0).HorTransmission / BeeGenome.NoOfMatingDrones)
            Next
            Return _HorTransmission / 2
        End Get
    End Property

    Public Property Workers As Integer

    Dim _broodcells As Integer

    ''' <summary>
    ''' Default property, so colony(date) returns the brood cell count for that month. Example: any
    ''' date in May gives 30000, and November or December gives 0, which makes DoCrossoverMites skip
    ''' breeding.
    ''' </summary>
    Default ReadOnly Property Broodcells(ByVal time As Date) As Integer
        Get
            Select Case time.Month
                Case 1
                    Me._broodcells = 200
                Case 2
                    Me._broodcells = 5000
                Case 3, 8
                    Me._broodcells = 15000
                Case 4, 5, 6, 7
                    Me._broodcells = 30000
                Case 9, 10
                    Me._broodcells = 400
                Case 11, 12
                    Me._broodcells = 0
            End Select

            Return Me._broodcells
        End Get
    End Property

    Dim _Health As Double

    ''' <summary>
    ''' Health falls linearly with the summed pathogenity of the given mites. Example: a summed
    ''' pathogenity of 5 against a lethal count of 20 gives (1 - 5/20) * 100 = 75; a sum at or above
    ''' the lethal count gives 0 or less.
    ''' </summary>
    ReadOnly Property Health(ByVal ListofMites As List(Of miteGenom)) As Double
        Get
            If IsDead = True Then Return 0
            Dim PathogenitySUM As Double = 0
            For Each mite As miteGenom In ListofMites
                PathogenitySUM += mite.Pathogenity
            Next

            If Me.LethalNoOfMites > 0 Then
                _Health = (1 - PathogenitySUM / Me.LethalNoOfMites) * 100
            Else
                _Health = 0
            End If

            Return _Health
        End Get
    End Property

    Dim _MiteDropPrevious As Integer
    Dim _MiteDropPrePrevious As Integer
    Dim _MiteDrop As Integer

    ''' <summary>
    ''' there is only one value for three days interval and we are calculating the avaerage
    ''' </summary>
    Property DailyMiteDrop(Optional save As Boolean = False) As Double
        Get
            Return _MiteDrop / frmApiary.krok
        End Get
        Set(value As Double)
            If save Then
                _MiteDropPrePrevious = _MiteDropPrevious
                _MiteDropPrevious = _MiteDrop
            End If
            _MiteDrop = value
        End Set
    End Property

    Dim _MiteDropGrowRate As Double

    Public ReadOnly Property MiteDropGrowRate As Double
        Get
            ' Combines the second difference of the last three drop counts with the drop across
            ' the whole span.
            _MiteDropGrowRate = (3 / 31.5) * (_MiteDrop - 2 * _MiteDropPrevious + _MiteDropPrePrevious) / (_MiteDrop - _MiteDropPrePrevious)
            Return _MiteDropGrowRate
        End Get
    End Property

    Dim _MiteDropAfterTreatment As Integer
    ''' <summary>
    ''' Property to register the mite drop duriong a control number of mites on bottom boards
    ''' and evaluate the pestility of the colony
    ''' </summary>
    Property MiteDropAfterTreatment As Double
        Get
            Return _MiteDropAfterTreatment
        End Get
        Set(value As Double)
            _MiteDropAfterTreatment = value
        End Set
    End Property

    ''' <summary>
    ''' The daily drop from DailyMiteDrop is further divided by the brood cell count for the given
    ''' month.
    ''' </summary>
    Public ReadOnly Property Daily_mite_dropPerTreatmentInterval(ByVal time As Date) As Double
        Get
            Daily_mite_dropPerTreatmentInterval = _MiteDrop / frmApiary.krok / Broodcells(time)
        End Get
    End Property


    Dim _age As Double
    Public Property age As Double
        Get
            Return _age
        End Get
        Set(value As Double)
            _age = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a random female queen genome, a random worker count between 5000 and 50000 from
    ''' MyMath.Rnd, and the requested number of female mites.
    ''' </summary>
    Public Sub New(ByVal InitialNoOfmites As Integer, ByVal frm As frmApiary)

        Me.Queen = New BeeGenome(BeeGenome.enSex.female, frm)

        Workers = MyMath.Rnd.Next(5000, 50000)

        For i As Integer = 1 To InitialNoOfmites
            Mites.Add(New miteGenom(BeeGenome.enSex.female, frm))
        Next
    End Sub

    ''' <summary>
    ''' to create colonies with treatment data
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Breeds one generation: mothers are drawn at random from Mites and removed until the list is
    ''' empty, and daughters plus still-fertile mothers collect in NewMites, which then replaces
    ''' Mites. Breeding is skipped when the month has no brood or the queen is younger than 1.
    ''' </summary>
    Public Sub DoCrossoverMites(ByVal frm As frmApiary, time As Date)
        If broodcells(time) < 1 Then Exit Sub
        If Queen.Age < 1 Then Exit Sub
        Dim NoOfInitMites As Integer
        Dim NoOfInitialMitesInOneCycle As Integer
        Dim StartNoOfMites As Integer = Mites.Count

        'initial virtual allels
        Dim Mite As New miteGenom(BeeGenome.enSex.female, frm)
        Dim Virtul_Mite As New miteGenom(BeeGenome.enSex.female, frm)

        Dim NewMites As New List(Of miteGenom)
        Dim NoOfMite As Integer

        Dim random1 As Integer
        Dim random2 As Integer


        ' Debugger.Break calls here and below stop an attached debugger when a mite is older than
        ' its reproductive cycles; they change no state.
        For Each miteg As miteGenom In Mites
            If miteg.Age > miteg.ReproductiveCycles Then
                Debugger.Break()
            End If
        Next

        NoOfInitMites = Mites.Count
        If NoOfInitMites < 1 Then Exit Sub

        ' Inbreeding option: 0 means every mother pairs with another mite, 100 means every mother
        ' mates with her own son, and the real option allows as many self-matings as brood cells
        ' end up holding exactly one mite.
        If frm.rbInbreeding0.Checked Then
            NoOfInitialMitesInOneCycle = 0
        ElseIf frm.rbInbreeding100.Checked Then
            NoOfInitialMitesInOneCycle = Mites.Count
        ElseIf frm.rbInbreedingReal.Checked Then
            NoOfInitialMitesInOneCycle = NoOfCellsWithaSingleMite(time)
        End If

        Do
            NoOfInitMites = Mites.Count
            random1 = MyMath.Rnd.Next(0, NoOfInitMites) ' this is the mother mite
            Mite = Mites.Item(random1)

            If Mite.Age > Mite.ReproductiveCycles Then
                Debugger.Break()
            End If
            ' Self-mating branch. The check for a single remaining mite also keeps the partner
            ' search below from looping forever, since that search needs a second, distinct index.
            If NoOfInitialMitesInOneCycle >= 1 Or NoOfInitMites = 1 Then
                NoOfInitialMitesInOneCycle -= 1

                NoOfMite = MyMath.RoundToIntegerRandomly(Mite.ReproductiveRate)

                For i = 1 To NoOfMite
                    Dim Daughter As miteGenom = Mite.DaughterOfMe()
                    Daughter.SemenInSpermatheca.Add(Mite.SonOfMe())
                    Daughter.DoMutate()
                    If Daughter.ReproductiveCycles > 0 Then
                        NewMites.Add(Daughter)
                    End If
                    If Daughter.Age > 0 Then
                        Debugger.Break()
                    End If
                Next
                ' The mother survives into the next generation with age + 1 only while that age
                ' stays under her randomly rounded cycle count; otherwise she counts toward
                ' _MiteDrop.
                If Mite.Age + 1 < MyMath.RoundToIntegerRandomly(Mite.ReproductiveCycles) Then
                    Dim MotherNewCopy As miteGenom = Mite.Clone
                    MotherNewCopy.Age = Mite.Age + 1 'Mite.Age is a generational propery that should match with clutchproperty
                    If MotherNewCopy.ReproductiveCycles > 0 Then
                        NewMites.Add(MotherNewCopy)
                    End If
                    If Mite.Age > Mite.ReproductiveCycles Then
                        Debugger.Break()
                    End If
                Else
                    _MiteDrop += 1
                End If
                Mites.Remove(Mite)
            Else
                ' Cross-mating branch: picks a second mite at a different index, and each
                ' partner's daughters are fertilised by a son of the other.
                Do
                    random2 = MyMath.Rnd.Next(0, NoOfInitMites)
                Loop Until random1 <> random2

                Virtul_Mite = Mites.Item(random2)
                If Virtul_Mite.Age > Virtul_Mite.ReproductiveCycles Then
                    Debugger.Break()
                End If

                NoOfMite = MyMath.RoundToIntegerRandomly(Mite.ReproductiveRate)
                For i = 1 To NoOfMite
                    Dim Daughter As miteGenom = Mite.DaughterOfMe()
                    Daughter.SemenInSpermatheca.Add(Virtul_Mite.SonOfMe())
                    Daughter.DoMutate()
                    If Daughter.ReproductiveCycles > 0 Then
                        NewMites.Add(Daughter)
                    End If
                    If Daughter.Age > 0 Then
                        Debugger.Break()
                    End If
                Next

                NoOfMite = MyMath.RoundToIntegerRandomly(Virtul_Mite.ReproductiveRate)
                For i = 1 To NoOfMite
                    Dim Daughter As miteGenom = Virtul_Mite.DaughterOfMe()
                    Daughter.SemenInSpermatheca.Add(Mite.SonOfMe())
                    Daughter.DoMutate()
                    If Daughter.ReproductiveCycles > 0 Then
                        NewMites.Add(Daughter)
                    End If
                    If Daughter.Age > 0 Then
                        Debugger.Break()
                    End If
                Next

                If Mite.Age + 1 < MyMath.RoundToIntegerRandomly(Mite.ReproductiveCycles) Then
                    Dim MotherNewCopy As miteGenom = Mite.Clone
                    MotherNewCopy.Age = Mite.Age + 1
                    If MotherNewCopy.ReproductiveCycles > 0 Then
                        NewMites.Add(MotherNewCopy)
                    End If
                    If MotherNewCopy.Age > MotherNewCopy.ReproductiveCycles Then
                        Debugger.Break()
                    End If
                Else
                    _MiteDrop += 1
                End If
                If Virtul_Mite.Age + 1 < MyMath.RoundToIntegerRandomly(Virtul_Mite.ReproductiveCycles) Then
                    Dim VirtulNewCopy As miteGenom = Virtul_Mite.Clone
                    VirtulNewCopy.Age = Virtul_Mite.Age + 1
                    If VirtulNewCopy.ReproductiveCycles > 0 Then
                        NewMites.Add(VirtulNewCopy)
                    End If
                    If VirtulNewCopy.Age > VirtulNewCopy.ReproductiveCycles Then
                        Debugger.Break()
                    End If
                Else
                    _MiteDrop += 1
                End If

                ' Both partners leave Mites whether or not a copy of them went into NewMites, so
                ' the outer loop always shrinks the list.
                If Mites.Remove(Mite) = False Then
                    Debugger.Break()
                End If
                If Mites.Remove(Virtul_Mite) = False Then
                    Debugger.Break()
                End If
            End If

            ' Health is judged on the offspring bred so far. When it reaches zero the loop stops
            ' early, and the mites not yet processed are lost when Mites is replaced by NewMites.
            If Me.Health(NewMites) <= 0 Then
                IsDead = True
                Exit Do
            End If
        Loop Until Mites.Count <= 0

        Mites = NewMites
        For Each miteg As miteGenom In Mites
            If miteg.Age > miteg.ReproductiveCycles Then
                Debugger.Break()
            End If
        Next
        ' Debug stops for more than a fourfold rise on the starting count or more than one million
        ' mites.
        If NewMites.Count / StartNoOfMites > 4 Then Debugger.Break()
        If NewMites.Count > 1 * 1000 * 1000 Then Debugger.Break()
    End Sub

    Public Sub DoGrooming()
        If Mites.Count < 1 Then Exit Sub
        ' Removal count grows as n·ln(n). Example: Grooming 0.01, krok 3 and 100 mites give 0.01 *
        ' 3 * 4.605 * 100 ≈ 13.8, stored as 14. A single mite gives ln 1 = 0, and the guard above
        ' prevents Log(0).
        Dim groomedmites As Integer = Grooming * frmApiary.krok * Math.Log(Mites.Count) * Mites.Count
        For i As Integer = 1 To groomedmites
            If Mites.Count < 2 Then
                Exit For
            End If

            If Not Mites.Remove(Mites.Item(MyMath.Rnd.Next(0, Mites.Count))) Then Debugger.Break()
        Next
        ' _MiteDrop grows by the computed count even when the loop stopped early to keep at least
        ' one mite.
        _MiteDrop += groomedmites

    End Sub


    ''' <summary>
    ''' Treats only when the current daily drop reaches the threshold, then removes random mites in
    ''' proportion to efficiency. Example: 200 mites at 80 efficiency remove 160, but the loop
    ''' always leaves at least one mite.
    ''' </summary>
    Public Sub DoTreat(ByVal threshold As Double, efficiency As Double, time As Date)
        Dim InitnoOfMites As Integer = Mites.Count

        If DailyMiteDrop >= threshold Then
            Queen.DateOfLastTreatment = time

            Dim removedmites As Integer = InitnoOfMites * efficiency / 100
            For i As Integer = 1 To removedmites
                If Mites.Count < 2 Then
                    Exit For
                End If
                Try
                    Mites.RemoveAt(MyMath.Rnd.Next(0, Mites.Count))
                Catch ex As Exception
                    ' A failed removal shows a message box and the loop carries on with the next
                    ' removal.
                    Bratemex.Services.mbox("")
                End Try
            Next
        End If

        ' Records the mites actually removed; this is 0 when the threshold was not met.
        MiteDropAfterTreatment = InitnoOfMites - Mites.Count
    End Sub

    ''' <summary>
    ''' Drops each mite into a random brood cell and counts the cells holding exactly one. Example:
    ''' 3 mites into 5 cells landing at 0, 0 and 3 leave cell 0 with two and cell 3 with one, giving
    ''' 1. It also overwrites _broodcells, and it is only reached after DoCrossoverMites confirmed
    ''' at least one brood cell, so the array is never empty.
    ''' </summary>
    Private Function NoOfCellsWithaSingleMite(time As Date) As Integer
        Me._broodcells = Broodcells(time)
        Dim broodcellsmites(Me._broodcells - 1) As Integer

        For i As Integer = 1 To Me.Mites.Count
            broodcellsmites(MyMath.Rnd.Next(0, broodcellsmites.GetLength(0))) += 1
        Next

        Dim counter0 As Integer
        Dim counter1 As Integer
        Dim counter2 As Integer
        For i As Integer = 0 To Me._broodcells - 1
            If broodcellsmites(i) = 1 Then
                counter0 += 1
            ElseIf broodcellsmites(i) = 2 Then
                counter1 += 1
            ElseIf broodcellsmites(i) = 3 Then
                counter2 += 1
            Else : i = i
            End If
        Next
        Return counter0
    End Function


End Class
