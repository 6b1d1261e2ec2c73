Imports Bratemex.MyMath

''' <summary>
''' A single Varroa mite: its traits, its age in reproductive cycles and, for a mated female, the
''' male stored in her spermatheca
''' </summary>
Public Class miteGenom : Implements ICloneable
    Private Const rateOfMutations As Double = 0.05

    Public Property Pathogenity As Double
    Public Property ReproductiveRate As Double
    Public Property ReproductiveCycles As Double
    Public Property Age As Integer = 0
    Public Property SemenInSpermatheca As New List(Of miteGenom)

    ''' <summary>
    ''' Each trait is the average of the mites input times (1 plus a random signed fraction of its
    ''' Randomize percent), floored at 0. A female arrives already mated, as a random queen does.
    ''' </summary>
    Public Sub New(ByVal sex As BeeGenome.enSex, ByVal frm As frmApiary)
        Pathogenity = Math.Max(0, frm.txtPathogenityAverInput.Text * (1 + RandomSign() * Rnd.NextDouble() * frm.txtPathogenityRandomize.Text / 100))
        ReproductiveRate = Math.Max(0, frm.txtReproductiveRateAverInput.Text * (1 + RandomSign() * Rnd.NextDouble() * frm.txtReprRateRandomize.Text / 100))
        ReproductiveCycles = Math.Max(0, frm.txtReproductiveCyclesAverInput.Text * (1 + RandomSign() * Rnd.NextDouble() * frm.txtReprCyclesRandomize.Text / 100))
        If sex = BeeGenome.enSex.female Then SemenInSpermatheca.Add(New miteGenom(BeeGenome.enSex.male, frm))
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Each trait comes either from the mother or from the male she carries; the daughter is
    ''' unmated and of age 0.
    ''' </summary>
    Public Function DaughterOfMe() As miteGenom
        Dim father As miteGenom = SemenInSpermatheca(Rnd.Next(0, SemenInSpermatheca.Count))
        Dim daughter As New miteGenom()
        daughter.Pathogenity = RandomSelector(Pathogenity, father.Pathogenity)
        daughter.ReproductiveRate = RandomSelector(ReproductiveRate, father.ReproductiveRate)
        daughter.ReproductiveCycles = RandomSelector(ReproductiveCycles, father.ReproductiveCycles)
        Return daughter
    End Function

    ''' <summary>
    ''' The son comes from the mother's egg alone: her traits, mutated, at age 0.
    ''' </summary>
    Public Function SonOfMe() As miteGenom
        Dim son As New miteGenom()
        son.Pathogenity = Pathogenity
        son.ReproductiveRate = ReproductiveRate
        son.ReproductiveCycles = ReproductiveCycles
        son.DoMutate()
        Return son
    End Function

    Public Sub DoMutate()
        ' Each trait gets a lower limit of 0 and no upper limit.
        Pathogenity = RandomMutationWithLimits(Pathogenity, rateOfMutations, 0, Double.PositiveInfinity)
        ReproductiveRate = RandomMutationWithLimits(ReproductiveRate, rateOfMutations, 0, Double.PositiveInfinity)
        ReproductiveCycles = RandomMutationWithLimits(ReproductiveCycles, rateOfMutations, 0, Double.PositiveInfinity)
    End Sub

    ''' <summary>
    ''' The copy keeps the age and the traits and gets a spermatheca list of its own.
    ''' </summary>
    Function Clone() As Object Implements ICloneable.Clone
        Dim copy As miteGenom = Me.MemberwiseClone()
        copy.SemenInSpermatheca = New List(Of miteGenom)(SemenInSpermatheca)
        Return copy
    End Function
End Class
