''' <summary>The item's batches: AddBatch, the popup's lines, nill batches and the popup's confirm.</summary>
Public Class BatchTests

    <Fact>
    Public Sub AddBatchListsStockBatchesUnderTheItemHeader()
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), "I001")
        Assert.Contains("Paracetamol 500mg Tablet", page.Html)
        Assert.Contains("Break Qty:", page.Html)
        Assert.Equal("PB101", page.Value(Row(1, "txtBatch")))
        Assert.Equal("O", page.Value(Row(1, "hidItcNew")))
        ' I001 is expected to list at least three stocked batch rows, so row-based lookups such as
        ' Row(2, ...) in later tests have a row to land on.
        Assert.True(page.Names("txtBatch").Count >= 3)
    End Sub

    <Fact>
    Public Sub AddBatchOnItemWithoutStockOpensEmptyGridWithHeader_AndListedItemIsRefused()
        ' OpenBatches clicks the list footer's btnAddBatch with hdnFootItCode set. I003 has no
        ' stock, so the grid holds no txtBatch rows, yet the header still names the item and
        ' hdnItCode keeps its code for any lines added later.
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), "I003")
        Assert.Contains("Insulin Glargine Pen", page.Html)
        Assert.Empty(page.Names("txtBatch"))
        Assert.Equal("I003", page.Value("hdnItCode"))

        ' A fresh SignIn starts a new cookie session, so the list is empty again. I002 is
        ' confirmed with 1 on its first row and added to the list; opening its batches a second
        ' time must then be refused.
        page = OpenBatches(PageClient.SignIn(), "I002")
        page.Click("btnAddBatchDetails", Row(1, "txtPQty"), "1")
        AddItem(page)
        OpenBatches(page, "I002")
        ' Messages collects every ShowError call in the response, so comparing with a one-element
        ' array also proves that no other error was raised.
        Assert.Equal({"Request Item Already Added"}, page.Messages())
    End Sub

    <Fact>
    Public Sub BatchLineAddedEditedInPlaceDeletedAndFooterCleared()
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), "I001")
        ' The stocked rows are counted first, because lines added from the popup footer are
        ' appended after them: the first new line is row stocked+1.
        Dim stocked As Integer = page.Names("txtBatch").Count
        ' cmbPurType and cmbMrpType are not among AddBatchLine's defaults, so they are appended as
        ' extra changes. Submit then finds each one by the end of its name.
        AddBatchLine(page, "txtFootBatch", "NEW1", "txtFootPLQty", "5", "cmbPurType", "B", "cmbMrpType", "P")
        Assert.Equal(stocked + 1, page.Names("txtBatch").Count)
        Assert.Equal("NEW1", page.Value(Row(stocked + 1, "txtBatch")))
        Assert.Equal("B", page.Value(Row(stocked + 1, "hidPurType")))

        ' imgEdit copies the row back into the footer. The following imgAdd, with txtFootPQty
        ' changed to 6, must replace that row in place: the count stays stocked+1, and the
        ' purchase and MRP types chosen earlier survive.
        page.ClickImage(Row(stocked + 1, "imgEdit"))
        Assert.Equal("NEW1", page.Value("txtFootBatch"))
        page.ClickImage(page.Beside("txtFootBatch", "imgAdd"), "txtFootPQty", "6")
        Assert.Equal(stocked + 1, page.Names("txtBatch").Count)
        Assert.Equal("6", page.Value(Row(stocked + 1, "txtPQty")))
        Assert.Equal("B", page.Value(Row(stocked + 1, "hidPurType")))
        Assert.Equal("P", page.Value(Row(stocked + 1, "hidMrpType")))
        ' After the edit, the purchase type combo renders B selected with the text Box.
        Assert.Contains("<option selected=""selected"" value=""B"">Box</option>", page.Html)

        ' Edit of a line set to Short: the footer's only option stays Excess. The footer still
        ' points at NEW1 when another batch is added, which makes a new line.
        page.ClickImage(Row(stocked + 1, "imgEdit"), Row(stocked + 1, "ddlAdjustType"), "S")
        Assert.DoesNotContain("value=""S"">Excess", page.Html)
        ' NEW1 keeps its row and NEW2 is appended as row stocked+2, with the adjust type E.
        AddBatchLine(page, "txtFootBatch", "NEW2")
        Assert.Equal("NEW1", page.Value(Row(stocked + 1, "txtBatch")))
        Assert.Equal("NEW2", page.Value(Row(stocked + 2, "txtBatch")))
        Assert.Equal("E", page.Value(Row(stocked + 2, "ddlAdjustType")))
        ' Deleting NEW1 moves NEW2 up into row stocked+1, and its hidSlno is renumbered to that
        ' position.
        page.ClickImage(Row(stocked + 1, "imgDelete"))
        Assert.Equal("NEW2", page.Value(Row(stocked + 1, "txtBatch")))
        Assert.Equal(CStr(stocked + 1), page.Value(Row(stocked + 1, "hidSlno")))

        ' ImageButton4 beside the footer clears it, discarding the typed batch X and quantity 3.
        ' The expiry date returns to tomorrow in dd/MM/yyyy and the rate returns to 1.80.
        page.ClickImage(page.Beside("txtFootBatch", "ImageButton4"), "txtFootBatch", "X", "txtFootPQty", "3")
        Assert.Equal("", page.Value("txtFootBatch"))
        Assert.Equal(Date.Today.AddDays(1).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), page.Value("txtFootExpDate"))
        Assert.Equal("1.80", page.Value("txtFootRate"))
    End Sub

    <Fact>
    Public Sub BatchLineRefusals()
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), "I001")
        ' Each key is the single message expected, and each value holds the footer changes that
        ' provoke it. Every other field keeps AddBatchLine's valid defaults, so only the named
        ' rule can fail. For example, 31/02/2027 is no real date, which gives Error in Expiry
        ' Date, while 01/01/2020 parses but lies in the past.
        Dim refusals = New Dictionary(Of String, String()) From {
            {"Batch Cannot be Empty", {"txtFootBatch", " "}},
            {"Supplier name Cannot be Blank", {"hdnSuCode", ""}},
            {"Expiry Date Cannot be Empty", {"txtFootExpDate", ""}},
            {"Error in Expiry Date", {"txtFootExpDate", "31/02/2027"}},
            {"Expiry Date should be greater than Current", {"txtFootExpDate", "01/01/2020"}},
            {"Item Qty or Loose Qty Cannot be Blank", {"txtFootPQty", "", "txtFootPLQty", ""}},
            {"Item Qty or Loose Qty Cannot be Zero", {"txtFootPQty", "0"}},
            {"Item Loose Qty Cannot be greater than Breakable Qty", {"txtFootPLQty", "11"}},
            {"Item Purchase Rate cannot be Blank", {"txtFootRate", ""}},
            {"Item Purchase Rate should be greater than Zero", {"txtFootRate", "0"}},
            {"Item MRP cannot be Blank", {"txtFootMRP", ""}},
            {"Item MRP should be greater than Zero", {"txtFootMRP", "0"}},
            {"Tax Cannot be Blank.", {"hdnTxCode", ""}},
            {"Store Cannot be Blank.", {"hdnStCode", ""}}}
        ' The grid is counted once. Every refused post must leave it the same size, which proves
        ' that no line was appended.
        Dim rows As Integer = page.Names("txtBatch").Count
        For Each refusal In refusals
            ' refusal.Value is a String() passed straight into AddBatchLine's ParamArray, so its
            ' pairs override the defaults.
            AddBatchLine(page, refusal.Value)
            Assert.Equal({refusal.Key}, page.Messages())
            Assert.Equal(rows, page.Names("txtBatch").Count)
        Next
    End Sub

    <Fact>
    Public Sub NillBatchesListedAndThoseGivenQuantityMerged()
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), "I004")
        ' btnNillBatch fills rptNillBatchdetails. Names matches by suffix, so its txtBatch fields
        ' are the ones listed here, expected as AX301 then AX302.
        page.Click("btnNillBatch")
        Assert.Equal({"AX301", "AX302"}, page.Names("txtBatch").Select(Function(n) page.Value(n)))
        ' Only the second nill row (ctl02) gets a quantity. Confirming merges just AX302 into the
        ' batch grid as its only row, flagged NILL; AX301, left without a quantity, is not merged.
        page.Click("btnAddNillBatchDetails", "rptNillBatchdetails$ctl02$txtPQty", "3")
        Assert.Equal("AX302", page.Value(Row(1, "txtBatch")))
        Assert.Equal("3", page.Value(Row(1, "txtPQty")))
        Assert.Equal("NILL", page.Value(Row(1, "hidItcFlag")))
        Assert.Single(page.Names("txtBatch"))
    End Sub

    <Fact>
    Public Sub NillBatchRefusals()
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), "I004").Click("btnNillBatch")
        ' Confirming with no quantity at all gives two messages, in this order.
        page.Click("btnAddNillBatchDetails")
        Assert.Equal({"Enter any Qty to Nill Batch", "Add any Item"}, page.Messages())

        page = OpenBatches(PageClient.SignIn(), "I004").Click("btnNillBatch")
        ' A loose quantity of 11 on the first nill row is refused, and the response carries a
        ' RemNill(); script call.
        page.Click("btnAddNillBatchDetails", "rptNillBatchdetails$ctl01$txtPLQty", "11")
        Assert.Equal({"Item Loose Qty Cannot be greater than Breakable Qty"}, page.Messages())
        Assert.Contains("RemNill();", page.Html)
    End Sub

    <Fact>
    Public Sub CloseButtonsCloseTheNillPopupThenTheBatchPopupForGood()
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), "I004").Click("btnNillBatch")
        ' The nill popup's close removes only divNillBatchDetails. After the batch popup's close,
        ' a later btSave post must not bring divBatchDetails back.
        page.ClickImage("btnNillBatchClose")
        Assert.DoesNotContain("id=""divNillBatchDetails""", page.Html)
        Assert.Contains("id=""divBatchDetails""", page.Html)
        page.ClickImage("btnBatchClose").Click("btSave")
        Assert.DoesNotContain("id=""divBatchDetails""", page.Html)
    End Sub

    <Fact>
    Public Sub ConfirmedLinesMoveToTheFooterItem()
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), "I001")
        ' Confirming copies the popup's lines into the list footer's RptrFootAdjBatch, row for
        ' row: ctl02 there matches popup row 2 and carries the short type S in hidItcType. The
        ' stocked first row reads OTHR in hidItcNew there, where it read O in the popup.
        page.Click("btnAddBatchDetails", Row(2, "txtPQty"), "2", Row(2, "ddlAdjustType"), "S")
        Assert.Equal("2", page.Value("RptrFootAdjBatch$ctl02$txtPQty"))
        Assert.Equal("S", page.Value("RptrFootAdjBatch$ctl02$hidItcType"))
        Assert.Equal("OTHR", page.Value("RptrFootAdjBatch$ctl01$hidItcNew"))
        ' After the confirm, the response has no hdnSlno field.
        Assert.Empty(page.Names("hdnSlno"))
    End Sub

    <Fact>
    Public Sub ConfirmRefusals()
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), "I001")
        ' A confirm with no quantity on any row is refused.
        page.Click("btnAddBatchDetails")
        Assert.Equal({"Adjustment quantity not entered"}, page.Messages())
        page.Click("btnAddBatchDetails", Row(1, "txtPLQty"), "11")
        Assert.Equal({"Item Loose Qty Cannot be greater than Breakable Qty"}, page.Messages())
        ' A short of the batch's whole stock and one loose piece more.
        page.Click("btnAddBatchDetails", Row(1, "txtPLQty"), "", Row(2, "txtPQty"), page.Value(Row(2, "txtQty")),
                   Row(2, "txtPLQty"), CStr(Number(page.Value(Row(2, "txtLQty"))) + 1), Row(2, "ddlAdjustType"), "S")
        ' Row 1's loose quantity is blanked again so that only row 2's short is judged. The
        ' refused confirm leaves RptrFootAdjBatch without a first row, so nothing moved to the
        ' footer item.
        Assert.Equal({"Qty Must be less than QOH,while adjusting to short"}, page.Messages())
        Assert.Empty(page.Names("RptrFootAdjBatch$ctl01$txtPQty"))
    End Sub

End Class
