Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class indent_outletstockadjustment_aspx
    Inherits Global.Indent_OutletStockAdjustment

    ''' <summary>
    ''' Builds part of the page's server control tree. It covers the item and footer templates of a
    ''' repeater, the popup panel that holds that repeater, the content template of an update panel,
    ''' the bottom button toolbar, and the date-range controls of a history header. Each leaf
    ''' builder creates one control, stores it in the matching page field, sets its attributes and
    ''' returns it. Each container builder adds its children through
    ''' IParserAccessor.AddParsedSubObject, between literal markup strings, and the order of those
    ''' calls is the order of the rendered HTML. Template builders are only handed to
    ''' CompiledTemplateBuilder delegates, so they run later, when the repeater or update panel
    ''' instantiates its templates.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control241(ByVal container As Control)
        ' The data-bound literal is added before anything else, so the text it renders precedes
        ' every input of the row.
        Dim dataLiteral As DataBoundLiteralControl = __BuildControl__control242()
        ' The Dim order does not match the add order: hidden243 is declared in the middle of this
        ' list but added first below. Only the AddParsedSubObject sequence decides where each
        ' control renders.
        Dim hidden251, hidden252, hidden253, hidden254, hidden255, hidden256, hidden257, hidden258, hidden259, hidden260, hidden243, hidden261, hidden262, hidden263 As HtmlInputHidden
        Dim text264, text265, text266, text267, text268, text269, text270 As HtmlInputText
        Dim hidden244 As HtmlInputHidden
        Dim text271 As HtmlInputText
        Dim dropDown272 As DropDownList
        Dim text275, text276, text277 As HtmlInputText
        Dim textArea278 As HtmlTextArea
        Dim hidden245, hidden246, hidden247, hidden248, hidden249, hidden250 As HtmlInputHidden
        ' The container is a fresh item container each time the repeater instantiates this
        ' template, so every control built here exists once per bound item. For a plain Control,
        ' AddParsedSubObject appends the child to its Controls collection.
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(dataLiteral)
        ' Hidden inputs 243 through 263 are added in numeric order, separated only by whitespace
        ' literals with no cell boundary between them, so they all share one table cell.
        hidden243 = __BuildControl__control243()
        parser.AddParsedSubObject(hidden243)
        ' This literal holds only a newline and indentation. It keeps the emitted markup readable
        ' and carries no tags.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden244 = __BuildControl__control244()
        parser.AddParsedSubObject(hidden244)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden245 = __BuildControl__control245()
        parser.AddParsedSubObject(hidden245)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden246 = __BuildControl__control246()
        parser.AddParsedSubObject(hidden246)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden247 = __BuildControl__control247()
        parser.AddParsedSubObject(hidden247)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden248 = __BuildControl__control248()
        parser.AddParsedSubObject(hidden248)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden249 = __BuildControl__control249()
        parser.AddParsedSubObject(hidden249)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden250 = __BuildControl__control250()
        parser.AddParsedSubObject(hidden250)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden251 = __BuildControl__control251()
        parser.AddParsedSubObject(hidden251)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden252 = __BuildControl__control252()
        parser.AddParsedSubObject(hidden252)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden253 = __BuildControl__control253()
        parser.AddParsedSubObject(hidden253)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden254 = __BuildControl__control254()
        parser.AddParsedSubObject(hidden254)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden255 = __BuildControl__control255()
        parser.AddParsedSubObject(hidden255)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden256 = __BuildControl__control256()
        parser.AddParsedSubObject(hidden256)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden257 = __BuildControl__control257()
        parser.AddParsedSubObject(hidden257)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden258 = __BuildControl__control258()
        parser.AddParsedSubObject(hidden258)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden259 = __BuildControl__control259()
        parser.AddParsedSubObject(hidden259)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden260 = __BuildControl__control260()
        parser.AddParsedSubObject(hidden260)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden261 = __BuildControl__control261()
        parser.AddParsedSubObject(hidden261)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden262 = __BuildControl__control262()
        parser.AddParsedSubObject(hidden262)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        hidden263 = __BuildControl__control263()
        parser.AddParsedSubObject(hidden263)
        ' This is the first literal that closes a cell: it ends the cell holding all the hidden
        ' inputs and opens a left-aligned 7% cell. Each following literal likewise closes the
        ' previous cell and opens the next, so every visible input from text264 onward sits alone
        ' in one of 13 further cells.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                            "))
        text264 = __BuildControl__control264()
        parser.AddParsedSubObject(text264)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                            "))
        text265 = __BuildControl__control265()
        parser.AddParsedSubObject(text265)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                            "))
        text266 = __BuildControl__control266()
        parser.AddParsedSubObject(text266)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                            "))
        text267 = __BuildControl__control267()
        parser.AddParsedSubObject(text267)
        ' Alignment changes from left to right at this point. The width and alignment of a column
        ' live in the literal just before its control, so restyling a column means editing the
        ' preceding string, not the following one.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""text-align: right; width: 5%;"">" & vbCrLf & "                                                            "))
        text268 = __BuildControl__control268()
        parser.AddParsedSubObject(text268)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""text-align: right; width: 5%;"">" & vbCrLf & "                                                            "))
        text269 = __BuildControl__control269()
        parser.AddParsedSubObject(text269)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""text-align: right; width: 7%;"">" & vbCrLf & "                                                            "))
        text270 = __BuildControl__control270()
        parser.AddParsedSubObject(text270)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""text-align: right; width: 7%;"">" & vbCrLf & "                                                            "))
        text271 = __BuildControl__control271()
        parser.AddParsedSubObject(text271)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 5%; text-align: left;"">" & vbCrLf & "                                                            "))
        ' Unlike the HTML inputs around it, this is a DropDownList web control, placed in its own
        ' 5% left-aligned cell.
        dropDown272 = __BuildControl__control272()
        parser.AddParsedSubObject(dropDown272)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 7%; text-align: right;"">" & vbCrLf & "                                                            "))
        text275 = __BuildControl__control275()
        parser.AddParsedSubObject(text275)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 7%; text-align: right;"">" & vbCrLf & "                                                            "))
        text276 = __BuildControl__control276()
        parser.AddParsedSubObject(text276)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                            "))
        text277 = __BuildControl__control277()
        parser.AddParsedSubObject(text277)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        <td style=""width: 10%; text-align: left;"">" & vbCrLf & "                                                            "))
        ' The text area is the last control of the row and gets the widest cell, 10%.
        textArea278 = __BuildControl__control278()
        parser.AddParsedSubObject(textArea278)
        ' This literal closes the final cell and the </tr>, so each repeater item finishes its own
        ' table row. Adding a cell means inserting a control together with a matching "</td><td>"
        ' literal before this line.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </td>" & vbCrLf & "                                                        " & vbCrLf & "                                                    </tr>" & vbCrLf & "                                            "))
    End Sub

    ''' <summary>
    ''' Returns a single empty cell with ColSpan 16, so the one footer cell stretches across that
    ''' many columns instead of occupying just the first one.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control282() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        cell.ColSpan = 16
        Return cell
    End Function

    ''' <summary>
    ''' Adds exactly one cell to the collection it is given, so the footer row it fills has a single
    ''' cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control281(ByVal cells As HtmlTableCellCollection)
        Dim cell As HtmlTableCell = __BuildControl__control282()
        cells.Add(cell)
    End Sub

    ''' <summary>
    ''' The row is not assigned to any page field, unlike most builders here. It is reachable only
    ''' through the footer's controls. The footer is instantiated inside a RepeaterItem, which is a
    ''' naming container, so the rendered client id of "lstrow" carries the repeater item's prefix
    ''' rather than the bare ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control280() As HtmlTableRow
        ' Setting TemplateControl ties the row to this page for resolving relative URLs and
        ' template-relative paths.
        Dim row As New HtmlTableRow()
        row.TemplateControl = Me
        row.ID = "lstrow"
        row.BgColor = "#f0efef"
        ' The row's Cells collection is filled before the row is returned, so the caller receives
        ' a complete one-cell row.
        __BuildControl__control281(row.Cells)
        Return row
    End Function

    ''' <summary>
    ''' Footer template: the shaded row is added first, and then a literal writes the closing
    ''' &lt;/tbody&gt; &lt;/table&gt;. Moving the row after that literal would render it outside the
    ''' table.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control279(ByVal container As Control)
        Dim row As HtmlTableRow
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        row = __BuildControl__control280()
        parser.AddParsedSubObject(row)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </tbody> </table>" & vbCrLf & "                                            "))
    End Sub

    ''' <summary>
    ''' The field is assigned before the templates are set, so page code sees the same instance that
    ''' is added to the popup. The three templates are only delegates here: on data binding the
    ''' header runs once, the item template runs once per data item, and the footer runs once. With
    ''' an empty data source the header and the "lstrow" footer still render, but no item rows do.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrptNillBatchdetails() As Repeater
        Dim repeater As New Repeater()
        rptNillBatchdetails = repeater
        repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control240))
        ' No AlternatingItemTemplate is set, so every bound item is built by the same item
        ' template above.
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control241))
        repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control279))
        repeater.ID = "rptNillBatchdetails"
        Return repeater
    End Function

    ''' <summary>
    ''' The type attribute is "button", so a click does not submit the form. No server-side click
    ''' handler is wired in this builder.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnAddNillBatchDetails() As HtmlInputButton
        Dim button As New HtmlInputButton()
        btnAddNillBatchDetails = button
        CType(button, IAttributeAccessor).SetAttribute("type", "button")
        button.ID = "btnAddNillBatchDetails"
        button.Value = "Add Nill Batch"
        CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(button, IAttributeAccessor).SetAttribute("style", "margin-right: 2%;")
        Return button
    End Function

    ''' <summary>
    ''' Visible is False, so the server does not render this div or anything inside it until page
    ''' code sets Visible to True. Its children are still built and added to the tree.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivNillBatchDetails() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        divNillBatchDetails = div
        div.TemplateControl = Me
        div.ID = "divNillBatchDetails"
        div.Visible = False
        CType(div, IAttributeAccessor).SetAttribute("class", "LGShadow LGBorder")
        ' The inline style makes the div an absolutely positioned overlay. Its fixed 420px height
        ' and overflow auto keep a long list scrolling inside the panel instead of stretching the
        ' page.
        CType(div, IAttributeAccessor).SetAttribute("style", "width: 97%; overflow: auto; height: 420px; min-height: 20%; max-height: none; position: absolute; top: 16%; margin-left: 1.5%; border: solid 1px; border-color: #B18D5F; box-shadow: rgba(146, 146, 146, 0.34) 3px 4px 6px 7px;")
        Dim closeImage As ImageButton
        Dim hidden As HtmlInputHidden
        Dim titleDiv, detailsDiv As HtmlGenericControl
        Dim repeater As Repeater
        Dim addButton As HtmlInputButton
        Dim parser As IParserAccessor = div
        ' The close image sits in a plain literal div absolutely positioned at the top right, with
        ' z-index 35 so it stays above the title bar that follows.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <div id=""Div2"" style=""position: absolute; top: .4em !important; right: 4px !important; background-color: rgb(211, 71, 27); z-index: 35;"">" & vbCrLf & "                                    "))
        closeImage = __BuildControlbtnNillBatchClose()
        parser.AddParsedSubObject(closeImage)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </div>" & vbCrLf & "                                <h1 class=""TitleDisplay"" style=""position: absolute; width: 98.2%; margin-top: 0%;"">" & vbCrLf & "                                    "))
        ' The hidden input, the title div and the details div are all added between the <h1>
        ' opened in the previous literal and the closing markup that follows, so they render
        ' inside the heading.
        hidden = __BuildControlHidden1()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        titleDiv = __BuildControldiv3()
        parser.AddParsedSubObject(titleDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        detailsDiv = __BuildControldivNillDetails()
        parser.AddParsedSubObject(detailsDiv)
        ' This literal opens a 260px scrolling div that is closed only at the end of the method.
        ' Because of that, both the repeater and the add button scroll together inside it.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div style=""height:260px; width: 100%; overflow :auto; padding: 3px;"">" & vbCrLf & "                                        "))
        repeater = __BuildControlrptNillBatchdetails()
        parser.AddParsedSubObject(repeater)
        ' The markup between the repeater and the add button comes from the page's stored resource
        ' through CreateResourceBasedLiteralControl rather than from an inline string.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37277, 279, True))
        addButton = __BuildControlbtnAddNillBatchDetails()
        parser.AddParsedSubObject(addButton)
        ' This closes the inner scrolling div. The outer popup div itself is the returned control,
        ' so its closing tag comes from the control's rendering.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </div>" & vbCrLf & "                            "))
        Return div
    End Function

    ''' <summary>
    ''' Content template of the update panel. It adds the hidden item-detail inputs first, then the
    ''' item repeater, the batch popup, the Nill batch popup and an error-message placeholder.
    ''' Everything added here sits inside the update panel's rendered region.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal container As Control)
        Dim tempItemCode, tempStrip, tempPack, tempTaxSalPer, itCode, qtyRound, rateRound As HtmlInputHidden
        Dim adjustItems As Repeater
        Dim batchDetails, nillBatchDetails As HtmlGenericControl
        Dim tempBreakableQty, tempBreakable, tempTaxCode, tempTaxDesc, tempMRP, tempPRate, tempMRPType, tempPurType As HtmlInputHidden
        ' The container is the update panel's template container, so these controls are built once
        ' per panel instantiation, not once per data item.
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        tempItemCode = __BuildControlhdnTempItemCode()
        parser.AddParsedSubObject(tempItemCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        tempBreakableQty = __BuildControlhdnTempBreakableQty()
        parser.AddParsedSubObject(tempBreakableQty)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        tempBreakable = __BuildControlhdnTempBreakable()
        parser.AddParsedSubObject(tempBreakable)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        tempTaxCode = __BuildControlhdnTempTaxCode()
        parser.AddParsedSubObject(tempTaxCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        tempTaxDesc = __BuildControlhdnTempTaxDesc()
        parser.AddParsedSubObject(tempTaxDesc)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        tempMRP = __BuildControlhdnTempMRP()
        parser.AddParsedSubObject(tempMRP)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        tempPRate = __BuildControlhdnTempPRate()
        parser.AddParsedSubObject(tempPRate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        tempMRPType = __BuildControlhdnTempMRPType()
        parser.AddParsedSubObject(tempMRPType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        tempPurType = __BuildControlhdnTempPurType()
        parser.AddParsedSubObject(tempPurType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        tempStrip = __BuildControlhdnTempStrip()
        parser.AddParsedSubObject(tempStrip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        tempPack = __BuildControlhdnTempPack()
        parser.AddParsedSubObject(tempPack)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        tempTaxSalPer = __BuildControlhdnTempTaxSalPer()
        parser.AddParsedSubObject(tempTaxSalPer)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        itCode = __BuildControlhdnItCode()
        parser.AddParsedSubObject(itCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        qtyRound = __BuildControlhidQtyRound()
        parser.AddParsedSubObject(qtyRound)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        rateRound = __BuildControlhidRateRound()
        parser.AddParsedSubObject(rateRound)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        ' The item repeater follows all the hidden inputs, so in the markup those inputs precede
        ' every adjustment row.
        adjustItems = __BuildControlRptrAdjustItem()
        parser.AddParsedSubObject(adjustItems)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        batchDetails = __BuildControldivBatchDetails()
        parser.AddParsedSubObject(batchDetails)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        ' The Nill batch popup is added right after the batch details popup, so both are siblings
        ' inside the update panel content.
        nillBatchDetails = __BuildControldivNillBatchDetails()
        parser.AddParsedSubObject(nillBatchDetails)
        ' divErrorMessage exists only as literal text. No server field or FindControl target
        ' exists for it, and it can be reached only by its id in the rendered page.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div id=""divErrorMessage"" style="""">" & vbCrLf & "                            </div>" & vbCrLf & "                        "))
    End Sub

    ''' <summary>
    ''' The panel's ContentTemplate points at the template builder above. The panel instantiates
    ''' that template itself, so its contents belong to the panel's own container.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim panel As New UpdatePanel()
        UpdatePanel1 = panel
        panel.TemplateControl = Me
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control12))
        panel.ID = "UpdatePanel1"
        Return panel
    End Function

    ''' <summary>
    ''' A plain HTML button of type "button": clicking it does not post the form, and this builder
    ''' wires no server event.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnHistory() As HtmlInputButton
        Dim button As New HtmlInputButton()
        btnHistory = button
        CType(button, IAttributeAccessor).SetAttribute("type", "button")
        CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        button.ID = "btnHistory"
        button.Value = "History"
        CType(button, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 100px;")
        Return button
    End Function

    ''' <summary>
    ''' The caption "Save[Alt+S]" and the accesskey "s" are set separately. Changing the shortcut
    ''' means changing both strings, or the caption will describe the wrong key.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtSave() As HtmlInputButton
        Dim button As New HtmlInputButton()
        btSave = button
        CType(button, IAttributeAccessor).SetAttribute("type", "button")
        CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        button.ID = "btSave"
        button.Value = "Save[Alt+S]"
        CType(button, IAttributeAccessor).SetAttribute("accesskey", "s")
        CType(button, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 100px;")
        Return button
    End Function

    ''' <summary>
    ''' The padded value " Reset " only affects the caption text, because the inline style fixes the
    ''' width at 100px.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReset() As HtmlInputButton
        Dim button As New HtmlInputButton()
        btnReset = button
        CType(button, IAttributeAccessor).SetAttribute("type", "button")
        CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        button.ID = "btnReset"
        button.Value = " Reset "
        CType(button, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 100px;")
        Return button
    End Function

    ''' <summary>
    ''' As with Save, the "Close[Alt+O]" caption and the accesskey "O" must be kept in agreement by
    ''' hand.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCloseButton() As HtmlInputButton
        Dim button As New HtmlInputButton()
        CloseButton = button
        button.Name = "CloseButton"
        CType(button, IAttributeAccessor).SetAttribute("type", "button")
        CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        button.ID = "CloseButton"
        button.Value = "Close[Alt+O]"
        CType(button, IAttributeAccessor).SetAttribute("accesskey", "O")
        CType(button, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 100px;")
        Return button
    End Function

    ''' <summary>
    ''' Unlike the HTML buttons beside it, this is a web Button, which posts the form when clicked.
    ''' Because "display: none" hides it only on the client, it is still rendered and can be
    ''' triggered by script, whereas Visible False would keep it out of the markup entirely.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlMsgButton() As Button
        Dim button As New Button()
        MsgButton = button
        ' The theme skin is applied before ID, Text and the attributes are set, so the explicit
        ' values below take precedence over anything the skin supplies.
        button.ApplyStyleSheetSkin(Me)
        button.ID = "MsgButton"
        button.Text = ""
        CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        ' The attribute key is written "Style" with a capital S. HTML attribute names are
        ' case-insensitive, so the browser treats it as the normal style attribute.
        CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 5px;" & vbCrLf & "                        height: 37px; width: 100px; top: 0px; left: 0px; display: none")
        Return button
    End Function

    ''' <summary>
    ''' A hidden input whose value is posted back with the form and reloaded into its Value property
    ''' on the next request. This lets a value survive a round trip without being shown.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnSerial() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hdnSerial = hidden
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnSerial"
        Return hidden
    End Function

    ''' <summary>
    ''' Footer toolbar fixed to the bottom of the viewport. With text-align right, the children
    ''' render right-aligned in the order History, Save, Reset, Close, the hidden message button and
    ''' the serial field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldivFooterTools() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        divFooterTools = div
        div.TemplateControl = Me
        div.ID = "divFooterTools"
        CType(div, IAttributeAccessor).SetAttribute("class", "LGBorder LGShadow")
        ' box-sizing border-box keeps the 10px padding inside the 48px height and 100% width, so
        ' the bar does not overflow the viewport horizontally.
        CType(div, IAttributeAccessor).SetAttribute("style", "position: fixed; bottom: -4px; background-color: #f1f1f1; width: 100%; height: 48px; padding: 10px; text-align: right; box-sizing: border-box;")
        Dim historyButton, saveButton, resetButton, closeBtn As HtmlInputButton
        Dim messageButton As Button
        Dim serial As HtmlInputHidden
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        historyButton = __BuildControlbtnHistory()
        parser.AddParsedSubObject(historyButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        saveButton = __BuildControlbtSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        resetButton = __BuildControlbtnReset()
        parser.AddParsedSubObject(resetButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        closeBtn = __BuildControlCloseButton()
        parser.AddParsedSubObject(closeBtn)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                    "))
        messageButton = __BuildControlMsgButton()
        parser.AddParsedSubObject(messageButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        serial = __BuildControlhdnSerial()
        parser.AddParsedSubObject(serial)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Return div
    End Function

    ''' <summary>
    ''' An ImageButton renders as an image-type input and posts the form when clicked. The skin is
    ''' applied first so the explicit style and ImageUrl below override it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnAdjHistory() As ImageButton
        Dim button As New ImageButton()
        btnAdjHistory = button
        button.ApplyStyleSheetSkin(Me)
        CType(button, IAttributeAccessor).SetAttribute("Style", "border:none;")
        button.ID = "btnAdjHistory"
        ' The relative ImageUrl is resolved against the page's directory when the control renders,
        ' so moving the page to another folder changes which file it points to.
        button.ImageUrl = "../Img/whiteclose.png"
        Return button
    End Function

    ''' <summary>
    ''' A left-floated div holding the static heading text "Adjustment History". It has no other
    ''' children.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldiv1() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        div1 = div
        CType(div, IAttributeAccessor).SetAttribute("style", "float: left;")
        div.ID = "div1"
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Adjustment History"))
        Return div
    End Function

    ''' <summary>
    ''' A label span holding the static text "From :". Its padding-right of 25px spaces it from the
    ''' date box that follows.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan1() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Span1 = span
        span.ID = "Span1"
        CType(span, IAttributeAccessor).SetAttribute("class", "UserName")
        CType(span, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px;" & vbCrLf & "                                        padding-right: 25px;")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl("From :"))
        Return span
    End Function

    ''' <summary>
    ''' The empty "readonly" attribute still marks the box read-only in HTML, so the user cannot
    ''' type a date and the value comes from the NewCal picker in ddmmyyyy form. Read-only inputs
    ''' are still posted with the form. NewCal is given the literal id 'txtFrmDate', so this depends
    ''' on the rendered client id staying equal to the ID, which a naming container around it would
    ''' change.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFrmDate() As HtmlInputText
        Dim text As New HtmlInputText()
        txtFrmDate = text
        CType(text, IAttributeAccessor).SetAttribute("type", "text")
        CType(text, IAttributeAccessor).SetAttribute("onclick", "NewCal('txtFrmDate', 'ddmmyyyy');")
        CType(text, IAttributeAccessor).SetAttribute("readonly", "")
        CType(text, IAttributeAccessor).SetAttribute("style", "width: 85px;")
        text.ID = "txtFrmDate"
        Return text
    End Function

    ''' <summary>
    ''' A label span for the end of the range, styled the same as Span1 so the two labels line up.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan2() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Span2 = span
        span.ID = "Span2"
        CType(span, IAttributeAccessor).SetAttribute("class", "UserName")
        CType(span, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px;" & vbCrLf & "                                        padding-right: 25px;")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl("To :"))
        Return span
    End Function

    ''' <summary>
    ''' This mirrors txtFrmDate, with the same read-only attribute, the same picker and the same
    ''' ddmmyyyy format, so both ends of the range arrive in one format. Its literal id 'txtToDate'
    ''' in the onclick script must also match the rendered client id.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtToDate() As HtmlInputText
        Dim text As New HtmlInputText()
        txtToDate = text
        CType(text, IAttributeAccessor).SetAttribute("type", "text")
        CType(text, IAttributeAccessor).SetAttribute("onclick", "NewCal('txtToDate', 'ddmmyyyy');")
        CType(text, IAttributeAccessor).SetAttribute("readonly", "")
        CType(text, IAttributeAccessor).SetAttribute("style", "width: 85px;")
        text.ID = "txtToDate"
        Return text
    End Function
End Class
End Namespace
