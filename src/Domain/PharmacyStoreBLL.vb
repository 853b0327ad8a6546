Namespace Cylaza.Mediware.CAS.Domain

    Public Class PharmacyStoreBLL

        ''' <summary>
        ''' The item's pack and strip figures: itn_pack and itn_strip.
        ''' </summary>
        Public Function GetPackStripQty(ByVal itemCode As String) As DataTable
            Return Query("SELECT ITN_PACK AS itn_pack, ITN_STRIP AS itn_strip FROM ITEM WHERE IT_CODE = @item", "@item", itemCode)
        End Function

    End Class

End Namespace
