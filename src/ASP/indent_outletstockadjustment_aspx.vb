' Builds the Outlet Stock Adjustment page's control tree on top of its base page class. The tree
' holds a head with a title and stylesheet links, a script manager, a title block, hidden inputs
' and whitespace-only divs, and the per-row controls of a repeater that show a serial number and a
' category alongside hidden category and item codes. Named builders create one control, store it
' in the page field of the same name and return it for a parent to add. The head's render delegate
' writes its children by position, interleaved with slices of a shared UTF-8 string resource that
' the constructor loads once into shared state guarded by __initialized. Repeater-row controls get
' their text and values only when DataBinding fires inside a RepeaterItem whose DataItem carries
' Slno, CatCode, ItemCode and Category.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class indent_outletstockadjustment_aspx
        Inherits Global.Indent_OutletStockAdjustment

        ''' <summary>
        ''' Shared by every instance of the page in the application domain, so the resource read and
        ''' dependency setup in the constructor run only for the first instance that completes them;
        ''' later instances reuse the shared values.
        ''' </summary>
        Private Shared __initialized As Boolean

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Records where the page's markup lives; the page's template source directory, used
            ' when resolving relative paths, derives from this value.
            Me.AppRelativeVirtualPath = "~/Indent/OutletStockAdjustment.aspx"
            If Not __initialized Then
                ' Loads the page's static text once; the WriteUTF8ResourceString and
                ' CreateResourceBasedLiteralControl calls below copy slices of it by offset and
                ' length.
                __stringResource = Me.ReadStringResource()
                ' Dim dependencies(1) declares an upper bound of 1, which gives exactly two slots:
                ' the markup file and its code file.
                Dim dependencies(1) As String
                dependencies(0) = "~/Indent/OutletStockAdjustment.aspx"
                dependencies(1) = "~/Indent/OutletStockAdjustment.aspx.vb"
                ' Ties the page to those two files, so editing either one invalidates the page.
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                ' Set only after both shared values are assigned; if ReadStringResource or
                ' GetWrappedFileDependencies throws, the flag stays False and the next instance
                ' retries the setup.
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of Page_Load-style handlers by method name,
        ''' so page events reach code only through handlers attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            ' The title text is added as a literal child rather than set through a property, so it
            ' renders as the title element's content.
            parser.AddParsedSubObject(New LiteralControl("Outlet Stock Adjustment"))
            Return title
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            ' Each link builder sets a relative href and writes rel and type as raw attributes;
            ' with the page under ~/Indent, the ../ prefix points to folders at the application
            ' root.
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.min.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/NSStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery-DT-pagination.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/Store.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery-DT-pagination.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlLink
            Dim link As New HtmlLink()
            ' Unlike the other links, this path has no ../ prefix, so it resolves against the
            ' page's own folder, giving ~/Indent/css/CommonStyles.css.
            link.Href = "css/CommonStyles.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "Stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            ' Creates the head with tag name head and exposes it through the Head1 field before
            ' any children are attached.
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim title As HtmlTitle = __BuildControl__control2()
            Dim link1, link2, link3, link4, link5, link6, link7, link8 As HtmlLink
            Dim parser As IParserAccessor = head
            ' Children are added in a fixed order, with the title at index 0 and the eight links
            ' at indexes 1 through 8; __RenderHead1 addresses them by those indexes, so inserting
            ' or reordering children here changes what it renders where.
            parser.AddParsedSubObject(title)
            link1 = __BuildControl__control3()
            parser.AddParsedSubObject(link1)
            link2 = __BuildControl__control4()
            parser.AddParsedSubObject(link2)
            link3 = __BuildControl__control5()
            parser.AddParsedSubObject(link3)
            link4 = __BuildControl__control6()
            parser.AddParsedSubObject(link4)
            link5 = __BuildControl__control7()
            parser.AddParsedSubObject(link5)
            link6 = __BuildControl__control8()
            parser.AddParsedSubObject(link6)
            link7 = __BuildControl__control9()
            parser.AddParsedSubObject(link7)
            link8 = __BuildControl__control10()
            parser.AddParsedSubObject(link8)
            ' Replaces the head's default child rendering with __RenderHead1, which mixes the
            ' children with static resource text.
            head.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead1))
            Return head
        End Function

        ''' <summary>
        ''' Renders the title and the first six links (indexes 0 to 6), then a 622-byte resource
        ''' slice, then links 7 and 8, then a 24674-byte slice, then MsgButton's client ID, then a
        ''' 3343-byte slice. The slices are contiguous: 0+622=622, 622+24674=25296 and
        ''' 25296+3343=28639, which is where the titledisplay slice begins.
        ''' </summary>
        Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            parameterContainer.Controls(5).RenderControl(__w)
            parameterContainer.Controls(6).RenderControl(__w)
            ' Offsets and lengths must stay in step with the resource contents; a mismatch writes
            ' cut-off or misplaced text into the head.
            Me.WriteUTF8ResourceString(__w, 0, 622, True)
            parameterContainer.Controls(7).RenderControl(__w)
            parameterContainer.Controls(8).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 622, 24674, True)
            ' ClientID is read at render time, so the written id matches the name the naming
            ' containers give MsgButton in the final HTML.
            __w.Write(MsgButton.ClientID)
            Me.WriteUTF8ResourceString(__w, 25296, 3343, True)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ' A page may hold only one ScriptManager, so this builder must run at most once per
            ' page instance.
            ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltitledisplay() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            titledisplay = div
            ' TemplateControl links the div to this page for path resolution and data binding, as
            ' in the other builders that set it.
            div.TemplateControl = Me
            CType(div, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
            div.ID = "titledisplay"
            Dim parser As IParserAccessor = div
            ' The content is a single resource literal at offset 28639 with length 419, ending at
            ' 29058, which is exactly where the slice in __BuildControl__control13 starts.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28639, 419, True))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnOutletCode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnOutletCode = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnOutletCode"
            ' This is the only page-level hidden input given an explicit initial Value; the others
            ' start with none until a postback or page code sets them.
            hidden.Value = ""
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnActionState() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnActionState = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnActionState"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivDate() As HtmlGenericControl
            ' divDate, div_outlet, divHosp and divUser share the bedshift_popup_txt2 class and the
            ' same content; only their IDs and fields differ.
            Dim div As New HtmlGenericControl("div")
            divDate = div
            div.TemplateControl = Me
            div.ID = "divDate"
            CType(div, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = div
            ' The div's only child is a line break plus indentation, so it renders with no visible
            ' text unless other content is added to it.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldiv_outlet() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            div_outlet = div
            div.TemplateControl = Me
            div.ID = "div_outlet"
            CType(div, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivHosp() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divHosp = div
            div.TemplateControl = Me
            div.ID = "divHosp"
            CType(div, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivUser() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divUser = div
            div.TemplateControl = Me
            div.ID = "divUser"
            CType(div, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTempItemCode() As HtmlInputHidden
            ' The hdnTemp* inputs below all follow this pattern: stored in a field, given an ID
            ' and no value, so their contents carry over between requests only through what the
            ' browser posts back.
            Dim hidden As New HtmlInputHidden()
            hdnTempItemCode = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnTempItemCode"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTempBreakableQty() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnTempBreakableQty = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnTempBreakableQty"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTempBreakable() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnTempBreakable = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnTempBreakable"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTempTaxCode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnTempTaxCode = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnTempTaxCode"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTempTaxDesc() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnTempTaxDesc = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnTempTaxDesc"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTempMRP() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnTempMRP = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnTempMRP"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTempPRate() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnTempPRate = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnTempPRate"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTempMRPType() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnTempMRPType = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnTempMRPType"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTempPurType() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnTempPurType = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnTempPurType"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTempStrip() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnTempStrip = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnTempStrip"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTempPack() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnTempPack = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnTempPack"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTempTaxSalPer() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hdnTempTaxSalPer = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnTempTaxSalPer"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnItCode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            ' This page-level hdnItCode has the same ID as the per-row input built in
            ' __BuildControl__control17. They do not clash because each RepeaterItem is a naming
            ' container, which gives the row copy a prefixed unique ID.
            hdnItCode = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnItCode"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidQtyRound() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidQtyRound = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidQtyRound"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidRateRound() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidRateRound = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidRateRound"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Adds the resource slice at offset 29058 with length 1224, ending at 30282, to
            ' whatever container the caller passes; it neither stores nor returns a control.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29058, 1224, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As DataBoundLiteralControl
            ' Two static strings and one bound slot render in the order static 0, bound value,
            ' static 1. Here that opens a table row and a 4% wide cell, writes the Slno value,
            ' then writes indentation.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class='' style=""text-align: left; padding-left: 2px; width: 4%;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(1, vbCrLf & "                                            ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control15
            Return literal
        End Function

        Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' BindingContainer must be a RepeaterItem; if this control sits outside a repeater
            ' template, the CType throws InvalidCastException during DataBind.
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            ' DataItem is indexed by column name through late binding, so each bound item must
            ' expose Slno. Convert.ToString with CurrentCulture formats numbers by the server
            ' culture, for example 1.5 is written as 1,5 under a comma-decimal culture.
            literal.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            ' The per-row hidden inputs are not stored in page fields, so code must locate each
            ' row's copy within its RepeaterItem, for example by ID.
            hidden.ID = "hdnCatCode"
            ' Value is set only when DataBinding fires for the row; without a data bind the input
            ' keeps whatever value it already had.
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control16
            Return hidden
        End Function

        Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' Puts the row's CatCode into a hidden input, so the code travels with the posted form
            ' while the visible cells show other text.
            hidden.Value = System.Convert.ToString(container.DataItem("CatCode"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnItCode"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control17
            Return hidden
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' The ItemCode column feeds this row-level hdnItCode, not the page-level field of the
            ' same name.
            hidden.Value = System.Convert.ToString(container.DataItem("ItemCode"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            ' Closes the serial-number cell and opens a left-aligned 21% wide cell; the category
            ' text is bound between the two static strings.
            literal.SetStaticString(0, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""text-align: Left; padding-left: 2px; width: 21%;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(1, vbCrLf & "                                            ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control18
            Return literal
        End Function

        Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            ' Category is bound twice per row: as visible text here and in the hdnCatName hidden
            ' input, so both carry the same value at bind time.
            literal.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Category"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnCatName"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control19
            Return hidden
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' Reads the same DataItem column as __DataBind__control18, so for each row the hidden
            ' value equals the category text shown beside it.
            hidden.Value = System.Convert.ToString(container.DataItem("Category"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub
    End Class
End Namespace
