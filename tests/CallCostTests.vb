Imports CallCostAuditor.My
Imports SollaRio

''' <summary>
''' Checks GetCallCost on the default MainForm instance, with the saved cost lists UseCosts sets.
''' </summary>
Public Class CallCostTests
    Private Function Cost(ByVal number As String) As Double
        Return MyProject.Forms.MainForm.GetCallCost(New NBX.CallDataType With {.PartyCalled = number})
    End Function

    <Fact>
    Public Sub PricesByAreaCodeAndPrefixThenAreaCodeThenDefault()
        UseCosts(False)
        ' The first number loses its 1 and matches "636-575" at 12. The second misses the prefix
        ' and takes 636 at 0. The last is too short, so it takes the default of 10.
        Assert.Equal(12.0, Cost("16365750042"))
        Assert.Equal(0.0, Cost("6365551111"))
        Assert.Equal(8.0, Cost("(212) 555-0100"))
        Assert.Equal(0.0, Cost("18885550100"))
        Assert.Equal(10.0, Cost("13145550101"))
        Assert.Equal(10.0, Cost("63657"))
    End Sub
End Class
