' Models inherited bee traits: a genome holds one gene for a male and two for a female, and each
' gene carries four numeric traits. Random starting genomes take their traits from averages and
' spread percentages typed into the apiary form, and each random female also stores
' NoOfMatingDrones random male genomes as semen. A daughter's first gene picks each trait
' separately from one of the mother's two genes, and her second gene picks each trait from a
' randomly chosen stored drone; every inherited gene is then mutated.
Imports Bratemex.MyMath

''' <summary>
''' A single bee, containing the bee type, the genome and the semen stored in the spermatheca
''' </summary>
Public Class BeeGenome
    ''' <summary>
    ''' Sets how many drones a random female is filled with, and is also the exclusive upper bound
    ''' for the drone index that DaughterOfMe draws, so any list assigned to SemenInSpermatheca
    ''' needs at least this many entries.
    ''' </summary>
    Public Const NoOfMatingDrones As Integer = 10
    Public Const maxAge As Integer = 36
    Public DateOfLastTreatment As Date
    Private _gens As New List(Of beeGen)
    Private _beeType As enSex
    Private _Age As Double = 0
    Private _SemenInSpermatheca As New List(Of BeeGenome)

    Public Property Gens As List(Of beeGen)
        Get
            Return _gens
        End Get
        Set(value As List(Of beeGen))
            _gens = value
        End Set
    End Property

    Public ReadOnly Property Beetype As enSex
        Get
            Return _beeType
        End Get
    End Property

    Public Property Age As Double
        Get
            Return _Age
        End Get
        Set(value As Double)
            _Age = value
        End Set
    End Property


    Public Sub New(ByVal beetype As enSex, ByVal frm As frmApiary)
        Me._beeType = beetype
        Dim noOfGenes As Integer
        ' SonOfMe and DaughterOfMe pick gene index 0 or 1, so they need the two-gene genome that
        ' only females get here.
        If beetype = enSex.male Then noOfGenes = 1 Else noOfGenes = 2
        For i = 1 To noOfGenes
            Me.Gens.Add(New beeGen(frm))
        Next
        If beetype = enSex.female Then
            For i = 0 To NoOfMatingDrones - 1
                SemenInSpermatheca.Add(New BeeGenome(enSex.male, frm))
            Next
        End If
        Me.DateOfLastTreatment = frm.time
        ' Draws a whole-number starting age from 0 to maxAge inclusive.
        Age = Rnd.Next(maxAge + 1)
    End Sub 'random initialization

    Public Sub New(ByVal birthday As Date)
        Me.DateOfLastTreatment = birthday
    End Sub

    Public Sub New()
    End Sub

    Public Function SonOfMe() As BeeGenome
        ' Each trait comes from its own random pick of the mother's two genes, so one drone can
        ' mix traits from both. LethalNoOfMites is rounded to a whole number before mutation.
        Dim DroneFromMyEggGen As New beeGen(Gens(Rnd.Next(0, 2)).Grooming,
                                        Gens(Rnd.Next(0, 2)).HorTransmission,
                                        CInt(Gens(Rnd.Next(0, 2)).LethalNoOfMites),
                                        Gens(Rnd.Next(0, 2)).NoOfSwarms)
        DroneFromMyEggGen.DoMutate()
        ' Leaves the son at age 0 with a default treatment date and an empty spermatheca.
        Dim DroneFromMyEgg As New BeeGenome()
        DroneFromMyEgg.Gens.Add(DroneFromMyEggGen)
        Return DroneFromMyEgg
    End Function

    Public Property SemenInSpermatheca As List(Of BeeGenome)
        Get
            Return _SemenInSpermatheca
        End Get
        Set(value As List(Of BeeGenome))
            _SemenInSpermatheca = value
        End Set
    End Property

    Public ReadOnly Property TimeSinceLastTreatment(ByVal time As Date) As Integer
        Get
            ' Counts the current day as well, and CInt rounds to even on .5. For example, 2.4
            ' elapsed days gives 3.4, which becomes 3.
            Return CInt((time - DateOfLastTreatment).TotalDays + 1)
        End Get
    End Property

    Public Function DaughterOfMe(ByVal birthDay As Date) As BeeGenome
        Dim Genes As New List(Of beeGen)
        Dim DaughterFromEggGen As New beeGen(Gens(Rnd.Next(0, 2)).Grooming,
                                             Gens(Rnd.Next(0, 2)).HorTransmission,
                                             CInt(Gens(Rnd.Next(0, 2)).LethalNoOfMites),
                                             Gens(Rnd.Next(0, 2)).NoOfSwarms)
        DaughterFromEggGen.DoMutate()
        Genes.Add(DaughterFromEggGen.Clone)
        Dim DadsNoOfSwarms, DadsGrooming, DadsHorTransmission As Double
        Dim DadsLethalNoOfMites As Integer
        ' Each paternal trait uses its own random drone, so the father's gene can mix several
        ' stored drones.
        DadsGrooming = SemenInSpermatheca(Rnd.Next(0, NoOfMatingDrones)).Gens(0).Grooming
        DadsHorTransmission = SemenInSpermatheca(Rnd.Next(0, NoOfMatingDrones)).Gens(0).HorTransmission
        DadsLethalNoOfMites = CInt(SemenInSpermatheca(Rnd.Next(0, NoOfMatingDrones)).Gens(0).LethalNoOfMites)
        DadsNoOfSwarms = SemenInSpermatheca(Rnd.Next(0, NoOfMatingDrones)).Gens(0).NoOfSwarms
        DaughterFromEggGen = New beeGen(DadsGrooming, DadsHorTransmission, DadsLethalNoOfMites, DadsNoOfSwarms)
        DaughterFromEggGen.DoMutate()
        Genes.Add(DaughterFromEggGen.Clone())
        ' The birthday becomes the treatment date. The daughter keeps age 0 and an empty
        ' spermatheca, so she needs semen before she can have daughters.
        Dim DaughterBeeGenome As New BeeGenome(birthDay)
        DaughterBeeGenome.Gens = Genes
        Return DaughterBeeGenome
    End Function

    Public Sub DoMutate()
        For Each gen In Gens
            gen.DoMutate()
        Next
    End Sub
    Public Enum enSex
        female
        male
    End Enum
