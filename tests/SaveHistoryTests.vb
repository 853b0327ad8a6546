''' <summary>Saving the list to the outlet's stock, the history, and cancelling from it.</summary>
Public Class SaveHistoryTests

    ''' <summary>
    ''' Seeded from TickCount so that repeated runs against the same database produce new batch
    ''' names. Tests run one at a time (see the assembly attribute), so the shared counter is not
    ''' raced.
    ''' </summary>
    Private Shared _batchNumber As Integer = Environment.TickCount Mod 100000

    ''' <summary>A batch name no other test has used.</summary>
    Private Shared Function NewBatch() As String
        _batchNumber += 1
        Return "T" & _batchNumber
    End Function

    ''' <summary>Saves one item's lines: changes to the popup's rows, and optionally a new batch line.</summary>
    Private Shared Function SaveItem(ByVal itemCode As String, ByVal newBatch As String, ByVal remark As String, ParamArray rowChanges() As String) As PageClient
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), itemCode)
        ' Nothing skips the footer line. The remark lets the history row be found afterwards.
        If newBatch IsNot Nothing Then AddBatchLine(page, "txtFootBatch", newBatch, "txtFootRemarks", remark)
        page.Click("btnAddBatchDetails", rowChanges)
        AddItem(page)
        Return page.Click("btSave")
    End Function

    Private Shared Function History(ByVal itemAlias As String, Optional ByVal description As String = "") As PageClient
        ' Opens the history panel, then searches by alias and description within the default
        ' dates.
        Return PageClient.SignIn().Click("btnHistory").Click("btnSearchHistory", "txtItemAlias", itemAlias, "txtItemDesc", description)
    End Function

    Private Shared Function CancelLast(ByVal page As PageClient) As PageClient
        ' Takes the first data-slno in the history table as the serial. The cancel posts MsgButton
        ' as a submit, with hdnSerial and hdnActionState set.
        Dim serial As String = Text.RegularExpressions.Regex.Match(page.Html, "data-slno=""(\d+)""").Groups(1).Value
        Return page.ClickSubmit("MsgButton", "hdnSerial", serial, "hdnActionState", "CancelMasterEntry")
    End Function

    <Fact>
    Public Sub SaveChangesEachBatchByItsLineAndResetsThePage()
        Dim before = Stock("I001")
        Dim batch As String = NewBatch()
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), "I001")
        ' Stock counts pieces as full quantity times breakable quantity plus loose; I001 breaks
        ' into 10. The new line is then 3×10+4 = 34 pieces.
        AddBatchLine(page, "txtFootBatch", batch, "txtFootPQty", "3", "txtFootPLQty", "4")
        ' Row 1 gains 2×10+3 = 23 pieces, and row 2 is made short by 1×10 = 10.
        page.Click("btnAddBatchDetails", Row(1, "txtPQty"), "2", Row(1, "txtPLQty"), "3", Row(2, "txtPQty"), "1", Row(2, "ddlAdjustType"), "S")
        AddItem(page)
        OpenBatches(page, "I002")
        page.Click("btnAddBatchDetails", Row(1, "txtPQty"), "5")
        AddItem(page)
        page.Click("btSave")
        Assert.Equal({"Data Saved Successfully"}, page.Messages())
        Assert.Empty(page.Names("hdnItName"))

        Dim after = Stock("I001")
        Assert.Equal(before("PB101") + 23, after("PB101"))
        Assert.Equal(before("PB102") - 10, after("PB102"))
        Assert.Equal(34, after(batch))
        ' The I002 save in the same post appears in history under its alias.
        Assert.Contains("CSY100", History("CSY100").Html)
    End Sub

    <Fact>
    Public Sub SaveOfAnEmptyListIsRefused()
        Assert.Equal({"Add Any Item"}, PageClient.SignIn().Click("btSave").Messages())
    End Sub

    <Fact>
    Public Sub HistorySearchFindsByAliasAndDescriptionWithinTheDates()
        Dim batch As String = NewBatch()
        ' AddBatchLine's default quantities of 4 full and 0 loose give 4×10 = 40 pieces.
        SaveItem("I001", batch, "history " & batch)
        Dim opened As PageClient = PageClient.SignIn().Click("btnHistory")
        Assert.Contains("History();", opened.Html)
        Assert.Contains("history " & batch, opened.Html)
        Dim page As PageClient = History("PCM", "paracetamol")
        Assert.Contains("history " & batch, page.Html)
        ' An alias search for PCM must not return the I002 rows.
        Assert.DoesNotContain("CSY100", History("PCM").Html)
        Assert.Equal({"No Data Found"}, History("PCM", "syrup").Messages())

        Dim yesterday As String = Date.Today.AddDays(-1).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        ' Everything in this test was saved today, so a window covering only yesterday finds
        ' nothing.
        page.Click("btnSearchHistory", "txtFrmDate", yesterday, "txtToDate", yesterday)
        Assert.Equal({"No Data Found"}, page.Messages())
        page.Click("btnSearchHistory", "txtFrmDate", Today, "txtToDate", yesterday)
        Assert.Contains("From Date should be greater than To Date", page.Messages())
        ' btnSearchClear restores To Date to today, lists today's rows again and raises no
        ' message.
        page.Click("btnSearchClear")
        Assert.Equal(Today, page.Value("txtToDate"))
        Assert.Contains("history " & batch, page.Html)
        Assert.Empty(page.Messages())
        ' btnReset discards the typed alias and the changed To Date.
        page.Click("btnReset", "txtItemAlias", "CSY", "txtToDate", yesterday)
        Assert.Equal("", page.Value("txtItemAlias"))
        Assert.Equal(Today, page.Value("txtToDate"))
    End Sub

    <Fact>
    Public Sub CancelUndoesTheStockChangeOnceAndMarksTheRowCancelled()
        Dim batch As String = NewBatch()
        SaveItem("I001", batch, "cancel " & batch)
        Assert.Equal(40, Stock("I001")(batch))
        Dim page As PageClient = CancelLast(History("PCM500"))
        Assert.Equal({"Cancelled Successfully"}, page.Messages())
        ' The row whose title is the save's remark must show the Cancelled label.
        Assert.Matches("title='cancel " & batch & "'>[^<]*</td>\s*<td[^>]*>\s*<span[^>]*Cancelled", page.Html)
        ' The cancel takes all 40 pieces back, so the batch no longer appears in the popup at all.
        Assert.False(Stock("I001").ContainsKey(batch))
        ' hdnSerial still holds the cancelled serial, so the same cancel is posted again and
        ' refused.
        page.ClickSubmit("MsgButton", "hdnSerial", page.Value("hdnSerial"), "hdnActionState", "CancelMasterEntry")
        Assert.Equal({"Already Cancelled"}, page.Messages())
    End Sub

    <Fact>
    Public Sub CancelOfAnExcessWhoseStockIsGoneSaysStockNotFound()
        Dim batch As String = NewBatch()
        SaveItem("I001", batch, "excess " & batch)
        Dim historyPage As PageClient = History("PCM500")
        ' The serial is read before the stock changes, while this history page still shows the
        ' excess row.
        Dim serial As String = Text.RegularExpressions.Regex.Match(historyPage.Html, "data-slno=""(\d+)""").Groups(1).Value
        ' Stock adds its keys in popup row order, so index+1 gives the batch's Row number.
        Dim batchRow As Integer = Stock("I001").Keys.ToList().IndexOf(batch) + 1
        ' A short of 4 full units removes all 40 pieces of the new batch. The excess then has no
        ' stock left for a cancel to take back.
        Assert.Equal({"Data Saved Successfully"}, SaveItem("I001", Nothing, "", Row(batchRow, "txtPQty"), "4", Row(batchRow, "ddlAdjustType"), "S").Messages())
        ' historyPage still holds the form as it was before the short, and the cancel is posted
        ' from it.
        historyPage.ClickSubmit("MsgButton", "hdnSerial", serial, "hdnActionState", "CancelMasterEntry")
        Assert.Equal({"Stock Not Found"}, historyPage.Messages())
    End Sub

End Class
