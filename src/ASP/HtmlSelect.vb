Namespace ASP

    ''' <summary>
    ''' Mono compatibility: Mono's HtmlSelect empties its Items on every DataBind, even when it has
    ''' no data source (ASP.NET keeps them), so the options the page class builds into
    ''' rptBatchdetails' cmbPurType and cmbMrpType, in its footer and in each batch row, vanish when
    ''' it is bound: a new batch line then posts no purchase or MRP type, and the rows show none.
    ''' The page class builds HtmlSelect unqualified inside this namespace, so it builds this one,
    ''' which keeps its items when it has no data source.
    ''' </summary>
    Public Class HtmlSelect
        Inherits System.Web.UI.HtmlControls.HtmlSelect

        Protected Overrides Sub OnDataBinding(ByVal e As EventArgs)
            Dim kept() As ListItem = Items.Cast(Of ListItem)().ToArray()
            MyBase.OnDataBinding(e)
            If DataSource Is Nothing AndAlso DataSourceID.Length = 0 Then Items.AddRange(kept)
        End Sub

    End Class

End Namespace
