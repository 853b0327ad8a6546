Option Strict On
Option Explicit On

Namespace ASP
Partial Public Class indent_outletstockadjustment_aspx
    Inherits Global.Indent_OutletStockAdjustment

    '''<summary>
    '''__BuildControl__control110 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control110(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Called once for each row of RptrFootAdjBatch as that repeater binds, because its item
        ' template builds a fresh PLQTY input in every RepeaterItem. The value set here belongs
        ' only to that row's copy of the control.
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        ' The cast expects the handler to be attached only to HtmlInputText controls. Attached to
        ' any other control type, it throws InvalidCastException at bind time rather than at build
        ' time.
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        ' BindingContainer is the nearest naming container, here the RepeaterItem that hosts the
        ' input. If the input were ever moved out of a Repeater template, this CType would throw
        ' during binding.
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Me.Eval reads PLQTY from the data item currently on the page's data-binding context,
        ' which is this row's item. Eval is valid only during a data-binding call; called outside
        ' one, it throws. Convert.ToString turns Nothing or DBNull into an empty string. It
        ' formats numbers with the current culture, so a decimal 12.5 appears as "12,5" under a
        ' culture that uses a comma as the decimal separator.
        target.Value = System.Convert.ToString(Me.Eval("PLQTY"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control111 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control111() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        ' Setting TemplateControl ties the control to this page as its owning template before it
        ' has a parent. Template-relative behaviour such as data-binding context then resolves
        ' against this page.
        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "text")
        ctrl.Attributes.Add("class", "input_allocate4")
        ' An empty readonly attribute still makes the field read-only in the browser, because HTML
        ' treats the attribute's presence as the flag. txtTax and txtStore carry it; txtRemarks
        ' does not.
        ctrl.Attributes.Add("readonly", "")
        ctrl.Attributes.Add("style", "width: 90%;")
        ' The ID txtTax repeats in every row. Each RepeaterItem is a naming container, so rendered
        ' client ids stay distinct. Server code has to look the control up per item, for example
        ' with the item's FindControl("txtTax").
        ctrl.ID = "txtTax"
        ' Because the value is filled only in the DataBinding handler, the field is populated when
        ' the owning repeater binds. On a postback without a rebind, it keeps whatever value
        ' postback processing gave it.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control111

        ' The builder returns the control without a parent. __BuildControl__control79 adds it to
        ' the row, and its position among the other children decides where it renders.
        __BuildControl__control111 = ctrl
    End Function

    '''<summary>
    '''__BuildControl__control111 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control111(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        ' Same pattern as the PLQTY input: the handler casts to the input type and then reads the
        ' row's data item through Eval.
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' TXC_DESC is shown as text in the read-only txtTax field. A missing value becomes an
        ' empty string, and formatting follows the current culture.
        target.Value = System.Convert.ToString(Me.Eval("TXC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control112 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control112() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "text")
        ctrl.Attributes.Add("class", "input_allocate4")
        ' Read-only like txtTax, so the store description is display-only in the browser.
        ctrl.Attributes.Add("readonly", "")
        ctrl.Attributes.Add("style", "width: 90%;")
        ' The ID txtStore is unique only within its RepeaterItem, as with the other per-row
        ' inputs.
        ctrl.ID = "txtStore"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control112

        __BuildControl__control112 = ctrl
    End Function

    '''<summary>
    '''__BuildControl__control112 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control112(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' PSC_DESC fills txtStore. Any value other than a string is converted with the current
        ' culture, and Nothing or DBNull becomes an empty string.
        target.Value = System.Convert.ToString(Me.Eval("PSC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control113 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control113() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ' HtmlInputHidden renders no visible output but still posts its value back with the form.
        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "hidden")
        ctrl.ID = "hidRemarks"
        ' Binds REMARKS into the hidden field when the row is bound.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control113

        __BuildControl__control113 = ctrl
    End Function

    '''<summary>
    '''__BuildControl__control113 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control113(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' hidRemarks and txtRemarks both bind REMARKS, so right after binding they hold the same
        ' text. Only the visible box can be edited by the user, so the hidden one keeps the bound
        ' value when the form posts.
        target.Value = System.Convert.ToString(Me.Eval("REMARKS"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control114 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control114() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        ' The template owner is set here as in every other per-row control in this template.
        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "text")
        ctrl.Attributes.Add("class", "input_allocate4")
        ' No readonly attribute is added, so txtRemarks is the one editable text field among the
        ' inputs built in this file.
        ctrl.Attributes.Add("style", "width: 90%;")
        ' The ID txtRemarks is scoped to its RepeaterItem, like txtTax and txtStore.
        ctrl.ID = "txtRemarks"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control114

        __BuildControl__control114 = ctrl
    End Function

    '''<summary>
    '''__BuildControl__control114 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control114(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Same source field as hidRemarks. On each rebind both controls are overwritten with the
        ' current REMARKS value, discarding any edit not yet saved elsewhere.
        target.Value = System.Convert.ToString(Me.Eval("REMARKS"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control115 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control115() As System.Web.UI.WebControls.ImageButton
        Dim ctrl As System.Web.UI.WebControls.ImageButton

        ctrl = New System.Web.UI.WebControls.ImageButton

        ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin runs before the explicit property assignments. A StyleSheetTheme
        ' skin therefore supplies defaults, and the CssClass, ImageUrl and ToolTip set below take
        ' precedence over it.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ImageButton1"
        ' The CommandName travels with the click together with the CommandArgument bound later.
        ' The ImageButton raises Command, which bubbles through the RepeaterItem to the repeater's
        ' ItemCommand event. There, EditRow names the action and Slno identifies the row.
        ctrl.CommandName = "EditRow"
        ctrl.CssClass = "NewButton"
        ' The image path is relative, so where it points depends on where the page sits relative
        ' to the Img folder.
        ctrl.ImageUrl = "../Img/Edit.png"
        ctrl.Attributes.Add("Style", "padding: 1px")
        ctrl.ToolTip = "Edit Item"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control115

        __BuildControl__control115 = ctrl
    End Function

    '''<summary>
    '''__BuildControl__control115 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control115(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton

        ' The cast requires an ImageButton; the handler is wired only to the edit button built
        ' above.
        target = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Slno becomes the command argument as text formatted with the current culture. For a row
        ' with Slno 7, ItemCommand receives "7". A null Slno gives an empty argument, which any
        ' numeric parse of the argument would need to allow for.
        target.CommandArgument = System.Convert.ToString(Me.Eval("Slno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control116 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control116() As System.Web.UI.WebControls.ImageButton
        Dim ctrl As System.Web.UI.WebControls.ImageButton

        ctrl = New System.Web.UI.WebControls.ImageButton

        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' The ID imgDelete is unique per row through the RepeaterItem naming container.
        ctrl.ID = "imgDelete"
        ' DeleteRow bubbles to ItemCommand the same way as EditRow. Only the command name tells
        ' the two buttons apart.
        ctrl.CommandName = "DeleteRow"
        ctrl.CssClass = "NewButton"
        ctrl.ImageUrl = "../Img/Clear.png"
        ' The inline style gives a pointer cursor and small padding. The CssClass NewButton is
        ' shared with the edit button.
        ctrl.Attributes.Add("Style", "padding: 1px; cursor: pointer;")
        ctrl.Attributes.Add("title", "Clear")
        ctrl.ToolTip = "Delete Row"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control116

        __BuildControl__control116 = ctrl
    End Function

    '''<summary>
    '''__BuildControl__control116 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control116(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton

        target = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The edit and delete buttons in one row carry the same Slno, so a handler uses
        ' CommandName to pick the action and CommandArgument to pick the row.
        target.CommandArgument = System.Convert.ToString(Me.Eval("Slno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control79 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control79(ByVal __ctrl As System.Web.UI.Control)

        ' Item template of RptrFootAdjBatch. The repeater calls this once for each item it
        ' creates, passing the new RepeaterItem as __ctrl, so every row gets its own fresh set of
        ' controls. The data-bound literal built by __BuildControl__control80 is added first, so
        ' it renders ahead of every input in the row.
        Dim __ctrl80 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control80
        ' AddParsedSubObject is reached through IParserAccessor. Each call appends a child to
        ' __ctrl, and the order of the calls is the order in which the row's HTML is written.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl80)
        Dim __ctrl81 As System.Web.UI.HtmlControls.HtmlInputHidden
        ' Hidden inputs control81 through control101, twenty-one in all, follow one after another
        ' with only whitespace literals between them. They all render before the first closing
        ' </td> that this template writes, so they share one cell.
        __ctrl81 = Me.__BuildControl__control81
        __parser.AddParsedSubObject(__ctrl81)
        ' A whitespace-only literal keeps the rendered HTML indented like the page markup. It also
        ' occupies a slot in the item's Controls collection, so it affects child indexes.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl82 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl82 = Me.__BuildControl__control82
        __parser.AddParsedSubObject(__ctrl82)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl83 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl83 = Me.__BuildControl__control83
        __parser.AddParsedSubObject(__ctrl83)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl84 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl84 = Me.__BuildControl__control84
        __parser.AddParsedSubObject(__ctrl84)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl85 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl85 = Me.__BuildControl__control85
        __parser.AddParsedSubObject(__ctrl85)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl86 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl86 = Me.__BuildControl__control86
        __parser.AddParsedSubObject(__ctrl86)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl87 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl87 = Me.__BuildControl__control87
        __parser.AddParsedSubObject(__ctrl87)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl88 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl88 = Me.__BuildControl__control88
        __parser.AddParsedSubObject(__ctrl88)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl89 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl89 = Me.__BuildControl__control89
        __parser.AddParsedSubObject(__ctrl89)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl90 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl90 = Me.__BuildControl__control90
        __parser.AddParsedSubObject(__ctrl90)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl91 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl91 = Me.__BuildControl__control91
        __parser.AddParsedSubObject(__ctrl91)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl92 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl92 = Me.__BuildControl__control92
        __parser.AddParsedSubObject(__ctrl92)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl93 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl93 = Me.__BuildControl__control93
        __parser.AddParsedSubObject(__ctrl93)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl94 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl94 = Me.__BuildControl__control94
        __parser.AddParsedSubObject(__ctrl94)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl95 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl95 = Me.__BuildControl__control95
        __parser.AddParsedSubObject(__ctrl95)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl96 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl96 = Me.__BuildControl__control96
        __parser.AddParsedSubObject(__ctrl96)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl97 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl97 = Me.__BuildControl__control97
        __parser.AddParsedSubObject(__ctrl97)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl98 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl98 = Me.__BuildControl__control98
        __parser.AddParsedSubObject(__ctrl98)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl99 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl99 = Me.__BuildControl__control99
        __parser.AddParsedSubObject(__ctrl99)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl100 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl100 = Me.__BuildControl__control100
        __parser.AddParsedSubObject(__ctrl100)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl101 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl101 = Me.__BuildControl__control101
        __parser.AddParsedSubObject(__ctrl101)
        ' This literal closes the hidden-field cell and opens the next one. From here on, each
        ' literal pairs a </td> with the next <td>, so every text input from control102 onward
        ' sits in its own cell with an inline width.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                                "))
        Dim __ctrl102 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl102 = Me.__BuildControl__control102
        ' Controls 102 to 109 are HtmlInputText fields, each placed in its own cell. Cell widths
        ' and alignment come only from the literals around them.
        __parser.AddParsedSubObject(__ctrl102)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                                "))
        Dim __ctrl103 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl103 = Me.__BuildControl__control103
        __parser.AddParsedSubObject(__ctrl103)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                                "))
        Dim __ctrl104 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl104 = Me.__BuildControl__control104
        __parser.AddParsedSubObject(__ctrl104)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""text-align: right; width: 5%;"">" & vbCrLf & "                                                                "))
        Dim __ctrl105 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl105 = Me.__BuildControl__control105
        __parser.AddParsedSubObject(__ctrl105)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""text-align: right; width: 5%;"">" & vbCrLf & "                                                                "))
        Dim __ctrl106 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl106 = Me.__BuildControl__control106
        __parser.AddParsedSubObject(__ctrl106)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""text-align: right; width: 7%;"">" & vbCrLf & "                                                                "))
        Dim __ctrl107 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl107 = Me.__BuildControl__control107
        __parser.AddParsedSubObject(__ctrl107)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""text-align: right; width: 7%;"">" & vbCrLf & "                                                                "))
        Dim __ctrl108 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl108 = Me.__BuildControl__control108
        __parser.AddParsedSubObject(__ctrl108)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 7%; text-align: right;"">" & vbCrLf & "                                                                "))
        Dim __ctrl109 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl109 = Me.__BuildControl__control109
        __parser.AddParsedSubObject(__ctrl109)
        ' The PLQTY cell built next is one of the two 10%-wide cells in the row; the other holds
        ' the remarks.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                                                "))
        Dim __ctrl110 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl110 = Me.__BuildControl__control110
        __parser.AddParsedSubObject(__ctrl110)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                                "))
        Dim __ctrl111 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl111 = Me.__BuildControl__control111
        ' txtTax goes into a 7% left-aligned cell.
        __parser.AddParsedSubObject(__ctrl111)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                                "))
        Dim __ctrl112 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl112 = Me.__BuildControl__control112
        ' txtStore gets the next 7% cell, after which the wider remarks cell opens.
        __parser.AddParsedSubObject(__ctrl112)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td style=""width: 10%; text-align: left;"">" & vbCrLf & "                                                                "))
        Dim __ctrl113 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl113 = Me.__BuildControl__control113
        ' hidRemarks and txtRemarks share one cell, with the hidden field first, so both post with
        ' the row's form data.
        __parser.AddParsedSubObject(__ctrl113)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
        Dim __ctrl114 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl114 = Me.__BuildControl__control114
        __parser.AddParsedSubObject(__ctrl114)
        ' The remarks cell closes and a 1%-wide centred cell opens for the edit button.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td class="""" style=""width: 1%; text-align: center;"">" & vbCrLf & "                                                                "))
        Dim __ctrl115 As System.Web.UI.WebControls.ImageButton
        __ctrl115 = Me.__BuildControl__control115
        ' The edit button is added, followed by a second 1% cell for the delete button.
        __parser.AddParsedSubObject(__ctrl115)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td class="""" style=""width: 1%; text-align: center;"">" & vbCrLf & "                                                                "))
        Dim __ctrl116 As System.Web.UI.WebControls.ImageButton
        __ctrl116 = Me.__BuildControl__control116
        __parser.AddParsedSubObject(__ctrl116)
        ' The final literal closes the last cell and the </tr>, so each item produces exactly one
        ' complete table row.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                        </tr>" & vbCrLf & "                                                    "))
    End Sub

    '''<summary>
    '''__BuildControl__control117 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control117(ByVal __ctrl As System.Web.UI.Control)

        ' Footer template of RptrFootAdjBatch. It contains no server controls, only one
        ' closing-markup literal.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' This writes only the closing </table>, so the table has to be opened before the first
        ' item for the rows to nest correctly. The footer renders after the last item row.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        </table>" & vbCrLf & "                                                    "))
    End Sub

    '''<summary>
    '''__BuildControl__control77 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control77() As System.Web.UI.WebControls.Repeater
        Dim ctrl As System.Web.UI.WebControls.Repeater

        ' The nested repeater is built inside a template. Unlike RptrAdjustItem, this builder
        ' stores it in no page member, so code reaches it through the containing item, for example
        ' with FindControl("RptrFootAdjBatch").
        ctrl = New System.Web.UI.WebControls.Repeater

        ctrl.TemplateControl = Me
        ' CompiledTemplateBuilder wraps a builder method as an ITemplate. Each time the repeater
        ' instantiates the header, an item or the footer, it calls that method with the new
        ' container control.
        ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control78)
        ' __BuildControl__control79 builds one full table row of inputs and buttons per data item.
        ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control79)
        ' __BuildControl__control117 supplies the closing table tag after the last item.
        ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control117)
        ' The ID is unique only within the footer item that contains this repeater.
        ctrl.ID = "RptrFootAdjBatch"

        __BuildControl__control77 = ctrl
    End Function

    '''<summary>
    '''__BuildControl__control67 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control67(ByVal __ctrl As System.Web.UI.Control)

        ' Footer template of RptrAdjustItem. After the item rows it writes a table row holding
        ' three hidden inputs, three text inputs and three image buttons. It then writes a hidden
        ' div that carries the nested batch repeater.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The opening literal starts a row marked with class 'hide' and its first 4% cell, which
        ' receives the three hidden inputs.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    <tr class='hide'>" & vbCrLf & "                                        <td class='' style=""text-align: left; padding-left: 2px; width: 4%;"">" & vbCrLf & "                                            "))
        Dim __ctrl68 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl68 = Me.__BuildControl__control68
        __parser.AddParsedSubObject(__ctrl68)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))
        Dim __ctrl69 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl69 = Me.__BuildControl__control69
        __parser.AddParsedSubObject(__ctrl69)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                              "))
        Dim __ctrl70 As System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl70 = Me.__BuildControl__control70
        __parser.AddParsedSubObject(__ctrl70)
        ' Each later literal closes one cell and opens the next, with widths of 21%, 11% and 58%
        ' for the three text inputs.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""padding-left: 4px; width: 21%;"">" & vbCrLf & "                                            "))
        Dim __ctrl71 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl71 = Me.__BuildControl__control71
        __parser.AddParsedSubObject(__ctrl71)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""padding-left: 4px; width: 11%;"">" & vbCrLf & "                                            "))
        Dim __ctrl72 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl72 = Me.__BuildControl__control72
        __parser.AddParsedSubObject(__ctrl72)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""padding-left: 4px; width: 58%;"">" & vbCrLf & "                                            "))
        Dim __ctrl73 As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl73 = Me.__BuildControl__control73
        __parser.AddParsedSubObject(__ctrl73)
        ' The two image buttons control74 and control75 share one 3% cell. control76 gets the next
        ' cell.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""padding-left: 4px; width: 3%;"">" & vbCrLf & "                                            "))
        Dim __ctrl74 As System.Web.UI.WebControls.ImageButton
        __ctrl74 = Me.__BuildControl__control74
        __parser.AddParsedSubObject(__ctrl74)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))
        Dim __ctrl75 As System.Web.UI.WebControls.ImageButton
        __ctrl75 = Me.__BuildControl__control75
        __parser.AddParsedSubObject(__ctrl75)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""padding-left: 4px; width: 3%;"">" & vbCrLf & "                                            "))
        Dim __ctrl76 As System.Web.UI.WebControls.ImageButton
        __ctrl76 = Me.__BuildControl__control76
        __parser.AddParsedSubObject(__ctrl76)
        ' divFootBatch starts with display: none, so the batch repeater inside it is rendered into
        ' the page but not shown until its style is changed in the browser. The div is plain
        ' markup, not a server control, so server code cannot set its visibility directly.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "                                            <div id='divFootBatch' style=""display: none;"">" & vbCrLf & "                                                "))
        Dim __ctrl77 As System.Web.UI.WebControls.Repeater
        __ctrl77 = Me.__BuildControl__control77
        ' The nested repeater is created anew each time RptrAdjustItem instantiates its footer.
        __parser.AddParsedSubObject(__ctrl77)
        ' The markup after the nested repeater is not held as a string here. It is read from the
        ' page's compiled resource block, located by the offset and length passed in.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30578, 268, True))
    End Sub

    '''<summary>
    '''__BuildControlRptrAdjustItem control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRptrAdjustItem() As System.Web.UI.WebControls.Repeater
        Dim ctrl As System.Web.UI.WebControls.Repeater

        ctrl = New System.Web.UI.WebControls.Repeater

        ' The page field is assigned before the control is configured, so code-behind can use
        ' Me.RptrAdjustItem directly. The other top-level builders in this file follow the same
        ' pattern with their own fields.
        Me.RptrAdjustItem = ctrl

        ctrl.TemplateControl = Me
        ' __BuildControl__control13 supplies the header markup, instantiated once per bind.
        ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control13)
        ' __BuildControl__control14 builds the controls for each data item.
        ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control14)
        ' __BuildControl__control67 builds the footer, including the hidden batch panel and the
        ' nested RptrFootAdjBatch.
        ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control67)
        ctrl.ID = "RptrAdjustItem"

        __BuildControlRptrAdjustItem = ctrl
    End Function

    '''<summary>
    '''__BuildControlhdnCess control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnCess() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ' hdnCess is exposed as a page field so server code can read or set it across postbacks.
        Me.hdnCess = ctrl

        ' The explicit type attribute restates what HtmlInputHidden already renders.
        ctrl.Attributes.Add("type", "hidden")
        ctrl.ID = "hdnCess"

        __BuildControlhdnCess = ctrl
    End Function

    '''<summary>
    '''__BuildControlhdnItemName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnItemName() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ' Stored on the page before configuration, like the other top-level fields.
        Me.hdnItemName = ctrl

        ctrl.Attributes.Add("type", "hidden")
        ctrl.ID = "hdnItemName"
        ' hdnItemName starts with an explicit empty value, so it renders value="" on the first
        ' request. The other hidden fields in this file are given no initial Value.
        ctrl.Value = ""

        __BuildControlhdnItemName = ctrl
    End Function

    '''<summary>
    '''__BuildControldivBatchHead control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivBatchHead() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl

        ' HtmlGenericControl("div") produces a server-side div whose attributes and literal text
        ' are set below.
        ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")

        Me.divBatchHead = ctrl

        ctrl.Attributes.Add("style", "float: left;")
        ctrl.ID = "divBatchHead"

        ' The div's children are added through IParserAccessor in the same way as in the
        ' templates.
        Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)

        ' The heading is a literal child, so it is fixed markup. Setting InnerText or InnerHtml
        ' from server code replaces this child.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        Batch Details" & vbCrLf & "                                    "))

        __BuildControldivBatchHead = ctrl
    End Function

    '''<summary>
    '''__BuildControlbtnBatchClose control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnBatchClose() As System.Web.UI.WebControls.ImageButton
        Dim ctrl As System.Web.UI.WebControls.ImageButton

        ctrl = New System.Web.UI.WebControls.ImageButton

        ' btnBatchClose gets no CommandName and no Click handler here. Clicking it posts the form
        ' back, and any server action depends on handlers wired elsewhere on the page.
        Me.btnBatchClose = ctrl

        ' The skin is applied first, so the border style and ImageUrl set next override any skin
        ' values.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Attributes.Add("Style", "border: none;")
        ctrl.ID = "btnBatchClose"
        ctrl.ImageUrl = "../Img/whiteclose.png"

        __BuildControlbtnBatchClose = ctrl
    End Function

    '''<summary>
    '''__BuildControldivDetails control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldivDetails() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl

        ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")

        ' divDetails is exposed as a page field so its content or attributes can be changed from
        ' code-behind.
        Me.divDetails = ctrl

        ctrl.ID = "divDetails"
        ' The height is a percentage of its parent, and overflow: auto adds scrollbars when the
        ' content exceeds it. The div is built here with no children, so anything it shows is
        ' added later.
        ctrl.Attributes.Add("style", "height:9%;width: 98%; overflow: auto; margin-top:3em; padding: 3px;color:black;")

        __BuildControldivDetails = ctrl
    End Function

    '''<summary>
    '''__BuildControlhdnBatchId control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhdnBatchId() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ' hdnBatchId is kept as a page field and carries its value through form posts.
        Me.hdnBatchId = ctrl

        ctrl.Attributes.Add("type", "hidden")
        ctrl.ID = "hdnBatchId"

        __BuildControlhdnBatchId = ctrl
    End Function

    '''<summary>
    '''__BuildControlhidBatchReq control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhidBatchReq() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ' hidBatchReq is a page-level hidden field. No initial value is set here, so it posts
        ' empty until something assigns it.
        Me.hidBatchReq = ctrl

        ctrl.Attributes.Add("type", "hidden")
        ctrl.ID = "hidBatchReq"

        __BuildControlhidBatchReq = ctrl
    End Function

    '''<summary>
    '''__BuildControl__control118 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control118(ByVal __ctrl As System.Web.UI.Control)

        ' A template builder that fills its container with one static block and no server
        ' controls.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The markup comes from the page's compiled resource by offset and length. Nothing in it
        ' is data-bound.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30846, 2558, True))
    End Sub

    '''<summary>
    '''__BuildControl__control120 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control120() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ' DataBoundLiteralControl(2, 1) holds two static strings and one bound string. They render
        ' alternately: static 0, bound 0, then static 1.
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.TemplateControl = Me
        ' Static part 0 opens a tbody, a row with a grey background and its first right-aligned 2%
        ' cell, so the bound serial number lands inside that cell.
        ctrl.SetStaticString(0, vbCrLf & "                                            <tbody>" & vbCrLf & "                                                <tr bgcolor=""#f0efef"">" & vbCrLf & "                                                    <td style=""width: 2%; text-align: right;"">" & vbCrLf & "                                                        ")
        ' Static part 1 only adds a line break and indentation after the number.
        ctrl.SetStaticString(1, vbCrLf & "                                                        ")
        ' Without this handler the bound slot stays empty and the cell renders blank.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control120

        __BuildControl__control120 = ctrl
    End Function

    '''<summary>
    '''__BuildControl__control120 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBind__control120(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim bctrl As System.Web.UI.DataBoundLiteralControl

        bctrl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        ' The handler expects this literal to sit in a RepeaterItem; anywhere else, the cast
        ' throws during binding.
        Container = CType(bctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' For a row whose Slno is 4, the control renders the opening markup, then "4", then the
        ' trailing whitespace. A null Slno renders nothing between them.
        bctrl.SetDataBoundString(0, System.Convert.ToString(Me.Eval("Slno"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control121 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control121() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "hidden")
        ' hidSlno repeats per row and is unique through the RepeaterItem naming container.
        ctrl.ID = "hidSlno"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control121

        __BuildControl__control121 = ctrl
    End Function

    '''<summary>
    '''__BuildControl__control121 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control121(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The hidden field gets the same Slno shown in the row's first cell, giving each posted
        ' row a key that matches the command argument of its buttons.
        target.Value = System.Convert.ToString(Me.Eval("Slno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control122 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control122() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "hidden")
        ' hidItCode holds the item code per row without showing it.
        ctrl.ID = "hidItCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control122

        __BuildControl__control122 = ctrl
    End Function

    '''<summary>
    '''__BuildControl__control122 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control122(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' IT_CODE is copied as text formatted with the current culture, and becomes empty when the
        ' data item has no value.
        target.Value = System.Convert.ToString(Me.Eval("IT_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

End Class
End Namespace