End Class

<Serializable> Public Class beeGen : Implements ICloneable
    ''' <summary>
    ''' Each trait mutates at this rate and stays at 0 or above, with no upper limit.
    ''' </summary>
    Private Const rateOfMutations As Double = 0.05
    Private _NoOfSwarms As Double
    Private _grooming As Double
    Private _LethalNoOfMites As Double
    Private _HorTransmission As Double

    Public Property NoOfSwarms As Double
        Get
            Return _NoOfSwarms
        End Get
        Set(value As Double)
            _NoOfSwarms = value
        End Set
    End Property

    Public Property Grooming As Double
        Get
            Return _grooming
        End Get
        Set(value As Double)
            _grooming = value
        End Set
    End Property

    Public Property LethalNoOfMites As Double
        Get
            Return _LethalNoOfMites
        End Get
        Set(value As Double)
            _LethalNoOfMites = value
        End Set
    End Property

    Public Property HorTransmission As Double
        Get
            Return _HorTransmission
        End Get
        Set(value As Double)
            _HorTransmission = value
        End Set
    End Property

    Sub DoMutate()
        HorTransmission = RandomMutationWithLimits(HorTransmission, rateOfMutations, 0, Double.PositiveInfinity)
        Grooming = RandomMutationWithLimits(Grooming, rateOfMutations, 0, Double.PositiveInfinity)
        LethalNoOfMites = RandomMutationWithLimits(LethalNoOfMites, rateOfMutations, 0, Double.PositiveInfinity)
        NoOfSwarms = RandomMutationWithLimits(NoOfSwarms, rateOfMutations, 0, Double.PositiveInfinity)
    End Sub

    Public Sub New(ByVal grooming1 As Double, ByVal HorTransmission1 As Double, ByVal LethalNoOfMites1 As Double, ByVal NoOfSwarms1 As Double)
        Grooming = grooming1
        HorTransmission = HorTransmission1
        LethalNoOfMites = LethalNoOfMites1
        NoOfSwarms = NoOfSwarms1
    End Sub
    Public Sub New(ByVal frm As frmApiary)
        ' The text boxes are read as numbers implicitly. Each trait is its average scaled by 1
        ' plus RandomSign times a random fraction of the spread percentage, with a floor of 0. For
        ' example, average 10, spread 20, sign -1 and fraction 0.5 give 10 × 0.9 = 9.
        Grooming = Math.Max(0, frm.txtGroomingAverInput.Text * (1 + RandomSign() * Rnd.NextDouble() * frm.txtGroomingRandomize.Text / 100))
        ' Horizontal transmission is typed as a percentage and divided by 100 to get a fraction.
        HorTransmission = Math.Max(0, frm.txtHorTransmissionAverInput.Text / 100 * (1 + RandomSign() * Rnd.NextDouble() * frm.txtHorTransmitionRandomize.Text / 100))
        LethalNoOfMites = Math.Max(0, frm.txtLethalNoOfMitesAverInput.Text * (1 + RandomSign() * Rnd.NextDouble() * frm.txtLethalNoOfMitesRandomize.Text / 100))
        NoOfSwarms = Math.Max(0, frm.txtColonyReprodAverInput.Text * (1 + RandomSign() * Rnd.NextDouble() * frm.txtSwarmsRandomize.Text / 100))
    End Sub

    Function Clone() As Object Implements ICloneable.Clone
        If Me Is Nothing Then
            Return Nothing
        End If
        ' A shallow copy is enough, because every field is a Double.
        Return Me.MemberwiseClone()
    End Function
End Class
