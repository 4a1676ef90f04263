<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("TestOrder", "App.Tests")>

''' <summary>
''' The tests share the program's one main form. StartTests runs first, so that it sees the board
''' as the form's Load left it; the other classes follow in the order of their names.
''' </summary>
Public Class TestOrder
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(ByVal collections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) Not c.DisplayName.EndsWith(NameOf(StartTests))).ThenBy(Function(c) c.DisplayName, StringComparer.Ordinal)
    End Function

End Class
