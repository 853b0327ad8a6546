' Builds the controls for each row of a repeater template and fills them from that row's data.
' Each builder creates one control per row with a fixed ID and styling. Most builders also attach
' a DataBinding handler. When the RepeaterItem is data-bound, that handler finds the row through
' BindingContainer and copies one DataItem column into the control's Value. Quantity, rate and MRP
' columns are formatted to the number of decimals held in hidQtyRound or hidRateRound. Those
' fields must therefore contain integer text before DataBind runs.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Globalization

Namespace ASP
Partial Public Class indent_outletstockadjustment_aspx
    Inherits Global.Indent_OutletStockAdjustment

    ''' <summary>
    ''' Like every binding handler here, this finds the row through the sender's BindingContainer
    ''' and writes a single column of that row into the field's Value.
    ''' </summary>
    Public Sub __DataBinding__control258(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        ' The cast assumes the control sits directly in a RepeaterItem template. Placed inside any
        ' other naming container, BindingContainer would not be a RepeaterItem and this line would
        ' throw InvalidCastException.
        container = CType(target.BindingContainer, RepeaterItem)
        ' DataBinder.Eval resolves "DataItem.REMOVED" by reflection, so a data source without that
        ' column or property throws at bind time. A DBNull or Nothing value converts to an empty
        ' string instead of failing.
        target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.REMOVED"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Each call creates a fresh control for one row. The fixed ID repeats in every row, but the
    ''' RepeaterItem naming container keeps rendered IDs unique, so server code finds the control
    ''' with FindControl on the item.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control259() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ' TemplateControl ties the control to this page so that relative paths and template
        ' lookups resolve against it.
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItcNew"
        ' The handler runs only when DataBind reaches the control. Rows rebuilt on postback
        ' without a new DataBind keep their posted or view-state value instead of the column
        ' value.
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control259
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control259(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        ' ITC_NEW is copied as-is with no formatting.
        target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ITC_NEW"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control260() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBreakable"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control260
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control260(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        ' The column's value is turned into text by its own type in the current culture, so a
        ' Boolean column would render "True" or "False".
        target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ITC_BREAKABLE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control261() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBreakableQty"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control261
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control261(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Unlike txtQty, ITN_BREAKQTY is not rounded. A Double 2.5 renders with the current
        ' culture's decimal separator, so it shows "2,5" under a comma culture.
        target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ITN_BREAKQTY"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control262() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItcType"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control262
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control262(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ITC_TYPE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control263() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItcFlag"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control263
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control263(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ITC_FLAG"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control264() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        ' An empty readonly attribute is enough; browsers treat the attribute's presence as
        ' read-only.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ctrl.ID = "txtBatch"
        ' MaxLength renders maxlength, which limits only typed input. A bound BATCH longer than 15
        ' characters is still rendered in full.
        ctrl.MaxLength = 15
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control264
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control264(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.BATCH"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control265() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ctrl.ID = "txtSupplier"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control265
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control265(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Supplier text comes straight from SUC_NAME, so its length is bounded only by the 90%
        ' width styling.
        target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.SUC_NAME"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control266() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        ctrl.ID = "txtExpDate"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control266
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control266(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' The raw ITD_EXPDATE value goes through DateNullCheck before conversion, so that
        ' function's return value, not the column itself, decides the displayed text.
        target.Value = Convert.ToString(DateNullCheck(DataBinder.Eval(container, "DataItem.ITD_EXPDATE")), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control267() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ctrl.ID = "txtTax"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control267
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control267(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' TXC_DESC is shown as text only; no tax amount is computed here.
        target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.TXC_DESC"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control268() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        ' Right alignment lines the formatted numbers up by their last digit across rows.
        ctrl.ID = "txtQty"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control268
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control268(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' If ITN_QTY is 1234.5 and hidQtyRound holds " 2 ", Trim and CInt give 2 and the output is
        ' "1234.50". Passing TriState.False for grouping suppresses the thousands separator.
        ' DBNull yields "". Eval runs twice per row, once for the null test and once for the
        ' value. Empty or non-numeric hidQtyRound text, or non-numeric column text, makes CInt or
        ' CDbl throw.
        target.Value = Convert.ToString(If(IsDBNull(DataBinder.Eval(container, "DataItem.ITN_QTY")), "", FormatNumber(CDbl(DataBinder.Eval(container, "DataItem.ITN_QTY")), CInt(hidQtyRound.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control269() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        ctrl.ID = "txtLQty"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control269
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control269(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' This uses the same pattern as txtQty, applied to ITN_LOOSE. Because it also reads
        ' hidQtyRound, full and loose quantities always show the same number of decimals.
        target.Value = Convert.ToString(If(IsDBNull(DataBinder.Eval(container, "DataItem.ITN_LOOSE")), "", FormatNumber(CDbl(DataBinder.Eval(container, "DataItem.ITN_LOOSE")), CInt(hidQtyRound.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control270() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        ctrl.ID = "txtRate"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control270
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control270(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Rates round to hidRateRound decimals. For example, ITN_PRATE 45.678 with hidRateRound
        ' "2" renders "45.68". Negative values keep FormatNumber's default sign style because that
        ' argument is TriState.UseDefault.
        target.Value = Convert.ToString(If(IsDBNull(DataBinder.Eval(container, "DataItem.ITN_PRATE")), "", FormatNumber(CDbl(DataBinder.Eval(container, "DataItem.ITN_PRATE")), CInt(hidRateRound.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control271() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        ctrl.ID = "txtMRP"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control271
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control271(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' MRP shares hidRateRound with the rate column, so changing that field changes the
        ' decimals of both columns together.
        target.Value = Convert.ToString(If(IsDBNull(DataBinder.Eval(container, "DataItem.ITN_MRP")), "", FormatNumber(CDbl(DataBinder.Eval(container, "DataItem.ITN_MRP")), CInt(hidRateRound.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control274() As ListItem
        Dim result As ListItem
        Dim item As New ListItem()
        ' Text is what the user sees; Value "E" is what SelectedValue returns on postback.
        item.Text = "Excess"
        item.Value = "E"
        result = item
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control273(__ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControl__control274()
        __ctrl.Add(item)
    End Sub

    ''' <summary>
    ''' No DataBinding handler is attached, so the selection is never taken from the row data. Every
    ''' row starts on its first and only item.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control272() As DropDownList
        Dim result As DropDownList
        Dim ctrl As New DropDownList()
        ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin applies the page theme's DropDownList skin, if one is defined,
        ' before the ID and items are set.
        ctrl.ApplyStyleSheetSkin(Me)
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "")
        ctrl.ID = "ddlAdjustType"
        __BuildControl__control273(ctrl.Items)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' This box and txtPLQty are the only text inputs in the row without readonly, so they are
    ''' where the user enters adjustment quantities.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control275() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        ' Returning NumOnly's result from onkeypress lets the browser cancel a keystroke whenever
        ' the function returns false.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumOnly(event);")
        ctrl.ID = "txtPQty"
        ' Six characters caps typed entries at values such as "999999" or "12.345".
        ctrl.MaxLength = 6
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control275
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control275(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' PQTY is bound raw, without the rounding used for the read-only quantities. A DBNull
        ' value shows an empty box ready for input.
        target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.PQTY"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control276() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumOnly(event);")
        ctrl.ID = "txtPLQty"
        ' This matches txtPQty's six-character limit so that both entry boxes accept the same size
        ' of number.
        ctrl.MaxLength = 6
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control276
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control276(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' PLQTY is the loose-quantity counterpart of PQTY and is bound the same unformatted way.
        target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.PLQTY"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control277() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ctrl.ID = "txtStore"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control277
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control277(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(target.BindingContainer, RepeaterItem)
        ' Store text comes from PSC_DESC and stays read-only in the browser.
        target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.PSC_DESC"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control278() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        ctrl.TemplateControl = Me
        ctrl.ID = "txtRemarks"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        ' The 30px height in the style sets the visible size regardless of Rows, and resize: none
        ' stops the user from dragging the box larger.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: left; height: 30px; resize: none;")
        ctrl.Rows = 2
        ' HtmlTextArea exposes no MaxLength property, so maxlength is written as a raw attribute.
        ' Browsers then limit typed remarks to 30 characters.
        CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "30")
        ' autocomplete off keeps the browser from offering earlier entries in this box.
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control278
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control278(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim target As HtmlTextArea = CType(sender, HtmlTextArea)
        container = CType(target.BindingContainer, RepeaterItem)
        ' REMARKS fills the textarea's content. A DBNull value leaves it empty for new input.
        target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.REMARKS"), CultureInfo.CurrentCulture)
    End Sub

End Class
End Namespace
