Imports Xunit.Abstractions

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("BRINERA.Tests.ExitLast", "BRINERA.Tests")>

''' <summary>Runs the tests that close the one window after all the others.</summary>
Public Class ExitLast
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(ByVal collections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) c.DisplayName.Contains("ExitTests"))
    End Function
End Class
