''' <summary>The list of items to adjust: AddRow, EditBatch, DeleteRow and ClearTxt.</summary>
Public Class ItemListTests

    ''' <summary>
    ''' Builds a two-item list through the page: I001 with 1 on popup row 2, then I002 with 2 on row
    ''' 1. Each AddItem moves the confirmed lines from the footer into RptrAdjustItem. The item
    ''' names are what a picker would type into txt_Item.
    ''' </summary>
    Private Function ListWithTwoItems() As PageClient
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), "I001", "Paracetamol")
        page.Click("btnAddBatchDetails", Row(2, "txtPQty"), "1")
        AddItem(page)
        OpenBatches(page, "I002", "Cough Syrup")
        page.Click("btnAddBatchDetails", Row(1, "txtPQty"), "2")
        Return AddItem(page)
    End Function

    <Fact>
    Public Sub FooterItemAddedWithItsBatchLinesAndRowsNumbered()
        Dim page As PageClient = ListWithTwoItems()
        ' The filter keeps only the list's own hdnItCode fields. Suffix matching could also return
        ' the popup's hdnItCode, while the footer's hdnFootItCode never matches.
        Assert.Equal({"I001", "I002"}, page.Names("hdnItCode").Where(Function(n) n.StartsWith("RptrAdjustItem")).Select(Function(n) page.Value(n)))
        ' Nested repeater names: item ctl01's batch ctl02 holds the 1 that was entered on popup
        ' row 2.
        Assert.Equal("1", page.Value("RptrAdjustItem$ctl01$RptrAdjBatch$ctl02$txtPQty"))
        Assert.Equal("2", page.Value("RptrAdjustItem$ctl02$RptrAdjBatch$ctl01$txtPQty"))
        ' The S.No cell of the second item shows 2, just before its hidden hdnCatCode input.
        Assert.Matches("width: 4%;"">\s*2\s*<input[^>]*hdnCatCode", page.Html)
        Assert.Equal("", page.Value("hdnFootItCode"))
    End Sub

    <Fact>
    Public Sub AddRowRefusals()
        Dim page As PageClient = ListWithTwoItems()
        ' Three refusals in turn: I001 again, a typed name with no picked code, and I003 with no
        ' confirmed lines. The list keeps its two items throughout.
        page.ClickImage(page.Beside("hdnFootItCode", "btnAdd"), "hdnFootItCode", "I001", "txt_Item", "Paracetamol")
        Assert.Equal({"Request Item Already Added"}, page.Messages())
        page.ClickImage(page.Beside("hdnFootItCode", "btnAdd"), "hdnFootItCode", "", "txt_Item", "Typed only")
        Assert.Equal({"Item not selected"}, page.Messages())
        page.ClickImage(page.Beside("hdnFootItCode", "btnAdd"), "hdnFootItCode", "I003", "txt_Item", "Insulin")
        Assert.Equal({"Adjustment quantity not entered"}, page.Messages())
        Assert.Equal(2, page.Names("hdnItName").Count)
    End Sub

    <Fact>
    Public Sub EditBatchOpensTheListedItemsLinesAndConfirmUpdatesThatItem()
        Dim page As PageClient = ListWithTwoItems()
        ' Editing item ctl01 reopens its popup with hdnTempItemCode set to I001 and the earlier 1
        ' on row 2. Confirming 4 rewrites only that item and then clears hdnTempItemCode.
        page.ClickImage("RptrAdjustItem$ctl01$btnViewBatch")
        Assert.Equal("I001", page.Value("hdnTempItemCode"))
        Assert.Equal("1", page.Value(Row(2, "txtPQty")))
        Assert.Matches("Item :</td><td>Paracetamol 500mg Tablet</td><td[^>]*>Alias :</td><td>PCM500</td>", page.Html)
        page.Click("btnAddBatchDetails", Row(2, "txtPQty"), "4")
        Assert.Equal("4", page.Value("RptrAdjustItem$ctl01$RptrAdjBatch$ctl02$txtPQty"))
        Assert.Equal("2", page.Value("RptrAdjustItem$ctl02$RptrAdjBatch$ctl01$txtPQty"))
        Assert.Equal("", page.Value("hdnTempItemCode"))
    End Sub

    <Fact>
    Public Sub DeleteRowRemovesTheItemAndRenumbers_ClearTxtEmptiesTheFooter_ResetEmptiesTheList()
        Dim page As PageClient = ListWithTwoItems()
        ' Deleting the first item shifts I002 into ctl01 with its lines, and the S.No cell
        ' renumbers to 1.
        page.ClickImage("RptrAdjustItem$ctl01$btnDelete")
        Assert.Equal({"RptrAdjustItem$ctl01$hdnItCode"}, page.Names("hdnItCode").Where(Function(n) n.StartsWith("RptrAdjustItem")))
        Assert.Equal("I002", page.Value("RptrAdjustItem$ctl01$hdnItCode"))
        Assert.Equal("2", page.Value("RptrAdjustItem$ctl01$RptrAdjBatch$ctl01$txtPQty"))
        Assert.Matches("width: 4%;"">\s*1\s*<input[^>]*hdnCatCode", page.Html)

        ' btnClear empties the footer's picker fields but leaves the list alone. btnReset, below,
        ' empties the list.
        page.ClickImage(page.Beside("hdnFootItCode", "btnClear"), "hdnFootItCode", "I003", "txt_Item", "Insulin", "txt_ItemAlias", "INSGLA")
        Assert.Equal("", page.Value("hdnFootItCode"))
        Assert.Equal("", page.Value("txt_Item"))
        Assert.Equal("", page.Value("txt_ItemAlias"))
        Assert.Equal("I002", page.Value("RptrAdjustItem$ctl01$hdnItCode"))

        page.Click("btnReset")
        Assert.Empty(page.Names("hdnItName"))
    End Sub

End Class
