Imports System.Runtime.Serialization

''' <summary>The page's public IsMrpLesserPurchaseAmt, in process, over the started site's database.</summary>
Public Class MrpTests

    <Fact>
    Public Sub MrpWithTaxAndCessIsComparedPerUnitWithThePurchaseRate()
        Environment.CurrentDirectory = New PageTests().RepositoryRoot()
        ' The method needs no request; the page is not constructed, which outside a web host would
        ' replace the test's configuration (App.config: DatabaseFile) with an empty web one.
        Dim page = CType(FormatterServices.GetUninitializedObject(GetType(Indent_OutletStockAdjustment)), Indent_OutletStockAdjustment)
        ' I001: strip 10, pack 1. MRP 25 a box is 2.5 a unit; with 12% tax and 5% cess 2.815.
        Assert.Equal("N", page.IsMrpLesserPurchaseAmt("I001", 10, 28, 25, "N", "B", 12, 5))
        Assert.Equal("Y", page.IsMrpLesserPurchaseAmt("I001", 10, 28.2, 25, "N", "B", 12, 5))
        ' A per-box rate: 300 for 10 boxes of 10 units is 3 a unit, above 2.5 with no tax.
        Assert.Equal("Y", page.IsMrpLesserPurchaseAmt("I001", 10, 300, 2.5, "B", "N", 0, 0))
    End Sub

End Class
