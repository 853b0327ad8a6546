' Builds the per-row controls of a repeater item template for a stock adjustment line, then fills
' each from that row's data item. Each builder creates one control, sets its HTML attributes and
' fixed ID, and attaches a DataBinding handler. That handler later reads one column of the current
' row through Eval into the control's Value, or into CommandArgument for the two image buttons. A
' builder must run before the repeater binds, because values arrive only when DataBinding fires
' inside the item. Quantity and rate columns use decimal counts read from hidQtyRound and
' hidRateRound, which must then hold integer text.
Imports System
Imports System.IO.File
Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Math
Imports System.Diagnostics
Imports System.Configuration
Imports System.Web
Namespace ASP
Partial Public Class indent_outletstockadjustment_aspx
    Inherits Global.Indent_OutletStockAdjustment

    ''' <summary>
    ''' Creates the hidden input hidItcFlag for one repeater row. Each RepeaterItem is its own
    ''' naming container, so every row can reuse the same fixed ID, and server code finds a given
    ''' row's copy with FindControl("hidItcFlag") on that item.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control46() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        ' HtmlInputHidden already renders as type hidden, so this attribute keeps the same type
        ' rather than changing it.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItcFlag"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control46

        Return ctrl
    End Function

    ''' <summary>
    ''' Runs when the repeater binds this row. Eval reads the data item on top of the page's binding
    ''' stack, which is this row's item at that moment. Calling it outside data binding throws.
    ''' Convert.ToString turns DBNull or Nothing into an empty string, so a row with no ITC_FLAG
    ''' gets an empty hidden value.
    ''' </summary>
    Public Sub __DataBinding__control46(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        ' Inside an item template the BindingContainer is the RepeaterItem. If this control were
        ' placed under any other binding container, the CType cast would throw
        ' InvalidCastException.
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITC_FLAG"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the hidden input hidSaved with the same pattern. Hidden inputs are posted with the
    ''' form, so the row's SAVED value travels back to the server on each postback.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control47() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSaved"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control47

        Return ctrl
    End Function

    ''' <summary>
    ''' Writes SAVED as text under the current culture. If the column is Boolean the value becomes
    ''' "True" or "False", and a null becomes an empty string.
    ''' </summary>
    Public Sub __DataBinding__control47(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("SAVED"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the hidden input hidRemoved for the row, posted back with the form like the other
    ''' hidden fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control48() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRemoved"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control48

        Return ctrl
    End Function

    ''' <summary>
    ''' Value is assigned only while binding. On a postback without rebinding, HtmlInputHidden loads
    ''' the value the browser posted instead, so any client-side change to it reaches the server.
    ''' </summary>
    Public Sub __DataBinding__control48(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("REMOVED"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the hidden input hidBreakable, which carries the row's ITC_BREAKABLE value in the
    ''' form.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control49() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBreakable"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control49

        Return ctrl
    End Function

    ''' <summary>
    ''' Copies ITC_BREAKABLE through Convert.ToString, so a DBNull gives an empty value rather than
    ''' an error.
    ''' </summary>
    Public Sub __DataBinding__control49(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITC_BREAKABLE"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the hidden input hidBreakableQty for the row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control50() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBreakableQty"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control50

        Return ctrl
    End Function

    ''' <summary>
    ''' ITN_BREAKQTY is copied as plain text with no rounding, unlike the visible quantity boxes.
    ''' Its decimal places follow the stored value and the current culture, not hidQtyRound. For
    ''' example, a numeric 2.5 becomes "2,5" under a culture that uses a comma decimal separator.
    ''' </summary>
    Public Sub __DataBinding__control50(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITN_BREAKQTY"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the text box txtSupplier, which displays SUC_NAME for the row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control51() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        ' An empty readonly attribute is enough for browsers to treat the box as read-only. Unlike
        ' a disabled input, its value is still submitted with the form.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ctrl.ID = "txtSupplier"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control51

        Return ctrl
    End Function

    Public Sub __DataBinding__control51(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("SUC_NAME"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the read-only text box txtBatch, bound to BATCH.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control52() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ctrl.ID = "txtBatch"
        ' MaxLength renders a maxlength attribute of 15, which limits only what a user types. A
        ' longer BATCH value assigned during binding is still set in full.
        ctrl.MaxLength = 15

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control52

        Return ctrl
    End Function

    Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("BATCH"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the read-only text box txtExpDate, bound to ITD_EXPDATE.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control53() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        ctrl.ID = "txtExpDate"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control53

        Return ctrl
    End Function

    ''' <summary>
    ''' Converts ITD_EXPDATE with the current culture. If the column holds a DateTime, the text uses
    ''' that culture's general pattern, time part included. A null date shows as an empty box.
    ''' </summary>
    Public Sub __DataBinding__control53(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITD_EXPDATE"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the read-only text box txtQty, right-aligned so formatted numbers line up across
    ''' rows.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control54() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        ctrl.ID = "txtQty"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control54

        Return ctrl
    End Function

    ''' <summary>
    ''' Formats ITN_QTY with CInt(hidQtyRound.Value.Trim) decimal places. The If operator evaluates
    ''' only the branch it picks, so CDbl never receives a DBNull, and a null quantity shows as
    ''' empty. GroupDigits is False, so no thousands separator is inserted. For example, ITN_QTY
    ''' 1234.5 with hidQtyRound " 2 " shows 1234.50 where the decimal separator is a period. An
    ''' empty or non-numeric hidQtyRound makes CInt throw during binding.
    ''' </summary>
    Public Sub __DataBinding__control54(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The two UseDefault arguments leave the leading zero and the parentheses-for-negatives
        ' choice to the current regional settings.
        target.Value = Convert.ToString(If(IsDBNull(Eval("ITN_QTY")), "", FormatNumber(CDbl(Eval("ITN_QTY")), CInt(hidQtyRound.Value.Trim), TriState.UseDefault, TriState.UseDefault, TriState.False)), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the read-only, right-aligned text box txtLQty.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control55() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        ctrl.ID = "txtLQty"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control55

        Return ctrl
    End Function

    ''' <summary>
    ''' Same rule as txtQty but for ITN_LOOSE. Both boxes read hidQtyRound, so changing that one
    ''' field changes the precision of both together. When a value is present, Eval runs twice: once
    ''' for the null test and once for the conversion.
    ''' </summary>
    Public Sub __DataBinding__control55(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(If(IsDBNull(Eval("ITN_LOOSE")), "", FormatNumber(CDbl(Eval("ITN_LOOSE")), CInt(hidQtyRound.Value.Trim), TriState.UseDefault, TriState.UseDefault, TriState.False)), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the read-only text box txtRate.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control56() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        ' The style string has a line break and indentation between its two declarations. CSS
        ' treats that whitespace as a separator, so both width and right alignment apply.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;" & vbCrLf & "                                                            text-align: right;")
        ctrl.ID = "txtRate"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control56

        Return ctrl
    End Function

    ''' <summary>
    ''' Formats ITN_PRATE with hidRateRound rather than hidQtyRound, so rates and quantities can
    ''' show different precision. For example, ITN_PRATE 10 with hidRateRound "3" shows 10.000. A
    ''' DBNull rate gives an empty box.
    ''' </summary>
    Public Sub __DataBinding__control56(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(If(IsDBNull(Eval("ITN_PRATE")), "", FormatNumber(CDbl(Eval("ITN_PRATE")), CInt(hidRateRound.Value.Trim), TriState.UseDefault, TriState.UseDefault, TriState.False)), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the read-only text box txtMRP, styled like txtRate.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control57() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;" & vbCrLf & "                                                            text-align: right;")
        ctrl.ID = "txtMRP"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control57

        Return ctrl
    End Function

    ''' <summary>
    ''' Formats ITN_MRP with the same hidRateRound precision as the rate column. Both rate boxes
    ''' therefore always show the same number of decimals.
    ''' </summary>
    Public Sub __DataBinding__control57(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(If(IsDBNull(Eval("ITN_MRP")), "", FormatNumber(CDbl(Eval("ITN_MRP")), CInt(hidRateRound.Value.Trim), TriState.UseDefault, TriState.UseDefault, TriState.False)), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds txtPQty. Unlike the display boxes it has no readonly attribute, so the user can type
    ''' into it. The class attribute carries both input_allocate4 and Mandatory, separated by a
    ''' space.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control58() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4 Mandatory")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        ctrl.ID = "txtPQty"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control58

        Return ctrl
    End Function

    ''' <summary>
    ''' PQTY is bound as plain text with no rounding. A DBNull gives an empty box, and a number
    ''' keeps whatever precision and separator Convert.ToString produces under the current culture.
    ''' Whatever the user types replaces this value on postback.
    ''' </summary>
    Public Sub __DataBinding__control58(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("PQTY"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the editable text box txtPLQty. It has no readonly attribute and no Mandatory class.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control59() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right;")
        ctrl.ID = "txtPLQty"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control59

        Return ctrl
    End Function

    ''' <summary>
    ''' Copies PLQTY unformatted, the same way as PQTY, so the two entry boxes start from the stored
    ''' values rather than from rounded ones.
    ''' </summary>
    Public Sub __DataBinding__control59(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("PLQTY"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the read-only text box txtTax, bound to TXC_DESC.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control60() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ctrl.ID = "txtTax"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control60

        Return ctrl
    End Function

    ''' <summary>
    ''' Shows TXC_DESC as text; a DBNull gives an empty box.
    ''' </summary>
    Public Sub __DataBinding__control60(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("TXC_DESC"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the read-only text box txtStore, bound to PSC_DESC.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control61() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ctrl.ID = "txtStore"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control61

        Return ctrl
    End Function

    ''' <summary>
    ''' Shows PSC_DESC as text; a DBNull gives an empty box.
    ''' </summary>
    Public Sub __DataBinding__control61(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("PSC_DESC"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the hidden input hidRemarks, which holds a second copy of the row's REMARKS.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control62() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRemarks"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control62

        Return ctrl
    End Function

    ''' <summary>
    ''' Binds the same REMARKS column as txtRemarks. This hidden copy is not editable on the page,
    ''' so the text as bound stays available even after the user edits the visible box.
    ''' </summary>
    Public Sub __DataBinding__control62(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("REMARKS"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds txtRemarks, an editable text box with no readonly attribute.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control63() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        ctrl.ID = "txtRemarks"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control63

        Return ctrl
    End Function

    ''' <summary>
    ''' Starts from the stored REMARKS; a DBNull gives an empty box for the user to fill.
    ''' </summary>
    Public Sub __DataBinding__control63(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("REMARKS"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the edit button for the row. ApplyStyleSheetSkin runs before the properties below are
    ''' set, so CssClass, ImageUrl and ToolTip set here override any values from the page's style
    ''' sheet theme skin.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control64() As Global.System.Web.UI.WebControls.ImageButton
        Dim ctrl As Global.System.Web.UI.WebControls.ImageButton

        ctrl = New Global.System.Web.UI.WebControls.ImageButton

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ImageButton1"
        ' Clicking posts back, and the command bubbles through the RepeaterItem to the repeater's
        ' ItemCommand event with the name EditRow.
        ctrl.CommandName = "EditRow"
        ctrl.CssClass = "NewButton"
        ' The relative URL resolves against this page's folder, one level up into Img.
        ctrl.ImageUrl = "../Img/Edit.png"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px")
        ctrl.ToolTip = "Edit Item"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control64

        Return ctrl
    End Function

    ''' <summary>
    ''' Binds Slno into CommandArgument. An ImageButton keeps CommandArgument in view state, so the
    ''' ItemCommand handler receives the row's Slno after postback even without rebinding.
    ''' </summary>
    Public Sub __DataBinding__control64(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton
        target = CType(sender, System.Web.UI.WebControls.ImageButton)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.CommandArgument = Convert.ToString(Eval("Slno"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Builds the delete button for the row, styled like the edit button. The cursor style shows a
    ''' pointer over the image.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control65() As Global.System.Web.UI.WebControls.ImageButton
        Dim ctrl As Global.System.Web.UI.WebControls.ImageButton

        ctrl = New Global.System.Web.UI.WebControls.ImageButton

        ' Setting Control Properties 
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "imgDelete"
        ' DeleteRow reaches the same ItemCommand event as EditRow, so the handler must tell the
        ' two apart by CommandName.
        ctrl.CommandName = "DeleteRow"
        ctrl.CssClass = "NewButton"
        ctrl.ImageUrl = "../Img/Clear.png"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px; cursor: pointer;")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("title", "Clear")
        ctrl.ToolTip = "Delete Row"

        ' Setting Bind methods 
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control65

        Return ctrl
    End Function

    ''' <summary>
    ''' Binds the same Slno into CommandArgument as the edit button, so both commands on a row carry
    ''' the same key.
    ''' </summary>
    Public Sub __DataBinding__control65(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton
        target = CType(sender, System.Web.UI.WebControls.ImageButton)

        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.CommandArgument = Convert.ToString(Eval("Slno"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub


End Class
End Namespace
