Imports Xunit.Abstractions
Imports Xunit.Sdk

<Assembly: TestCollectionOrderer("cyneRia.Tests.TestOrder", "cyneRia.Tests")>
<Assembly: TestCaseOrderer("cyneRia.Tests.TestOrder", "cyneRia.Tests")>

''' <summary>
''' The tests share one running program (its globals, screens and databases), so they run in one
''' fixed order, by class and then by name, rather than in xunit's order, which changes with each
''' build.
''' </summary>
Public Class TestOrder
    Implements ITestCollectionOrderer, ITestCaseOrderer

    Public Function OrderTestCollections(testCollections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return testCollections.OrderBy(Function(c) c.DisplayName, StringComparer.Ordinal)
    End Function

    Public Function OrderTestCases(Of TTestCase As ITestCase)(testCases As IEnumerable(Of TTestCase)) As IEnumerable(Of TTestCase) Implements ITestCaseOrderer.OrderTestCases
        Return testCases.OrderBy(Function(t) t.TestMethod.Method.Name, StringComparer.Ordinal).ThenBy(Function(t) t.DisplayName, StringComparer.Ordinal)
    End Function

End Class
