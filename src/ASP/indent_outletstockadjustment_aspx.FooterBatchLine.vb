' Builds the controls of one repeater row on the stock adjustment page: hidden fields carrying row
' data and text boxes showing it. Each one is paired with a handler that fills it when the row is
' data-bound. Each builder creates the control, sets this page as its template control, writes its
' HTML attributes and ID, and returns it; all but txtPLQty also subscribe a DataBinding handler
' first. Each handler casts the sender, reaches the row's RepeaterItem and writes one column of
' the current data item as a current-culture string. Quantity and rate columns are rounded to
' decimal places read from hidQtyRound and hidRateRound, which must hold integer text before
' binding.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

Partial Public Class indent_outletstockadjustment_aspx
    Inherits Global.Indent_OutletStockAdjustment

    ''' <summary>
    ''' Creates the hidden field for ITN_PACK. When the template is instantiated for each row, this
    ''' same ID is reused. RepeaterItem is a naming container, so the rendered client IDs still
    ''' differ per row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control89() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ' Marks this page as the template that owns the control. The binding handler is also a
        ' member of this page, so its Eval call works against the page's current binding context.
        ctrl.TemplateControl = Me
        ' Writing type through IAttributeAccessor stores it in the control's attribute collection,
        ' so the rendered tag carries type="hidden" exactly as the markup declares it.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPack"
        ' The subscription is made on each new instance, so every row's copy fills itself when
        ' DataBind reaches it. Without this line the field would render with an empty value.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control89
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control89(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
        ' The cast throws InvalidCastException if the binding container is not a RepeaterItem, so
        ' this control can only be bound inside a Repeater row.
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' Eval reads ITN_PACK from the data item of the row being bound. Convert.ToString turns
        ' DBNull or Nothing into an empty string, so a missing pack leaves the hidden value blank
        ' instead of failing.
        ctrl.Value = Convert.ToString(Eval("ITN_PACK"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control90() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTxCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control90
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control90(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' Text columns such as TX_CODE pass through unchanged. Numbers or dates in this column
        ' would be turned into text by the current culture's default format.
        ctrl.Value = Convert.ToString(Eval("TX_CODE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control91() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidStCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control91
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control91(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' Uses the same pattern as the other hidden fields: one column, no formatting, and an
        ' empty string for a null value.
        ctrl.Value = Convert.ToString(Eval("ST_CODE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control92() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMrpType"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control92
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control92(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' Carries ITC_MRPTYPE into the row so that later code reading the row can see it. Nothing
        ' in this handler interprets the value.
        ctrl.Value = Convert.ToString(Eval("ITC_MRPTYPE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control93() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPurType"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control93
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control93(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' Carries ITC_PURTYPE unformatted, in the same way as the MRP type field above.
        ctrl.Value = Convert.ToString(Eval("ITC_PURTYPE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control94() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOrgMRP"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control94
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control94(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' DBNull gives an empty string. Otherwise the value is converted to Double and rounded to
        ' the number of decimals in hidRateRound. TriState.False turns off digit grouping.
        ' Example: 1234.567 with hidRateRound " 2 " is trimmed to "2", then CInt gives 2, and the
        ' result is "1234.57" with no thousands separator. Eval runs twice, once for the null test
        ' and once for the value. A blank or non-numeric hidRateRound makes CInt throw, and so
        ' does a non-numeric column value for CDbl.
        ctrl.Value = Convert.ToString(If(IsDBNull(Eval("ITN_ORIGINALMRP")), "", FormatNumber(CDbl(Eval("ITN_ORIGINALMRP")), CInt(hidRateRound.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control95() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItcNew"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control95
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control95(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' Binds ITC_NEW as plain text. A null value becomes an empty string.
        ctrl.Value = Convert.ToString(Eval("ITC_NEW"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control96() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItcType"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control96
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control96(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' Binds ITC_TYPE as plain text, in the same way as the other item-code fields.
        ctrl.Value = Convert.ToString(Eval("ITC_TYPE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control97() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItcFlag"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control97
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control97(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' Binds ITC_FLAG as plain text. No mapping or validation is done here.
        ctrl.Value = Convert.ToString(Eval("ITC_FLAG"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control98() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSaved"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control98
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control98(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' Hidden input values are posted back with the form. SAVED, bound here, can therefore be
        ' read again from this row on the next request.
        ctrl.Value = Convert.ToString(Eval("SAVED"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control99() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRemoved"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control99
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control99(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' REMOVED is bound the same way as SAVED, so each row carries both markers through a
        ' postback.
        ctrl.Value = Convert.ToString(Eval("REMOVED"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control100() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBreakable"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control100
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control100(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' Binds ITC_BREAKABLE unformatted. It sits beside the break quantity in the next field.
        ctrl.Value = Convert.ToString(Eval("ITC_BREAKABLE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control101() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBreakableQty"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control101
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control101(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' ITN_BREAKQTY is bound without FormatNumber, unlike the quantity text boxes. A Double
        ' value therefore shows all its digits in the current culture's default form, for example
        ' 2.5 as "2,5" under a comma-decimal culture.
        ctrl.Value = Convert.ToString(Eval("ITN_BREAKQTY"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control102() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        ' An empty readonly attribute still renders the attribute, and browsers treat that as
        ' read-only. The value is still submitted with the form.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ctrl.ID = "txtSupplier"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control102
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control102(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' Shows the supplier name exactly as stored. A null value becomes an empty box.
        ctrl.Value = Convert.ToString(Eval("SUC_NAME"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control103() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ctrl.ID = "txtBatch"
        ' MaxLength only renders a maxlength attribute for the browser. A longer BATCH value set
        ' by the binding handler is not cut to 15 characters on the server.
        ctrl.MaxLength = 15
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control103
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control103(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' BATCH fills the read-only batch box. Unlike the hidden fields, this value is visible to
        ' the user.
        ctrl.Value = Convert.ToString(Eval("BATCH"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control104() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        ctrl.ID = "txtExpDate"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control104
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control104(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' ITD_EXPDATE goes through Convert.ToString with the current culture. If the column is a
        ' DateTime, it renders in that culture's general format, which includes the time part.
        ctrl.Value = Convert.ToString(Eval("ITD_EXPDATE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control105() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        ' Right alignment is used on the numeric boxes: the quantity, loose quantity, rate, MRP
        ' and the two editable quantity boxes.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        ctrl.ID = "txtQty"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control105
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control105(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' The quantity is rounded with hidQtyRound, not hidRateRound, so quantities and prices can
        ' show different numbers of decimals. Example: 7.333 with hidQtyRound "2" gives "7.33",
        ' and 12 with "0" gives "12". DBNull gives an empty box. The same CInt and CDbl failure
        ' cases as the original MRP field apply.
        ctrl.Value = Convert.ToString(If(IsDBNull(Eval("ITN_QTY")), "", FormatNumber(CDbl(Eval("ITN_QTY")), CInt(hidQtyRound.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control106() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        ctrl.ID = "txtLQty"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control106
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control106(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' ITN_LOOSE follows the same null test and quantity rounding as ITN_QTY, so both quantity
        ' boxes in a row always show the same number of decimals.
        ctrl.Value = Convert.ToString(If(IsDBNull(Eval("ITN_LOOSE")), "", FormatNumber(CDbl(Eval("ITN_LOOSE")), CInt(hidQtyRound.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control107() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        ctrl.ID = "txtRate"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control107
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control107(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' The purchase rate uses the rate rounding. Example: 45.5 with hidRateRound "2" shows
        ' "45.50" with no grouping.
        ctrl.Value = Convert.ToString(If(IsDBNull(Eval("ITN_PRATE")), "", FormatNumber(CDbl(Eval("ITN_PRATE")), CInt(hidRateRound.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control108() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        ctrl.ID = "txtMRP"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control108
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control108(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' The visible MRP uses the same rounding as the hidden original MRP. Both values therefore
        ' line up digit for digit when they are equal.
        ctrl.Value = Convert.ToString(If(IsDBNull(Eval("ITN_MRP")), "", FormatNumber(CDbl(Eval("ITN_MRP")), CInt(hidRateRound.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control109() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        ' No readonly attribute is set here. With txtPLQty, these are the only text boxes in this
        ' row that the user can type into.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        ctrl.ID = "txtPQty"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control109
        result = ctrl
        Return result
    End Function

    Public Sub __DataBinding__control109(ByVal sender As Object, ByVal e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(ctrl.BindingContainer, RepeaterItem)
        ' PQTY is bound raw, with no FormatNumber and no null test beyond what Convert.ToString
        ' gives. A null value shows an empty box, and a number shows in the current culture's
        ' default form.
        ctrl.Value = Convert.ToString(Eval("PQTY"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control110() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        ' No DataBinding handler is attached, so binding does not take this box's value from the
        ' row's data item. It keeps whatever is set elsewhere or posted back.
        ctrl.ID = "txtPLQty"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control110
        result = ctrl
        Return result
    End Function

End Class

End Namespace
