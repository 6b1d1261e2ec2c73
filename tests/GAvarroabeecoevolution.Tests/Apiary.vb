Imports System.Reflection

''' <summary>
''' Colonies, queens and mites with chosen traits, and the form's private steps.
''' </summary>
Friend Module Apiary
    ''' <summary>
    ''' A queen 10 steps old whose two gens and ten drones all carry the same values.
    ''' </summary>
    Function Queen(ByVal lethal As Double, Optional ByVal grooming As Double = 0, Optional ByVal swarms As Double = 1) As BeeGenome
        Dim q As New BeeGenome()
        q.Gens.Add(New beeGen(grooming, 0.002, lethal, swarms))
        q.Gens.Add(New beeGen(grooming, 0.002, lethal, swarms))
        For i As Integer = 1 To BeeGenome.NoOfMatingDrones
            Dim drone As New BeeGenome()
            drone.Gens.Add(New beeGen(grooming, 0.002, lethal, swarms))
            q.SemenInSpermatheca.Add(drone)
        Next
        q.Age = 10
        Return q
    End Function

    ''' <summary>
    ''' A female mated with a male of the same traits.
    ''' </summary>
    Function Mite(ByVal pathogenity As Double, Optional ByVal rate As Double = 1, Optional ByVal cycles As Double = 2) As miteGenom
        Dim female As New miteGenom() With {.Pathogenity = pathogenity, .ReproductiveRate = rate, .ReproductiveCycles = cycles}
        female.SemenInSpermatheca.Add(New miteGenom() With {.Pathogenity = pathogenity, .ReproductiveRate = rate, .ReproductiveCycles = cycles})
        Return female
    End Function

    Function NewColony(ByVal queen As BeeGenome, ByVal mites As Integer) As Colony
        Dim col As New Colony() With {.Queen = queen}
        For i As Integer = 1 To mites
            col.Mites.Add(Mite(1))
        Next
        Return col
    End Function

    Function CallPrivate(ByVal frm As frmApiary, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return GetType(frmApiary).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, args)
    End Function
End Module
