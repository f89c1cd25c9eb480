Imports Xunit.Abstractions
Imports Xunit.Sdk

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("SATF.Tests.ByName", "SATF.Tests")>
<Assembly: TestCaseOrderer("SATF.Tests.ByName", "SATF.Tests")>

''' <summary>
''' The printer stand-in keeps its state for the whole run, so the tests that need a printer fresh
''' from the box (FreshPrinterTests) run first, and every class runs its tests in name order.
''' </summary>
Public Class ByName
    Implements ITestCaseOrderer, ITestCollectionOrderer

    Public Function OrderTestCases(Of TTestCase As ITestCase)(testCases As IEnumerable(Of TTestCase)) As IEnumerable(Of TTestCase) Implements ITestCaseOrderer.OrderTestCases
        Return testCases.OrderBy(Function(t) t.TestMethod.Method.Name, StringComparer.Ordinal)
    End Function

    Public Function OrderTestCollections(collections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) Not c.DisplayName.Contains("FreshPrinter")).ThenBy(Function(c) c.DisplayName, StringComparer.Ordinal)
    End Function
End Class
