Partial Public Class frmApiary
    Inherits Form

    ''' <summary>
    ''' Selection of parents for reproduction.
    ''' </summary>
    Public Enum SelectBy
        Health = 0
        MiteDrop = 1
        TimeSinceLastTreatment = 2
        TimeSinceLastTreatmentAndMiteDrop = 3
        ''' <summary>
        ''' Random has no case of its own in SortColonies, so it falls to Case Else there and the
        ''' colonies are shuffled, not sorted.
        ''' </summary>
        Random = 4
        MitesCount = 5
        MiteDropGrowRate = 6
        SwarmsPerColony = 7
        CastedSwarms = 8
    End Enum

End Class
