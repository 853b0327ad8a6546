Namespace ASP
Partial Public Class indent_outletstockadjustment_aspx
    Inherits Global.Indent_OutletStockAdjustment

    '''<summary>
    '''__DataBinding__control146 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control146(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        ' sender is the input this handler was attached to in its builder, so the cast holds only
        ' while the handler stays on HtmlInputText controls. BindingContainer is the RepeaterItem
        ' whose DataBind raised the event.
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Me.Eval reads ITN_QTY from the data item currently being bound, which is the row behind
        ' this RepeaterItem. DBNull gives an empty box, because CType of DBNull to Double would
        ' throw. Otherwise the number is rounded to as many decimals as hidQtyRound holds, and
        ' that value must parse as an integer or CType throws. GroupDigits False drops thousands
        ' separators: 1234.5 with hidQtyRound "3" shows "1234.500", with the decimal mark taken
        ' from the current culture. The two UseDefault settings leave the leading zero and
        ' negative style to the regional settings.
        target.Value = System.Convert.ToString(If(IsDBNull(Me.Eval("ITN_QTY")), "", FormatNumber(CType(Me.Eval("ITN_QTY"), Double), CType(hidQtyRound.Value.Trim(), Integer), TriState.UseDefault, TriState.UseDefault, TriState.False)), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control147 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control147() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __parser = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("class", "input_allocate4")
        ' A readonly attribute works by its presence alone, so the empty value is enough. The user
        ' cannot type into the box, but unlike a disabled one it is still submitted with the form.
        __ctrl.Attributes.Add("readonly", "")
        __ctrl.Attributes.Add("style", "text-align: right; width: 90%;")
        ' txtLQty need only be unique inside its RepeaterItem, which is a naming container, so
        ' every row can reuse the same ID and still render a distinct client id.
        __ctrl.ID = "txtLQty"
        ' Wiring DataBinding here fills the value each time the row is bound, not when the control
        ' is built. A row that is built but never bound keeps an empty value.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control147

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control147 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control147(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' ITN_LOOSE follows the same rule as the full quantity and is also rounded by hidQtyRound,
        ' so loose and full quantities share one precision. For example, 7 with hidQtyRound "2"
        ' shows "7.00", and DBNull shows blank.
        target.Value = System.Convert.ToString(If(IsDBNull(Me.Eval("ITN_LOOSE")), "", FormatNumber(CType(Me.Eval("ITN_LOOSE"), Double), CType(hidQtyRound.Value.Trim(), Integer), TriState.UseDefault, TriState.UseDefault, TriState.False)), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control149 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control149() As System.Web.UI.WebControls.ListItem
        ' Each ListItem builder returns a fresh item, so the same option set can be built for
        ' every row without rows sharing ListItem objects.
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem


        ' Value is the submitted option value, and Text is only what the user sees.
        __ctrl.Value = "N"
        __ctrl.Text = "No"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control150 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control150() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem


        __ctrl.Value = "B"
        __ctrl.Text = "Box"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control151 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control151() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem


        __ctrl.Value = "P"
        __ctrl.Text = "Pack"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control148 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control148() As System.Web.UI.HtmlControls.HtmlSelect
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlSelect

        Dim __parser As System.Web.UI.IParserAccessor

        ' Unqualified, New HtmlSelect binds to ASP.HtmlSelect from this namespace, not the
        ' framework class. The variable keeps the base type, so nothing else in this builder needs
        ' to know the difference.
        __ctrl = New HtmlSelect

        __parser = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.ID = "cmbPurType"
        __ctrl.Attributes.Add("style", "width:5em;")
        ' Disabled renders the disabled attribute, so the user cannot pick another option in the
        ' browser. No DataBinding handler is attached, so nothing in this builder sets the choice
        ' from the row's data.
        __ctrl.Disabled = True

        ' AddParsedSubObject on an HtmlSelect adds each ListItem to its Items in call order,
        ' giving No, Box, Pack. With none marked selected, the browser shows the first one, No.
        Dim __ctrl1 As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control149

        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control150

        __parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control151

        __parser.AddParsedSubObject(__ctrl3)

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control152 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control152() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __parser = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("class", "input_allocate4")
        __ctrl.Attributes.Add("readonly", "")
        __ctrl.Attributes.Add("style", "width: 90%; text-align: right;")
        ' txtRate pairs with txtORGMRP and txtMRP: all three are read-only and take their decimals
        ' from hidRateRound, while the quantity boxes use hidQtyRound.
        __ctrl.ID = "txtRate"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control152

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control152 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control152(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' ITN_PRATE is rounded to hidRateRound decimals, and hidRateRound must parse as an
        ' integer. For example, 45.678 with "2" shows "45.68", and 1500 with "2" shows "1500.00"
        ' because digit grouping is off. DBNull is tested first because CType would throw on it.
        target.Value = System.Convert.ToString(If(IsDBNull(Me.Eval("ITN_PRATE")), "", FormatNumber(CType(Me.Eval("ITN_PRATE"), Double), CType(hidRateRound.Value.Trim(), Integer), TriState.UseDefault, TriState.UseDefault, TriState.False)), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control154 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control154() As System.Web.UI.WebControls.ListItem
        ' A second set of No, Box and Pack items is built for cmbMrpType, so the two selects do
        ' not share ListItem objects.
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem


        __ctrl.Value = "N"
        __ctrl.Text = "No"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control155 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control155() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem


        __ctrl.Value = "B"
        __ctrl.Text = "Box"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control156 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control156() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem


        __ctrl.Value = "P"
        __ctrl.Text = "Pack"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control153 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control153() As System.Web.UI.HtmlControls.HtmlSelect
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlSelect

        Dim __parser As System.Web.UI.IParserAccessor

        ' cmbMrpType is built as ASP.HtmlSelect for the same reason as cmbPurType, so its parsed
        ' options survive the repeater's DataBind.
        __ctrl = New HtmlSelect

        __parser = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.ID = "cmbMrpType"
        __ctrl.Attributes.Add("style", "width: 5em;")
        ' Like cmbPurType, this select is disabled, gets No, Box and Pack added in that order
        ' below, and has no binding of its selection in this builder.
        __ctrl.Disabled = True

        Dim __ctrl1 As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control154

        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control155

        __parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control156

        __parser.AddParsedSubObject(__ctrl3)

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control157 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control157() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __parser = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("class", "input_allocate4")
        __ctrl.Attributes.Add("readonly", "")
        __ctrl.Attributes.Add("style", "width: 90%; text-align: right;")
        __ctrl.ID = "txtORGMRP"
        ' txtORGMRP has the same readonly attribute and right alignment as txtMRP; only the bound
        ' column differs.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control157

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control157 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control157(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' itn_originalmrp uses the rate precision from hidRateRound, not the quantity one. A null
        ' value leaves the box blank instead of showing 0.
        target.Value = System.Convert.ToString(If(IsDBNull(Me.Eval("itn_originalmrp")), "", FormatNumber(CType(Me.Eval("itn_originalmrp"), Double), CType(hidRateRound.Value.Trim(), Integer), TriState.UseDefault, TriState.UseDefault, TriState.False)), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control158 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control158() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __parser = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("class", "input_allocate4")
        __ctrl.Attributes.Add("readonly", "")
        __ctrl.Attributes.Add("style", "width: 90%; text-align: right;")
        __ctrl.ID = "txtMRP"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control158

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control158 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control158(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' ITN_MRP is rounded exactly like itn_originalmrp, so for a given hidRateRound the two MRP
        ' boxes in a row show the same number of decimals.
        target.Value = System.Convert.ToString(If(IsDBNull(Me.Eval("ITN_MRP")), "", FormatNumber(CType(Me.Eval("ITN_MRP"), Double), CType(hidRateRound.Value.Trim(), Integer), TriState.UseDefault, TriState.UseDefault, TriState.False)), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control161 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control161() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem


        __ctrl.Text = "Excess"
        __ctrl.Value = "E"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control162 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control162() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem


        __ctrl.Text = "Short"
        __ctrl.Value = "S"

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control160 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control160(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)

        ' The items go straight into the DropDownList's Items collection in call order, Excess
        ' then Short. With no item selected, the list renders its first item, Excess, as chosen; E
        ' and S are the values it submits.
        Dim listItem1 As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control161

        __ctrl.Add(listItem1)

        Dim listItem2 As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control162

        __ctrl.Add(listItem2)

    End Sub

    '''<summary>
    '''__BuildControl__control159 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control159() As System.Web.UI.WebControls.DropDownList
        Dim __ctrl As System.Web.UI.WebControls.DropDownList

        __ctrl = New System.Web.UI.WebControls.DropDownList
        __ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin runs before the settings below, so any of these properties that the
        ' page theme's skin sets is overwritten by the explicit values that follow.
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Attributes.Add("Style", "")
        ' ddlAdjustType gets no DataBinding handler, so binding the row leaves its selection
        ' untouched; on a fresh row that selection is Excess.
        __ctrl.ID = "ddlAdjustType"

        Me.__BuildControl__control160(__ctrl.Items)

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control163 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control163() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __parser = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("class", "input_allocate4")
        __ctrl.Attributes.Add("style", "width: 90%; text-align: right;")
        ' The keypress handler hands back NumOnly's return value, and a false return cancels the
        ' key in the browser. This filtering happens only client-side; the server receives
        ' whatever the box holds.
        __ctrl.Attributes.Add("onkeypress", "return NumOnly(event);")
        ' Unlike the rate and MRP boxes, txtPQty has no readonly attribute, so it takes typed
        ' input.
        __ctrl.ID = "txtPQty"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control163

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control163 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control163(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' PQTY is shown unrounded through Convert.ToString, which turns DBNull or Nothing into an
        ' empty string. That is why no IsDBNull test is needed here, unlike in the rounded fields.
        target.Value = System.Convert.ToString(Me.Eval("PQTY"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control164 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control164() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __parser = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("class", "input_allocate4")
        __ctrl.Attributes.Add("style", "width: 90%; text-align: right;")
        __ctrl.Attributes.Add("onkeypress", "return NumOnly(event);")
        __ctrl.ID = "txtPLQty"
        ' Like txtPQty, txtPLQty filters keys through NumOnly and has no readonly attribute.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control164

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control164 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control164(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' PLQTY uses the same raw conversion as PQTY. No hidQtyRound rounding is applied, so the
        ' box shows the value as the current culture formats it.
        target.Value = System.Convert.ToString(Me.Eval("PLQTY"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control165 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control165() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __parser = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("class", "input_allocate4")
        __ctrl.Attributes.Add("readonly", "")
        __ctrl.Attributes.Add("style", "width: 90%;")
        ' txtStore is read-only text filled from PSC_DESC. It has no right alignment because it
        ' holds a description rather than a number.
        __ctrl.ID = "txtStore"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control165

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control165 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control165(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' PSC_DESC is copied as is; DBNull becomes an empty string through Convert.ToString.
        target.Value = System.Convert.ToString(Me.Eval("PSC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control166 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control166() As System.Web.UI.HtmlControls.HtmlTextArea
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTextArea

        Dim __parser As System.Web.UI.IParserAccessor

        ' HtmlTextArea renders a textarea element whose content is its Value, which the
        ' DataBinding handler below fills.
        __ctrl = New System.Web.UI.HtmlControls.HtmlTextArea

        __parser = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txtRemarks"
        __ctrl.Attributes.Add("class", "input_allocate4")
        ' The CSS height of 30px and resize: none fix the box size in the browser. Rows = 2 below
        ' only sets the rows attribute and does not override the CSS height.
        __ctrl.Attributes.Add("style", "width: 90%; text-align: left; height: 30px; resize: none;")
        __ctrl.Rows = 2
        ' maxlength on a textarea is enforced by the browser only; this control does not limit
        ' what arrives on postback.
        __ctrl.Attributes.Add("maxlength", "30")
        __ctrl.Attributes.Add("autocomplete", "off")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control166

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control166 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control166(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlTextArea

        target = CType(sender, System.Web.UI.HtmlControls.HtmlTextArea)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' REMARKS from the row fills the text area, and DBNull shows as empty.
        target.Value = System.Convert.ToString(Me.Eval("REMARKS"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control167 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control167() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton
        __ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin comes before the settings below, so the ImageUrl, CssClass and
        ' ToolTip set here win over the page theme's skin.
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "imgEdit"
        ' Clicking raises the button's Command with CommandName EditRow and the bound
        ' CommandArgument. The command bubbles up to the repeater's ItemCommand event.
        __ctrl.CommandName = "EditRow"
        __ctrl.CssClass = "NewButton"
        ' The "../" path is resolved against this page's folder, because TemplateControl was set
        ' to the page above.
        __ctrl.ImageUrl = "../Img/Edit.png"
        __ctrl.Attributes.Add("Style", "padding: 1px")
        __ctrl.ToolTip = "Edit Item"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control167

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control167 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control167(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton

        target = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' CommandArgument gets the row's Slno as a string, so the ItemCommand handler receives
        ' which line to edit. A DBNull Slno gives an empty argument.
        target.CommandArgument = System.Convert.ToString(Me.Eval("Slno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control168 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control168() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "imgDelete"
        ' DeleteRow goes to the same ItemCommand as EditRow; the command name is what tells the
        ' two apart, and the argument bound below carries the row's SLNO.
        __ctrl.CommandName = "DeleteRow"
        __ctrl.CssClass = "NewButton"
        __ctrl.ImageUrl = "../Img/Clear.png"
        __ctrl.Attributes.Add("Style", "padding: 1px; cursor: pointer;")
        __ctrl.Attributes.Add("title", "Delete Row")
        __ctrl.ToolTip = "Delete Row"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control168

        Return __ctrl
    End Function

    '''<summary>
    '''__DataBinding__control168 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control168(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton

        target = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' SLNO as a culture-formatted string becomes the delete argument; a DBNull gives an empty
        ' one.
        target.CommandArgument = System.Convert.ToString(Me.Eval("SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

End Class
End Namespace
