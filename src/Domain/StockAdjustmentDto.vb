Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' The lines of one outlet stock adjustment, as SaveData collects them for SaveOutletStockAdj.
    ''' </summary>
    Public Class StockAdjustmentDto
        Public Property stockAdj As New List(Of StockAdjItemList)
    End Class

    ''' <summary>
    ''' One batch line of an adjustment. Rates and MRPs are per unit; PhyQty is in units and
    ''' LooseQty in loose pieces, as the page posts them.
    ''' </summary>
    Public Class StockAdjItemList
        Public Property ItcNew As String
        Public Property PhyQty As Double
        Public Property LooseQty As String
        Public Property RemLooseQty As String
        Public Property ItemCode As String
        Public Property SuppCode As String
        Public Property ItcType As String
        Public Property Docdt As Date
        Public Property Doctype As String
        Public Property Docno As String
        Public Property ItcSlno As String
        Public Property ItnStrip As String
        Public Property ItnPack As String
        Public Property StoreCode As String
        Public Property TxCode As String
        Public Property PurRate As Double
        Public Property ItemMrp As Double
        Public Property OrgMRP As Double
        Public Property MrpType As String
        Public Property Purtype As String
        Public Property Breakable As String
        Public Property BreakQty As String
        Public Property Batch As String
        Public Property ExpiryDate As Date
        Public Property StcDesc As String
    End Class

    ''' <summary>
    ''' The hospital's rounding settings: digits for quantities and for rates.
    ''' </summary>
    Public Class HospitalSettings
        Public Property HospitalInventoryDecimal As Integer
        Public Property HospitalDecimal As Integer
    End Class

End Namespace
