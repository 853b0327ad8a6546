Option Explicit On


Namespace ASP
Partial Public Class indent_outletstockadjustment_aspx
    Inherits Global.Indent_OutletStockAdjustment

    '''<summary>
    '''__BuildControlSpan4 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlSpan4() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        ' Storing the control in the Span4 field as well as returning it lets page code reach the
        ' label by name. The builder's return value and the field refer to the same object.
        Me.Span4 = __ctrl
        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        Me.Span4.ID = "Span4"
        Me.Span4.Attributes.Add("class", "UserName")
        ' The style value contains a line break and indentation between its declarations, which
        ' CSS treats as plain whitespace.
        Me.Span4.Attributes.Add("style", "cursor: default; margin-left: 10px;" & vbCrLf & "                                        padding-right: 25px;")
        ' The label text is a literal child, so it renders inside the span exactly as written.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Item Alias :"))
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControltxtItemAlias control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtItemAlias() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        ' txtItemAlias is kept in a field so page code can reach the input by name.
        Me.txtItemAlias = __ctrl
        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("style", "width: 150px;")
        Me.txtItemAlias.ID = "txtItemAlias"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlSpan5 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlSpan5() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.Span5 = __ctrl
        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        Me.Span5.ID = "Span5"
        Me.Span5.Attributes.Add("class", "UserName")
        Me.Span5.Attributes.Add("style", "cursor: default; margin-left: 10px;" & vbCrLf & "                                        padding-right: 25px;")
        ' Span5 is built the same way as Span4 and differs only in its ID and label text.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("Item :"))
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControltxtItemDesc control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtItemDesc() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        Me.txtItemDesc = __ctrl
        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("style", "width: 300px;")
        Me.txtItemDesc.ID = "txtItemDesc"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnSearchHistory control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnSearchHistory() As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton
        Me.btnSearchHistory = __ctrl
        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        Me.btnSearchHistory.ID = "btnSearchHistory"
        __ctrl.Attributes.Add("class", "NewButton")
        ' Show and Clear both carry tabindex 3, so the browser orders the two of them by their
        ' position in the page.
        __ctrl.Attributes.Add("tabindex", "3")
        ' type="button" makes a plain push button that does not submit the form. This builder
        ' attaches no server click handler, so clicking the button by itself sends nothing to the
        ' server.
        __ctrl.Attributes.Add("type", "button")
        __ctrl.Value = "Show"
        __ctrl.Attributes.Add("style", "padding: 1px;")
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnSearchClear control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnSearchClear() As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton
        Me.btnSearchClear = __ctrl
        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        Me.btnSearchClear.ID = "btnSearchClear"
        __ctrl.Attributes.Add("class", "NewButton")
        __ctrl.Attributes.Add("tabindex", "3")
        __ctrl.Attributes.Add("type", "button")
        ' Clear is built exactly like Show apart from its ID and caption.
        __ctrl.Value = "Clear"
        __ctrl.Attributes.Add("style", "padding: 1px;")
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control284 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control284(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        ' The header markup comes from the page's compiled resource rather than an inline string.
        ' The footer template closes with </table> </div>, and each item row renders between the
        ' two.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37556, 3276, True))

    End Sub

    '''<summary>
    '''__BuildControl__control286 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control286() As Global.System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ' The constructor fixes 22 static and 21 data-bound slots. Rendering interleaves them as
        ' static 0, bound 0, static 1, bound 1 and so on, up to static 21. The SetStaticString and
        ' SetDataBoundString indexes must therefore stay in these ranges and in step with each
        ' other.
        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(22, 21)
        __ctrl.TemplateControl = Me
        ' Each column takes two bound slots: an even-numbered bound string lands inside the
        ' single-quoted title attribute, and the following odd one becomes the cell text. For the
        ' first cell, bound 0 fills title='…' and bound 1 follows "'>".
        __ctrl.SetStaticString(0, vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class='' style=""padding-left: 10px"" title='")
        __ctrl.SetStaticString(1, "'>" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""padding-left: 10px"" title='")
        __ctrl.SetStaticString(3, "'>" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""padding-left: 10px"" title='")
        __ctrl.SetStaticString(5, "'>" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""padding-left: 10px"" title='")
        __ctrl.SetStaticString(7, "'>" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(8, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""padding-left: 10px"" title='")
        __ctrl.SetStaticString(9, "'>" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(10, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""padding-left: 10px"" title='")
        __ctrl.SetStaticString(11, "'>" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(12, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""padding-left: 10px"" title='")
        __ctrl.SetStaticString(13, "'>" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(14, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""padding-left: 10px"" title='")
        __ctrl.SetStaticString(15, "'>" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(16, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""padding-left: 10px"" title='")
        __ctrl.SetStaticString(17, "'>" & vbCrLf & "                                            ")
        ' The remarks cell is capped at 100px with an ellipsis, so long text is cut on screen
        ' while its full value stays readable in the title tooltip.
        __ctrl.SetStaticString(18, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""padding-left: 10px; max-width: 100px; word-break: break-word;" & vbCrLf & "                                            overflow: hidden; text-overflow: ellipsis;"" title='")
        __ctrl.SetStaticString(19, "'>" & vbCrLf & "                                            ")
        ' This last cell is opened but not closed here. Bound 20 and the cancel button render
        ' inside it, and the item template's closing literal supplies </td></tr>.
        __ctrl.SetStaticString(20, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""width: 8%"">" & vbCrLf & "                                            ")
        __ctrl.SetStaticString(21, vbCrLf & "                                            ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control286

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBind__control286 method.
    '''</summary>
    Public Sub __DataBind__control286(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl
        __ctrl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        ' BindingContainer is the RepeaterItem being bound; its DataItem is the row, and its
        ' ItemIndex counts from zero.
        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' ItemIndex starts at 0, so adding 1 numbers the rows from 1 for the first item. The same
        ' number goes into both the title and the cell.
        __ctrl.SetDataBoundString(0, Global.System.Convert.ToString((Container.ItemIndex + 1), Global.System.Globalization.CultureInfo.CurrentCulture))
        __ctrl.SetDataBoundString(1, Global.System.Convert.ToString((Container.ItemIndex + 1), Global.System.Globalization.CultureInfo.CurrentCulture))
        ' Data values pass through HtmlEncode, so characters such as < or & in a column show as
        ' text instead of changing the row's markup.
        __ctrl.SetDataBoundString(2, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("std_date"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(3, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("std_date"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(4, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("mcc_Desc"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(5, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("mcc_Desc"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(6, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("ITC_ALIAS"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        ' The cell shows the alias in upper case while the title keeps it as stored: "ab12" gives
        ' title ab12 and text AB12. CType to String throws on DBNull, so this cell needs ITC_ALIAS
        ' to be non-null, even though the title slot above would cope with a null.
        __ctrl.SetDataBoundString(7, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(StrConv(CType(Container.DataItem("ITC_ALIAS"), String), VbStrConv.Uppercase, 0), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(8, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("ITC_DESC"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        ' ProperCase capitalises each word for display, so "red apple" shows as Red Apple while
        ' the title keeps the stored text. As with the alias, ITC_DESC must not be DBNull for the
        ' CType.
        __ctrl.SetDataBoundString(9, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(StrConv(CType(Container.DataItem("ITC_DESC"), String), VbStrConv.ProperCase, 0), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(10, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("ITC_TYPE"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(11, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("ITC_TYPE"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        ' Quantities here are printed as stored, in the current culture's number format. Unlike
        ' the batch-row boxes, which round through hidQtyRound, no rounding is applied.
        __ctrl.SetDataBoundString(12, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("ITN_QTY"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(13, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("ITN_QTY"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(14, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("ITN_LOOSE"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(15, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("ITN_LOOSE"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(16, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("USC_NAME"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(17, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("USC_NAME"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(18, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("REMARKS"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        __ctrl.SetDataBoundString(19, Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Container.DataItem("REMARKS"), Global.System.Globalization.CultureInfo.CurrentCulture)))
        ' The Cancelled badge is written without HtmlEncode because it is markup of its own. Rows
        ' whose STC_CANCEL is anything other than "Y" get an empty string, which leaves the last
        ' cell with only the button.
        __ctrl.SetDataBoundString(20, Global.System.Convert.ToString(IIf((Container.DataItem("STC_CANCEL") = "Y"), "<span class='Legend LGShadow Cancelled' title='Cancelled' ><b>Cancelled</b></span>", ""), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control287 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control287() As Global.System.Web.UI.WebControls.ImageButton

        Dim __ctrl As Global.System.Web.UI.WebControls.ImageButton

        __ctrl = New Global.System.Web.UI.WebControls.ImageButton
        __ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin precedes the explicit settings, so the image, command and tooltip
        ' set below override any skin values.
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ImageUrl = "../Img/Clear.png"
        ' CANCEL is the command name handed, together with the row's st_slno, to the repeater's
        ' ItemCommand when the button posts back.
        __ctrl.CommandName = "CANCEL"
        __ctrl.CssClass = "NewButton"
        __ctrl.ID = "imgHistoryCancel"
        __ctrl.ToolTip = "Cancel Adjustment"
        ' OnClientClick runs CallConfirm in the browser ahead of the button's own submission.
        __ctrl.OnClientClick = "CallConfirm(this,event);"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control287

        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control287 method.
    '''</summary>
    Public Sub __DataBinding__control287(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim __ctrl As Global.System.Web.UI.WebControls.ImageButton
        __ctrl = CType(sender, Global.System.Web.UI.WebControls.ImageButton)
        Container = CType(__ctrl.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' For a cancelled row the button is hidden with display:none, so it does not show on the
        ' page; other rows get only padding.
        __ctrl.Attributes("style") = Global.System.Convert.ToString(IIf((Container.DataItem("STC_CANCEL") = "Y"), "display:none;padding: 2px;", "padding: 2px"), Global.System.Globalization.CultureInfo.CurrentCulture)
        ' A cancelled row also gets an empty data-slno and CommandArgument, so even a posted click
        ' carries no serial number. IIf evaluates both branches, so st_slno is read on every row,
        ' and the column must exist even for cancelled rows.
        __ctrl.Attributes("data-slno") = Global.System.Convert.ToString(IIf((Container.DataItem("STC_CANCEL") = "Y"), "", Container.DataItem("st_slno")), Global.System.Globalization.CultureInfo.CurrentCulture)
        __ctrl.CommandArgument = Global.System.Convert.ToString(IIf((Container.DataItem("STC_CANCEL") = "Y"), "", Container.DataItem("st_slno")), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control285 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control285(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        ' The markup fixes this order: the bound literal leaves the last td open, the cancel
        ' button renders inside it, and only then does the closing literal end the cell and the
        ' row. Reordering these calls would put the button outside the table cell.
        __parser.AddParsedSubObject(Me.__BuildControl__control286)
        __parser.AddParsedSubObject(Me.__BuildControl__control287)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                "))

    End Sub

    '''<summary>
    '''__BuildControl__control288 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control288(ByVal __ctrl As Global.System.Web.UI.Control)

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        ' The footer closes the table and div that wrap the rows, and it renders once after the
        ' items.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    </table> </div>" & vbCrLf & "                                "))

    End Sub

    '''<summary>
    '''__BuildControlrptStockAdjustmentHistory control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlrptStockAdjustmentHistory() As Global.System.Web.UI.WebControls.Repeater
        Dim __ctrl As Global.System.Web.UI.WebControls.Repeater

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.WebControls.Repeater
        Me.rptStockAdjustmentHistory = __ctrl
        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        ' CompiledTemplateBuilder calls the given method to fill each template instance. The
        ' header and footer are filled once per bind and the item template once for each data row,
        ' each inside its own RepeaterItem.
        __ctrl.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control284))
        __ctrl.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control285))
        __ctrl.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control288))
        Me.rptStockAdjustmentHistory.ID = "rptStockAdjustmentHistory"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control283 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control283() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As Global.System.Web.UI.IParserAccessor

        Dim __ctrl1 As Global.System.Web.UI.WebControls.Repeater

        ' This unnamed div is not stored in a field; page code reaches the repeater inside it
        ' through rptStockAdjustmentHistory.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        ' The fixed 513px height with overflow: auto makes the rows scroll inside this div instead
        ' of stretching the panel.
        __ctrl.Attributes.Add("style", "width: 98%; overflow: auto; height: 513px;")
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                            "))
        ' The repeater sits between two whitespace literals, which only affect the layout of the
        ' rendered source.
        __ctrl1 = Me.__BuildControlrptStockAdjustmentHistory

        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControldivAdjHistory control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivAdjHistory() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        ' divAdjHistory is kept in a field and given TemplateControl = Me, so page code can reach
        ' the whole history panel by name.
        Me.divAdjHistory = __ctrl
        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __ctrl.TemplateControl = Me
        Me.divAdjHistory.ID = "divAdjHistory"
        __ctrl.Attributes.Add("class", "LGBorder")
        ' The panel starts with display: none, so it is in the page but hidden until its style
        ' changes. It is absolutely positioned 4em from the top and framed by a 1px border.
        __ctrl.Attributes.Add("style", "width: 98%;" & vbCrLf & "                    overflow: auto; height: 85%; position: absolute;" & vbCrLf & "                    top: 4em; margin-left: 1.5%; border: solid 1px; border-color: #B18D5F;display: none;")
        Dim __ctrl1 As Global.System.Web.UI.WebControls.ImageButton
        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl4 As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl5 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl6 As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl7 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl8 As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl9 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl10 As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl11 As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim __ctrl12 As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim __ctrl13 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        ' Children render in the order they are added here. The literal strings open and close the
        ' surrounding div, h1 and table markup, so a control moved between them lands in a
        ' different element.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <div id=""Div4"" style=""position: absolute;background-color: rgb(211, 71, 27);z-index: 35;right: 0px;top: 0.4em;right:0.4em;"">" & vbCrLf & "                        "))
        ' btnAdjHistory is wrapped in the absolutely positioned Div4, pinned near the panel's
        ' top-right corner.
        __ctrl1 = Me.__BuildControlbtnAdjHistory
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <h1 class=""TitleDisplay"" style=""position: absolute; width: 98.2%; margin-top: 0%;"">" & vbCrLf & "                        "))
        __ctrl2 = Me.__BuildControldiv1
        __parser.AddParsedSubObject(__ctrl2)
        ' A resource-based literal supplies static markup between div1 and Span1 instead of an
        ' inline string.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(40832, 296, True))
        __ctrl3 = Me.__BuildControlSpan1
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        ' The from date, to date, item alias and item description inputs each follow their label
        ' span in the same filter row.
        __ctrl4 = Me.__BuildControltxtFrmDate

        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        __ctrl5 = Me.__BuildControlSpan2

        __parser.AddParsedSubObject(__ctrl5)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        __ctrl6 = Me.__BuildControltxtToDate

        __parser.AddParsedSubObject(__ctrl6)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        ' Span4 and txtItemAlias form the alias filter built earlier in this file; they come after
        ' the date range and before the description filter.
        __ctrl7 = Me.__BuildControlSpan4
        __parser.AddParsedSubObject(__ctrl7)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        __ctrl8 = Me.__BuildControltxtItemAlias
        __parser.AddParsedSubObject(__ctrl8)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        __ctrl9 = Me.__BuildControlSpan5
        __parser.AddParsedSubObject(__ctrl9)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        __ctrl10 = Me.__BuildControltxtItemDesc
        __parser.AddParsedSubObject(__ctrl10)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        __ctrl11 = Me.__BuildControlbtnSearchHistory
        __parser.AddParsedSubObject(__ctrl11)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    "))
        __ctrl12 = Me.__BuildControlbtnSearchClear
        __parser.AddParsedSubObject(__ctrl12)
        ' This literal closes the td, tr and table opened earlier in the header markup, so the
        ' results div that follows sits below the filter table rather than inside it.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                        "))
        __ctrl13 = Me.__BuildControl__control283

        __parser.AddParsedSubObject(__ctrl13)
        ' The final literal closes a div opened earlier in the literal markup. divAdjHistory's own
        ' closing tag is rendered by the control itself after its children.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        Return __ctrl
    End Function

End Class
End Namespace
