Imports System.Globalization

''' <summary>Test helper: the page's steps as a user takes them, and the stock the page lists.</summary>
Public Module Steps

    Public ReadOnly Today As String = Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)

    ''' <summary>Picks the item in the list's footer (as the picker fills it) and opens its batches.</summary>
    Public Function OpenBatches(ByVal page As PageClient, ByVal itemCode As String, Optional ByVal itemName As String = "Item") As PageClient
        Return page.ClickImage(page.Beside("hdnFootItCode", "btnAddBatch"), "hdnFootItCode", itemCode, "txt_Item", itemName)
    End Function

    ''' <summary>A field of the batch popup's row (1 for the first).</summary>
    Public Function Row(ByVal number As Integer, ByVal field As String) As String
        Return String.Format("rptBatchdetails$ctl{0:00}${1}", number, field)
    End Function

    ''' <summary>Fills the batch popup's footer with a new batch line (changes override) and adds it.</summary>
    Public Function AddBatchLine(ByVal page As PageClient, ParamArray changes() As String) As PageClient
        Dim line As New List(Of String) From {"txtFootBatch", "NEW1", "hdnSuCode", "S01", "txtFootSupplier", "Medline Distributors",
            "txtFootExpDate", "01/01/2030", "txtFootPQty", "4", "txtFootPLQty", "0", "txtFootRate", "2", "txtFootMRP", "3", "hdnTxCode", "T12",
            "txtFootTax", "GST 12%", "hdnStCode", "ST1", "txtFootStore", "Central Store"}
        For i As Integer = 0 To changes.Length - 2 Step 2
            Dim position As Integer = line.IndexOf(changes(i))
            If position >= 0 Then line(position + 1) = changes(i + 1) Else line.AddRange({changes(i), changes(i + 1)})
        Next
        Return page.ClickImage(page.Beside("txtFootBatch", "imgAdd"), line.ToArray())
    End Function

    Public Function AddItem(ByVal page As PageClient) As PageClient
        Return page.ClickImage(page.Beside("hdnFootItCode", "btnAdd"))
    End Function

    ''' <summary>An item's stock per batch at the outlet, in pieces, as the batch popup lists it.</summary>
    Public Function Stock(ByVal itemCode As String) As Dictionary(Of String, Double)
        Dim page As PageClient = OpenBatches(PageClient.SignIn(), itemCode)
        Dim result As New Dictionary(Of String, Double)
        For i As Integer = 1 To page.Names("txtBatch").Count
            result(page.Value(Row(i, "txtBatch"))) = Number(page.Value(Row(i, "txtQty"))) * Number(page.Value(Row(i, "hidBreakableQty"))) + Number(page.Value(Row(i, "txtLQty")))
        Next
        Return result
    End Function

    Public Function Number(ByVal text As String) As Double
        Return Double.Parse(text, CultureInfo.InvariantCulture)
    End Function

End Module
