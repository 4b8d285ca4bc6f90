Imports Xunit.Abstractions

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("BRINERA.Tests.WindowOrder", "BRINERA.Tests")>

''' <summary>Runs the test of the window as it starts first, and the one that closes it last.</summary>
Public Class WindowOrder
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(ByVal collections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) If(c.DisplayName.Contains("StartTests"), 0, If(c.DisplayName.Contains("ExitTests"), 2, 1)))
    End Function
End Class
