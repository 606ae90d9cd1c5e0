' The test classes share one company database and the devices on this machine's ports: they run
' one after another in the order of their names, the same on every run.
<Assembly: TestCollectionOrderer("StrTrazabilidad.Tests.Orden", "StrTrazabilidad.Tests")>

Public Class Orden
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(colecciones As IEnumerable(Of Abstractions.ITestCollection)) As IEnumerable(Of Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return colecciones.OrderBy(Function(c) c.DisplayName, StringComparer.Ordinal)
    End Function
End Class
