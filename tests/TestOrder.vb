<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("TestOrder", "App.Tests")>

''' <summary>
''' The tests share the program's one main form. Their classes run in the order of their names, so
''' that Job01 (Start) sees the board as the form's Load left it.
''' </summary>
Public Class TestOrder
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(ByVal collections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) c.DisplayName, StringComparer.Ordinal)
    End Function

End Class
