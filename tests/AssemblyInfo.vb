' The tests share one database and start the program in child processes: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
' The classes run in the order of their names (xunit's own order changes from run to run), so
' that every run, on CI too, leaves the same rows for the classes after it.
<Assembly: TestCollectionOrderer("DORNEMEX.Tests.ByName", "DORNEMEX.Tests")>

Public Class ByName
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(ByVal Collections As IEnumerable(Of Abstractions.ITestCollection)) As IEnumerable(Of Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return Collections.OrderBy(Function(C) C.DisplayName, StringComparer.Ordinal)
    End Function
End Class
