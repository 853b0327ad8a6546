Namespace ASP
Partial Public Class indent_outletstockadjustment_aspx
    Inherits Global.Indent_OutletStockAdjustment

    ''' <summary>
    ''' Builds the literal that closes the row's previous cell and opens the 11%-wide cell for the
    ''' item alias. The debugger attribute makes the debugger step over this builder when only user
    ''' code is shown.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control20() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ' The (2, 1) sizes reserve two static slots and one data-bound slot, which render in the
        ' order static 0, bound 0, static 1. For an ItemAlias of "AB", the output is the closing
        ' td, the opening 11% td, then "AB", then a line break and indentation.
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ' Tying the control to this page lets its data-binding and any relative paths resolve
        ' against the page.
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: Left; padding-left: 2px; width: 11%;"">" & vbCrLf & "                                            ")
        ctrl.SetStaticString(1, vbCrLf & "                                            ")
        ' The bound slot stays empty until DataBinding fires. That happens only when the owning
        ' repeater item is data-bound, once for each row's own instance from this builder.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control20
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the literal's single bound slot from the current row's ItemAlias field. It pairs with
    ''' the hidden hdnItAlias field, which reads the same field.
    ''' </summary>
    Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        ' BindingContainer is the RepeaterItem that owns this row, so its DataItem is that row's
        ' source record. The cast throws InvalidCastException if the control sits in any other
        ' kind of binding container.
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' DataItem("ItemAlias") is a late-bound lookup on the record, so a wrong field name fails
        ' only at run time. A DBNull or Nothing value becomes an empty string through
        ' Convert.ToString.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("ItemAlias"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds a hidden input that carries the row's item alias, so the value the user sees in the
    ''' cell also comes back with the form on postback.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control21() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Every row reuses the ID hdnItAlias. Each RepeaterItem is a naming container, so the
        ' rendered names differ per row, and server code finds a row's copy through that item's
        ' FindControl.
        ctrl.ID = "hdnItAlias"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control21
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies ItemAlias into the hidden field's Value. The cell text and the posted value stay in
    ''' step only while both bindings read the same field.
    ''' </summary>
    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("ItemAlias"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the literal that closes the alias cell and opens the 58%-wide cell for the item name.
    ''' Together with the alias cell, this takes 69% of the row width.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control22() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: Left; padding-left: 4px; width: 58%;"">" & vbCrLf & "                                            ")
        ctrl.SetStaticString(1, vbCrLf & "                                            ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control22
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the Item field into the name cell using the same per-row container lookup as the
    ''' alias literal. A DBNull name renders an empty cell.
    ''' </summary>
    Public Sub __DataBind__control22(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Item"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the hidden input hdnItName, which posts the item name back alongside hdnItAlias from
    ''' the same row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control23() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnItName"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control23
        Return ctrl
    End Function

    ''' <summary>
    ''' Reads the same Item field as the visible name cell, so the posted name matches what the row
    ''' displayed when it was bound.
    ''' </summary>
    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("Item"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the per-row image button that raises the EditBatch command, with the row's item code
    ''' as its argument.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control24() As Global.System.Web.UI.WebControls.ImageButton
        Dim ctrl As Global.System.Web.UI.WebControls.ImageButton
        ctrl = New Global.System.Web.UI.WebControls.ImageButton
        ctrl.TemplateControl = Me
        ' The stylesheet theme's skin is applied before any property below is set, so the explicit
        ' ImageUrl, CssClass, ToolTip and ID take precedence over skin values.
        ctrl.ApplyStyleSheetSkin(CType(Me, Global.System.Web.UI.Page))
        ' The relative path is resolved against the page's folder because TemplateControl is this
        ' page. For a page under /Indent/, it points to /Indent/Img/AddBatch.png.
        ctrl.ImageUrl = "../Indent/Img/AddBatch.png"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 2px")
        ' A click posts back, and the Command event bubbles up to the Repeater's ItemCommand.
        ' There, CommandName tells this action apart from DeleteRow, and CommandArgument carries
        ' the item code.
        ctrl.CommandName = "EditBatch"
        ' Both row buttons start with the classes NewButton and hide, so whether they show depends
        ' on the stylesheet rules for those classes and on anything that changes the class later.
        ctrl.CssClass = "NewButton hide"
        ctrl.ID = "btnViewBatch"
        ctrl.ToolTip = "View Batch"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control24
        Return ctrl
    End Function

    ''' <summary>
    ''' Sets the edit button's argument when the row binds, not when it is clicked.
    ''' </summary>
    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.WebControls.ImageButton
        target = CType(sender, Global.System.Web.UI.WebControls.ImageButton)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' A DBNull ItemCode yields an empty argument. CommandArgument is kept in view state, so
        ' the value set here survives a postback only while view state is enabled for the button.
        target.CommandArgument = Global.System.Convert.ToString(Container.DataItem("ItemCode"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the per-row delete button. Apart from its image, title, tooltip and command name, it
    ''' is set up like btnViewBatch, including the skin-first order.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control25() As Global.System.Web.UI.WebControls.ImageButton
        Dim ctrl As Global.System.Web.UI.WebControls.ImageButton
        ctrl = New Global.System.Web.UI.WebControls.ImageButton
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(CType(Me, Global.System.Web.UI.Page))
        ctrl.ID = "btnDelete"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("title", "Clear")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("Style", "cursor: pointer;padding:2px;margin-top:0px;")
        ctrl.CssClass = "NewButton hide"
        ' This path climbs one level from the page's folder straight into Img, whereas the edit
        ' button's image path goes back down into Indent.
        ctrl.ImageUrl = "../Img/Clear.png"
        ctrl.ToolTip = "Delete Row"
        ' DeleteRow reaches the same ItemCommand route as EditBatch, so one handler can branch on
        ' the command name.
        ctrl.CommandName = "DeleteRow"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control25
        Return ctrl
    End Function

    ''' <summary>
    ''' Gives the delete button the same ItemCode argument as the edit button. Two rows sharing an
    ''' ItemCode therefore send identical arguments and cannot be told apart by the argument alone.
    ''' </summary>
    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.WebControls.ImageButton
        target = CType(sender, Global.System.Web.UI.WebControls.ImageButton)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.CommandArgument = Global.System.Convert.ToString(Container.DataItem("ItemCode"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Adds a fixed literal holding the opening tag of a full-width nested table with class
    ''' CommonTable to the control passed in. It binds no data, so its output is identical wherever
    ''' it is used.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control27(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        ' AddParsedSubObject appends the literal as the last child of __ctrl, so when this runs
        ' relative to other builders for the same control decides where the table tag appears in
        ' its output.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        <table border='0' cellspacing='0' class='CommonTable' cellpadding='4' style='margin-left: 0px; margin-top: 0px; width: 100%;'>" & vbCrLf & "                                                    "))
    End Sub

    ''' <summary>
    ''' Builds the literal that opens a row shaded #f0efef and its 2%-wide first cell. The cell's
    ''' bound slot then prints the serial number.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control29() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl
        ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                        <itemtemplate>" & vbCrLf & "                                                <tr bgcolor=""#f0efef"">" & vbCrLf & "                                                    <td style=""width: 2%; text-align: left;"">" & vbCrLf & "                                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                                        ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control29
        Return ctrl
    End Function

    ''' <summary>
    ''' Unlike the alias and name bindings, this one reads Slno through Eval. Eval takes the data
    ''' item from the page's current binding context and resolves the field by name through
    ''' DataBinder.
    ''' </summary>
    Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl
        target = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Eval throws if called outside a data-binding pass or if the record has no Slno field. A
        ' DBNull value still renders as an empty string.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Eval("Slno"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds hidSlno, which posts the row's serial number back. The hidden inputs below follow the
    ''' same pattern, each with its own ID and field, so server code can rebuild a row's record from
    ''' one RepeaterItem.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control30() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSlno"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control30
        Return ctrl
    End Function

    Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The serial number here and in the visible first cell both come from Slno, so the posted
        ' value matches the displayed one for the same bind.
        target.Value = Global.System.Convert.ToString(Eval("Slno"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidItCode for the IT_CODE field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control31() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control31
        Return ctrl
    End Function

    Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' IT_CODE is a different field name from the ItemCode read by the two buttons, so those
        ' values agree only if the data source fills both fields alike.
        target.Value = Global.System.Convert.ToString(Eval("IT_CODE"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control32() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItcSlno"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control32
        Return ctrl
    End Function

    Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' ITC_SLNO is written as text under the current culture, so a numeric value posts back in
        ' that culture's number format.
        target.Value = Global.System.Convert.ToString(Eval("ITC_SLNO"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control33() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSuCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control33
        Return ctrl
    End Function

    Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' SU_CODE is copied as-is. A DBNull value posts back as an empty string, so code reading
        ' hidSuCode cannot tell a missing code from an empty one.
        target.Value = Global.System.Convert.ToString(Eval("SU_CODE"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control34() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDocNo"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control34
        Return ctrl
    End Function

    Public Sub __DataBinding__control34(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' ITC_DOCNO is stored in hidDocNo with no formatting beyond Convert.ToString under the
        ' current culture.
        target.Value = Global.System.Convert.ToString(Eval("ITC_DOCNO"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control35() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDocDate"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control35
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the document date into hidDocDate at bind time.
    ''' </summary>
    Public Sub __DataBinding__control35(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' A DateTime from ITD_DOCDT is formatted with the current culture's short date and long
        ' time patterns, so code that parses hidDocDate after postback must use the same culture
        ' to get the same value back.
        target.Value = Global.System.Convert.ToString(Eval("ITD_DOCDT"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control36() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDocType"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control36
        Return ctrl
    End Function

    Public Sub __DataBinding__control36(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' ITC_DOCTYPE goes into hidDocType unchanged apart from string conversion.
        target.Value = Global.System.Convert.ToString(Eval("ITC_DOCTYPE"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control37() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidStrip"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control37
        Return ctrl
    End Function

    Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Numeric values such as ITN_STRIP use the culture's decimal separator, so 12.5 becomes
        ' "12,5" under a culture that writes decimals with a comma. Parsing on postback has to
        ' match.
        target.Value = Global.System.Convert.ToString(Eval("ITN_STRIP"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control38() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPack"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control38
        Return ctrl
    End Function

    Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' ITN_PACK follows the same culture rule as ITN_STRIP and is not rounded, so every digit
        ' the record holds is posted back.
        target.Value = Global.System.Convert.ToString(Eval("ITN_PACK"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control39() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTxCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control39
        Return ctrl
    End Function

    Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' TX_CODE is carried in hidTxCode without change.
        target.Value = Global.System.Convert.ToString(Eval("TX_CODE"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control40() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidStCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control40
        Return ctrl
    End Function

    Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' ST_CODE is carried in hidStCode without change. A DBNull value gives an empty string.
        target.Value = Global.System.Convert.ToString(Eval("ST_CODE"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control41() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMrpType"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control41
        Return ctrl
    End Function

    Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' ITC_MRPTYPE is stored as text, so any numeric or flag value arrives back as a string
        ' that must be converted again.
        target.Value = Global.System.Convert.ToString(Eval("ITC_MRPTYPE"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control42() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPurType"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control42
        Return ctrl
    End Function

    Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' ITC_PURTYPE is stored as text in hidPurType in the same way as the MRP type.
        target.Value = Global.System.Convert.ToString(Eval("ITC_PURTYPE"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden field for ITN_ORIGINALMRP. It is the only per-row value in this set that
    ''' is rounded before it is written.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control43() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOrgMRP"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control43
        Return ctrl
    End Function

    ''' <summary>
    ''' Depends on the page-level hidRateRound control already holding a whole number when each row
    ''' binds, so its value must be set before the repeater's DataBind runs.
    ''' </summary>
    Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' A DBNull value gives an empty string. Otherwise the number is rounded to hidRateRound
        ' digits without group separators: 1234.567 with "2" gives "1234.57" in a culture that
        ' writes decimals with a period. Nothing is not DBNull, so it becomes 0 and gives "0.00".
        ' An empty or non-numeric hidRateRound makes CInt throw InvalidCastException, "-1" uses
        ' the culture's default digit count, and lower values make FormatNumber throw.
        target.Value = Global.System.Convert.ToString(If(IsDBNull(Eval("ITN_ORIGINALMRP")), "", FormatNumber(CDbl(Eval("ITN_ORIGINALMRP")), CInt(hidRateRound.Value.Trim), TriState.UseDefault, TriState.UseDefault, TriState.False)), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control44() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItcNew"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control44
        Return ctrl
    End Function

    Public Sub __DataBinding__control44(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' ITC_NEW is stored in hidItcNew as text under the current culture.
        target.Value = Global.System.Convert.ToString(Eval("ITC_NEW"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control45() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ctrl.TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidItcType"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control45
        Return ctrl
    End Function

    Public Sub __DataBinding__control45(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' ITC_TYPE is the last per-row field. With the inputs above, it completes the hidden
        ' record each row posts back.
        target.Value = Global.System.Convert.ToString(Eval("ITC_TYPE"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

End Class
End Namespace
