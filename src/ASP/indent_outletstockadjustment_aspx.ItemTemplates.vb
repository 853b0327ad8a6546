' Builds the control trees for the outlet stock adjustment page's templates and input controls.
' Each Function creates one control, sets its ID, attributes and sometimes a DataBinding handler,
' and returns it. Each Sub fills a container it is given by appending children in render order.
' The Repeater RptrAdjBatch wraps three of these Subs as its header, item and footer templates, so
' the item Sub runs again for every bound row and gives each RepeaterItem its own set of controls
' with the same IDs. The hidden fields and literals with DataBinding handlers read columns from
' the current data item through Eval, and only when DataBind reaches them.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class indent_outletstockadjustment_aspx
    Inherits Global.Indent_OutletStockAdjustment
#Region "works561"

    ''' <summary>
    ''' Item template body for RptrAdjBatch: it fills one RepeaterItem with a data-bound literal, 21
    ''' hidden fields, 12 text inputs and two image buttons, laid out in table cells. The order of
    ''' the AddParsedSubObject calls is both the child order and the HTML order, so reordering them
    ''' moves fields between cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As System.Web.UI.Control)
        ' The data-bound literal is attached before anything else, so its rendered text, including
        ' its bound value, comes ahead of every hidden field in the row.
        Dim __ctrl29 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control29()
        ' On a plain container, AddParsedSubObject appends the object to its Controls collection,
        ' which is how every child below gets attached.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl29)

        ' Control30 through control50 are all hidden inputs placed back to back in one cell,
        ' separated only by whitespace literals. They show nothing but post each row's values back
        ' with the form.
        Dim __ctrl30 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control30()
        __parser.AddParsedSubObject(__ctrl30)

        ' These whitespace literals only reproduce the line breaks and indentation of the markup
        ' between the hidden inputs.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl31 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control31()
        __parser.AddParsedSubObject(__ctrl31)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl32 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control32()
        __parser.AddParsedSubObject(__ctrl32)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl33 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control33()
        __parser.AddParsedSubObject(__ctrl33)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl34 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control34()
        __parser.AddParsedSubObject(__ctrl34)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl35 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control35()
        __parser.AddParsedSubObject(__ctrl35)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl36 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control36()
        __parser.AddParsedSubObject(__ctrl36)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl37 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control37()
        __parser.AddParsedSubObject(__ctrl37)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl38 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control38()
        __parser.AddParsedSubObject(__ctrl38)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl39 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control39()
        __parser.AddParsedSubObject(__ctrl39)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl40 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control40()
        __parser.AddParsedSubObject(__ctrl40)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl41 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control41()
        __parser.AddParsedSubObject(__ctrl41)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl42 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control42()
        __parser.AddParsedSubObject(__ctrl42)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl43 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control43()
        __parser.AddParsedSubObject(__ctrl43)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl44 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control44()
        __parser.AddParsedSubObject(__ctrl44)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl45 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control45()
        __parser.AddParsedSubObject(__ctrl45)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl46 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control46()
        __parser.AddParsedSubObject(__ctrl46)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl47 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control47()
        __parser.AddParsedSubObject(__ctrl47)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl48 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control48()
        __parser.AddParsedSubObject(__ctrl48)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl49 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control49()
        __parser.AddParsedSubObject(__ctrl49)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl50 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control50()
        __parser.AddParsedSubObject(__ctrl50)

        ' From here each visible text input gets its own cell. The widths opened in this method
        ' add up to 88% (7+7+7+5+5+7+7+7+10+7+7+10+1+1), which leaves the rest of the row to cells
        ' rendered before this point.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td style=""width: 7%; text-align: left;"">" + vbCrLf + "                                                        "))

        Dim __ctrl51 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control51()
        __parser.AddParsedSubObject(__ctrl51)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td style=""width: 7%; text-align: left;"">" + vbCrLf + "                                                        "))

        Dim __ctrl52 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control52()
        __parser.AddParsedSubObject(__ctrl52)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td style=""width: 7%; text-align: left;"">" + vbCrLf + "                                                        "))

        Dim __ctrl53 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control53()
        __parser.AddParsedSubObject(__ctrl53)

        ' The cells for control54 through control59 are right-aligned, unlike the left-aligned
        ' cells on either side of them.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td style=""text-align: right; width: 5%;"">" + vbCrLf + "                                                        "))

        Dim __ctrl54 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control54()
        __parser.AddParsedSubObject(__ctrl54)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td style=""text-align: right; width: 5%;"">" + vbCrLf + "                                                        "))

        Dim __ctrl55 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control55()
        __parser.AddParsedSubObject(__ctrl55)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td style=""text-align: right; width: 7%;"">" + vbCrLf + "                                                        "))

        Dim __ctrl56 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control56()
        __parser.AddParsedSubObject(__ctrl56)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td style=""text-align: right; width: 7%;"">" + vbCrLf + "                                                        "))

        Dim __ctrl57 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control57()
        __parser.AddParsedSubObject(__ctrl57)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td style=""width: 7%; text-align: right;"">" + vbCrLf + "                                                        "))

        Dim __ctrl58 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control58()
        __parser.AddParsedSubObject(__ctrl58)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td style=""width: 10%; text-align: right;"">" + vbCrLf + "                                                        "))

        Dim __ctrl59 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control59()
        __parser.AddParsedSubObject(__ctrl59)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td style=""width: 7%; text-align: left;"">" + vbCrLf + "                                                        "))

        Dim __ctrl60 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control60()
        __parser.AddParsedSubObject(__ctrl60)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td style=""width: 7%; text-align: left;"">" + vbCrLf + "                                                        "))

        Dim __ctrl61 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control61()
        __parser.AddParsedSubObject(__ctrl61)

        ' This 10% cell holds two controls, the hidden control62 and the text input control63, so
        ' the two always render together.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td style=""width: 10%; text-align: left;"">" + vbCrLf + "                                                        "))

        Dim __ctrl62 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control62()
        __parser.AddParsedSubObject(__ctrl62)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        "))

        Dim __ctrl63 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control63()
        __parser.AddParsedSubObject(__ctrl63)

        ' Each image button sits in its own 1% centered cell at the end of the row.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td class="""" style=""width: 1%; text-align: center;"">" + vbCrLf + "                                                        "))

        Dim __ctrl64 As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control64()
        __parser.AddParsedSubObject(__ctrl64)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                    <td class="""" style=""width: 1%; text-align: center;"">" + vbCrLf + "                                                        "))

        Dim __ctrl65 As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control65()
        __parser.AddParsedSubObject(__ctrl65)

        ' The closing </td> and </tr> must match tags opened earlier in the same item's output.
        ' Adding or removing a cell means changing the opening and closing literals together, or
        ' the table structure breaks for every row.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                    </td>" + vbCrLf + "                                                </tr>" + vbCrLf + "                                            </itemtemplate>" + vbCrLf + "                                                    "))
    End Sub

    ''' <summary>
    ''' Footer template body for RptrAdjBatch. It emits only the closing &lt;/table&gt;, which must
    ''' pair with a &lt;table&gt; opened by the header output.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control66(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                     " + vbCrLf + "                                                           </table>" + vbCrLf + "                                                    "))
    End Sub

    ''' <summary>
    ''' Creates the RptrAdjBatch Repeater and wires its three templates. Setting TemplateControl to
    ''' the page lets the template controls resolve relative URLs and handler methods against this
    ''' page.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As System.Web.UI.WebControls.Repeater
        Dim __ctrl As New System.Web.UI.WebControls.Repeater

        __ctrl.TemplateControl = Me

        Dim tt As System.Web.UI.ITemplate

        ' A CompiledTemplateBuilder does not run its Sub right away. The Repeater calls it each
        ' time it instantiates that template: once for the header, once per data row for items,
        ' and once for the footer.
        tt = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control27))
        __ctrl.HeaderTemplate = tt

        tt = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control28))
        ' Item rows are built by control28, so any change to a row's layout belongs in that Sub.
        __ctrl.ItemTemplate = tt

        tt = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control66))
        __ctrl.FooterTemplate = tt
        ' Control14 calls this builder each time its template is instantiated, so each instance
        ' gets its own RptrAdjBatch. Code must find it with FindControl on that container rather
        ' than through a page-level field.
        __ctrl.ID = "RptrAdjBatch"

        Return __ctrl
    End Function

    ''' <summary>
    ''' Template body that renders a bound summary row. It interleaves data-bound literals with
    ''' hidden fields, adds a cell holding two image buttons and resource-stored markup, places the
    ''' nested RptrAdjBatch repeater, and then closes the surrounding div, cell and row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As System.Web.UI.Control)
        Dim __ctrl15 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control15()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl15)

        Dim __ctrl16 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control16()
        __parser.AddParsedSubObject(__ctrl16)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                            "))

        Dim __ctrl17 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control17()
        __parser.AddParsedSubObject(__ctrl17)

        ' From here the data-bound literals and hidden fields alternate with no whitespace
        ' literals between them. Each literal's static strings supply all the markup that
        ' separates one hidden field from the next.
        Dim __ctrl18 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control18()
        __parser.AddParsedSubObject(__ctrl18)

        Dim __ctrl19 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control19()
        __parser.AddParsedSubObject(__ctrl19)

        Dim __ctrl20 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control20()
        __parser.AddParsedSubObject(__ctrl20)

        Dim __ctrl21 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control21()
        __parser.AddParsedSubObject(__ctrl21)

        Dim __ctrl22 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control22()
        __parser.AddParsedSubObject(__ctrl22)

        Dim __ctrl23 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control23()
        __parser.AddParsedSubObject(__ctrl23)

        ' This literal ends the current cell and opens a left-padded 3% cell, where the two image
        ' buttons that follow are placed.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </td>" + vbCrLf + "                                        <td class='' style=""text-align: Left; padding-left: 4px; width: 3%;"">" + vbCrLf + "                                            "))

        Dim __ctrl24 As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control24()
        __parser.AddParsedSubObject(__ctrl24)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                            "))

        Dim __ctrl25 As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control25()
        __parser.AddParsedSubObject(__ctrl25)

        ' Adds static markup kept in the page's resource block instead of an inline string. The
        ' first two arguments give its offset and length in that resource, and True marks it as
        ' ASCII-only text. Editing the page markup changes both numbers.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30282, 296, True))

        ' The nested repeater renders inside the markup opened by the resource literal just before
        ' it, which is why it must stay between that literal and the closing literal that follows.
        Dim __ctrl26 As System.Web.UI.WebControls.Repeater = Me.__BuildControl__control26()
        __parser.AddParsedSubObject(__ctrl26)

        ' The </div>, </td> and </tr> here close tags opened earlier in this template's output, so
        ' the row is complete only once this literal has rendered.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                            </div>" + vbCrLf + "                                        </td>" + vbCrLf + "                                        " + vbCrLf + "                                    </tr>" + vbCrLf + "                                "))
    End Sub

    ''' <summary>
    ''' First of three hidden fields, hdnFootCatCode, hdnFootItCode and hdnFootAllowLessMRP. Each
    ''' starts with an empty Value and has no DataBinding handler, so it holds only what client
    ''' script or server code writes into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnFootCatCode"
        __ctrl.Value = ""

        Return __ctrl
    End Function

    ''' <summary>
    ''' Hidden field hdnFootItCode; it starts empty and is never filled by data binding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnFootItCode"
        __ctrl.Value = ""

        Return __ctrl
    End Function

    ''' <summary>
    ''' Hidden field hdnFootAllowLessMRP; like the other two it renders with value="" until
    ''' something assigns it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnFootAllowLessMRP"
        __ctrl.Value = ""

        Return __ctrl
    End Function

    ''' <summary>
    ''' Text input txt_ItemCategory. Its class list includes clsDictList and jumpFocusToNext, which
    ''' client-side script can select on.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txt_ItemCategory"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", " clsDictList jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%")
        ' Txt_ItemCategory, txt_ItemAlias and txt_Item all use tabindex 7. Browsers tab through
        ' equal positive tabindex values in document order, so the order of these three in the
        ' markup decides the focus order.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "7")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Text input txt_ItemAlias has the same classes, width and tabindex as txt_ItemCategory, so it
    ''' moves through focus in the same way.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txt_ItemAlias"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsDictList jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "7")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Text input txt_Item adds the Mandatory class to the shared classes, takes a wider 98% width,
    ''' and turns off browser autocomplete, so only the page's own suggestions appear while typing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txt_Item"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Mandatory clsDictList jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 98%")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "7")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")

        Return __ctrl
    End Function

    ''' <summary>
    ''' Image button btnAddBatch. A click posts back and raises a command carrying CommandName
    ''' "AddBatch", which a handler uses to tell this button apart from the others.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me
        ' The stylesheet skin is applied before any property is set, so the explicit ImageUrl,
        ' CssClass, ToolTip and TabIndex below override whatever the skin supplies.
        __ctrl.ApplyStyleSheetSkin(Me)
        ' The relative ImageUrl resolves against the template control's directory, which is why
        ' TemplateControl is assigned first.
        __ctrl.ImageUrl = "../Indent/Img/AddBatch.png"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px;margin-top:2px;")
        __ctrl.CommandName = "AddBatch"
        __ctrl.CssClass = "NewButton"
        __ctrl.ID = "btnAddBatch"
        __ctrl.ToolTip = "Add Item"
        ' TabIndex is a Short on WebControl, hence the conversion. A value of 9 puts this button
        ' after the three text inputs at 7.
        __ctrl.TabIndex = CType(9, Short)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Image button btnAdd posts the command "AddRow". It shares tabindex 9 with btnAddBatch, so
    ''' document order decides which of the two receives focus first.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me
        ' As with btnAddBatch, the skin is applied first so the properties set afterwards take
        ' precedence.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ImageUrl = "../Img/OK.png"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px")
        __ctrl.CommandName = "AddRow"
        __ctrl.CssClass = "NewButton"
        __ctrl.ID = "btnAdd"
        __ctrl.ToolTip = "Add Item"
        __ctrl.TabIndex = CType(9, Short)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Image button btnClear posts the command "ClearTxt". With tabindex 10 it is the last stop
    ''' among these inputs and buttons.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ImageUrl = "../Img/Clear.png"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 1px;margin-top:2px;")
        __ctrl.CommandName = "ClearTxt"
        __ctrl.CssClass = "NewButton"
        __ctrl.ID = "btnClear"
        __ctrl.ToolTip = "Clear"
        ' Moving the clear button earlier in the focus order means giving it a value lower than 9,
        ' not reordering the markup.
        __ctrl.TabIndex = CType(10, Short)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Template body that emits only an opening CommonTable &lt;table&gt; tag. Later output from
    ''' the same repeater must close it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control78(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                                        <table border='0' cellspacing='0' class='CommonTable' cellpadding='4' style='margin-left: 0px; margin-top: 0px; width: 100%;'>" + vbCrLf + "                                                    "))
    End Sub

    ''' <summary>
    ''' The literal takes two static strings and one bound slot. Rendering alternates static 0,
    ''' bound 0, static 1, so with Slno = 3 the output is the &lt;tr&gt;&lt;td&gt; markup, then "3",
    ''' then the trailing newline and indent.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.TemplateControl = Me

        __ctrl.SetStaticString(0, vbCrLf + "                                                        <tr bgcolor=""#f0efef"">" + vbCrLf + "                                                            <td style=""width: 2%; text-align: left;"">" + vbCrLf + "                                                                ")
        __ctrl.SetStaticString(1, vbCrLf + "                                                                ")

        ' The bound slot is filled only when DataBinding fires. If DataBind is never called, the
        ' row renders with an empty serial number.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control80
        Return __ctrl
    End Function

    ''' <summary>
    ''' Me.Eval reads the data item currently being bound, which is the RepeaterItem's row here.
    ''' Called outside a DataBind pass it throws, and it also fails if the row has no Slno field.
    ''' </summary>
    Public Sub __DataBind__control80(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Convert.ToString turns a null or DBNull Slno into an empty string, so a missing value
        ' renders as an empty cell rather than raising an error.
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Me.Eval("Slno"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Hidden field hidSlno carries the same Slno as the visible literal, so the posted value
    ''' matches the number shown in the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidSlno"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control81
        Return __ctrl
    End Function

    ''' <summary>
    ''' This handler evaluates Slno separately from control80's handler. Both read the same row, so
    ''' the two can differ only if the data item changes between the two events.
    ''' </summary>
    Public Sub __DataBinding__control81(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Me.Eval("Slno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field hidItCode; its DataBinding handler copies the row's IT_CODE into Value so it
    ''' returns with the postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidItCode"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control82
        Return __ctrl
    End Function

    ''' <summary>
    ''' A row without an IT_CODE field makes Eval fail here, which stops the bind for the whole
    ''' repeater.
    ''' </summary>
    Public Sub __DataBinding__control82(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Me.Eval("IT_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field hidItcSlno; it is filled from the row's ITC_SLNO during binding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidItcSlno"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control83
        Return __ctrl
    End Function

    ''' <summary>
    ''' A null or DBNull ITC_SLNO gives an empty Value, so server code reading it back must handle
    ''' the empty string.
    ''' </summary>
    Public Sub __DataBinding__control83(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Me.Eval("ITC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field hidSuCode; it is filled from the row's SU_CODE during binding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidSuCode"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control84
        Return __ctrl
    End Function

    ''' <summary>
    ''' As with the other per-row fields, hidSuCode gets its value only during data binding, never
    ''' when the control is first built.
    ''' </summary>
    Public Sub __DataBinding__control84(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Me.Eval("SU_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field hidDocNo; it is filled from the row's ITC_DOCNO during binding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control85() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidDocNo"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control85
        Return __ctrl
    End Function

    ''' <summary>
    ''' The value is formatted with the current culture, and code that reads hidDocNo back receives
    ''' that string form.
    ''' </summary>
    Public Sub __DataBinding__control85(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.Value = System.Convert.ToString(Me.Eval("ITC_DOCNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field hidDocDate; it is filled from the row's ITD_DOCDT during binding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control86() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidDocDate"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control86
        Return __ctrl
    End Function

    Public Sub __DataBinding__control86(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' If ITD_DOCDT holds a date value, the culture of the request thread decides its text
        ' form. Code that parses hidDocDate must use the same culture, or day and month can swap
        ' or parsing can fail.
        __ctrl.Value = System.Convert.ToString(Me.Eval("ITD_DOCDT"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field hidDocType; it is filled from the row's ITC_DOCTYPE during binding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control87() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidDocType"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control87
        Return __ctrl
    End Function

    Public Sub __DataBinding__control87(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' As with the other fields, an ITC_DOCTYPE that is null or DBNull posts back as an empty
        ' string.
        __ctrl.Value = System.Convert.ToString(Me.Eval("ITC_DOCTYPE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden field hidStrip; it is filled from the row's ITN_STRIP during binding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control88() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidStrip"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control88
        Return __ctrl
    End Function

    Public Sub __DataBinding__control88(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' ITN_STRIP becomes a string with the current culture's formatting, so numeric parsing on
        ' postback should use the same culture.
        __ctrl.Value = System.Convert.ToString(Me.Eval("ITN_STRIP"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

#End Region

End Class
End Namespace
