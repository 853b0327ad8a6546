Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class indent_outletstockadjustment_aspx
        Inherits Global.Indent_OutletStockAdjustment

        ''' <summary>
        ''' Creates the batch repeater and stores it in the page field before its templates are
        ''' attached. The header and footer templates are built once per data bind and the item
        ''' template once per data row, each into its own container. No rows render until page code
        ''' calls DataBind on the repeater.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlrptBatchdetails() As Repeater
            Dim result As Repeater
            Dim ctrl As New Repeater()
            ' The field is set before the method returns, so page code can reach the repeater
            ' through rptBatchdetails as soon as the control tree is built.
            rptBatchdetails = ctrl
            ' CompiledTemplateBuilder only keeps the delegate here. The builder method runs later,
            ' when the repeater creates a header, item or footer, and receives that container
            ' control.
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control118))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control119))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control169))
            ctrl.ID = "rptBatchdetails"
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the Nill Batch button as a plain HTML input. This method wires no server event
        ''' handler, so clicking it does nothing on the server unless a handler is attached
        ''' somewhere else.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnNillBatch() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnNillBatch = ctrl
            ' Type "button" rather than "submit" means a click does not submit the form on its
            ' own.
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnNillBatch"
            ctrl.Value = "Nill Batch"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 2%; height: 30px;")
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the Add Batch button, which follows the same pattern as the Nill Batch button but
        ''' also sets a keyboard shortcut.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnAddBatchDetails() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnAddBatchDetails = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnAddBatchDetails"
            ctrl.Value = "Add Batch[Alt+B]"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 2%; height: 30px;")
            ' The caption text "[Alt+B]" only advertises the shortcut. This accesskey attribute is
            ' what makes the browser bind the B key to the button, so the two must be changed
            ' together.
            CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "B")
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Assembles the batch popup panel by adding children in render order. Static markup goes
        ''' in as literal text between the server controls: the hidden cess field, a title bar
        ''' holding the item-name field, heading div and close button, the details div, and a
        ''' scrolling area with the hidden batch fields, the batch repeater and the two batch
        ''' buttons. Reordering these calls reorders the output HTML.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldivBatchDetails() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divBatchDetails = ctrl
            ' The panel is tied to this page, so resource-based literals and relative paths inside
            ' it resolve against this page.
            ctrl.TemplateControl = Me
            ctrl.ID = "divBatchDetails"
            ' A hidden server control and all its children are not rendered to the client. They
            ' are still created and kept in the tree, so page code must set Visible to True to
            ' show the popup.
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height:100%;")
            Dim ctrlHdnCess As HtmlInputHidden
            Dim ctrlBtnAddBatchDetails As HtmlInputButton
            Dim ctrlHdnItemName As HtmlInputHidden
            Dim ctrlDivBatchHead As HtmlGenericControl
            Dim ctrlBtnBatchClose As ImageButton
            Dim ctrlDivDetails As HtmlGenericControl
            Dim ctrlHdnBatchId As HtmlInputHidden, ctrlHidBatchReq As HtmlInputHidden
            Dim ctrlRptBatchdetails As Repeater
            Dim ctrlBtnNillBatch As HtmlInputButton
            ' AddParsedSubObject adds a child in sequence, the same way parsed markup is added, so
            ' call order fixes the render order.
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            ctrlHdnCess = __BuildControlhdnCess()
            parser.AddParsedSubObject(ctrlHdnCess)
            ' Opens the h1 title bar. It stays open across the following hidden field, heading
            ' div, static text and close button until the literal added after the close button
            ' closes it.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <h1 class=""TitleDisplay"" style=""position: absolute; width: 98.3%; margin-top: 0%;"">" & vbCrLf & "                                    "))
            ctrlHdnItemName = __BuildControlhdnItemName()
            parser.AddParsedSubObject(ctrlHdnItemName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            ctrlDivBatchHead = __BuildControldivBatchHead()
            parser.AddParsedSubObject(ctrlDivBatchHead)
            ' Emits a block of static markup taken from the page's resources by offset and length
            ' rather than from an inline string.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33404, 477, True))
            ctrlBtnBatchClose = __BuildControlbtnBatchClose()
            parser.AddParsedSubObject(ctrlBtnBatchClose)
            ' Closes the title bar. Any literal added or removed between the h1 opening above and
            ' this line must keep the opening and closing tags balanced.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </div>" & vbCrLf & "                                </h1>" & vbCrLf & "                                "))
            ctrlDivDetails = __BuildControldivDetails()
            parser.AddParsedSubObject(ctrlDivDetails)
            ' divItemDetails is plain markup, not a server control, so it has no server field and
            ' its id reaches the client unchanged. It gives the batch fields, the repeater and the
            ' buttons a scrolling area that takes 74% of the popup height.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                <div id=""divItemDetails"" style=""height: 74%; width: 99%; overflow: auto; padding: 3px;"">" & vbCrLf & "                                    "))
            ctrlHdnBatchId = __BuildControlhdnBatchId()
            parser.AddParsedSubObject(ctrlHdnBatchId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            ctrlHidBatchReq = __BuildControlhidBatchReq()
            parser.AddParsedSubObject(ctrlHidBatchReq)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            ' The repeater sits inside the scrolling area, so long batch lists scroll there
            ' instead of stretching the popup.
            ctrlRptBatchdetails = __BuildControlrptBatchdetails()
            parser.AddParsedSubObject(ctrlRptBatchdetails)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33881, 267, True))
            ' The Nill and Add buttons follow the repeater and a second resource-based markup
            ' block, so they render below the batch rows.
            ctrlBtnNillBatch = __BuildControlbtnNillBatch()
            parser.AddParsedSubObject(ctrlBtnNillBatch)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            ctrlBtnAddBatchDetails = __BuildControlbtnAddBatchDetails()
            parser.AddParsedSubObject(ctrlBtnAddBatchDetails)
            ' Closes divItemDetails and ends the panel content.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </div>" & vbCrLf & "                            "))
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds the close button for the nill batch section. As an ImageButton it is a server
        ''' control that submits the form when clicked.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnNillBatchClose() As ImageButton
            Dim result As ImageButton
            Dim ctrl As New ImageButton()
            btnNillBatchClose = ctrl
            ' The style sheet skin is applied before the explicit properties, so the ID, ImageUrl
            ' and style set below take precedence over skin values.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnNillBatchClose"
            ' The relative path goes one folder up from the page's folder. Moving the page to
            ' another folder depth breaks the image unless this path changes too.
            ctrl.ImageUrl = "../Img/whiteclose.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border:none;")
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Creates hidden field Hidden1 with an empty starting value. On postback the value
        ''' submitted by the browser replaces this starting value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlHidden1() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Hidden1 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "Hidden1"
            ctrl.Value = ""
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds div3, a left-floated div with the fixed caption "Nill Batch Details" as its only
        ''' content.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldiv3() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            div3 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: left;")
            ctrl.ID = "div3"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        Nill Batch Details" & vbCrLf & "                                    "))
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Builds divNillDetails, a scrolling container that holds only whitespace when built, so
        ''' anything it shows comes from outside this method.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldivNillDetails() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divNillDetails = ctrl
            ctrl.ID = "divNillDetails"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; overflow: auto; margin-top: 2.5%; padding: 3px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Template builder method that matches BuildTemplateMethod. Each time the template is
        ''' instantiated it adds a single resource-based markup block to the container it receives.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control240(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34148, 3129, True))
        End Sub

        ''' <summary>
        ''' DataBoundLiteralControl(2, 1) holds two static strings and one data-bound slot, and
        ''' renders them interleaved as static 0, bound 0, static 1. Static 0 opens a grey table row
        ''' and its first cell, bound 0 carries the serial number, and static 1 is trailing
        ''' whitespace.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control242() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                                " & vbCrLf & "                                                    <tr bgcolor=""#f0efef"">" & vbCrLf & "                                                        <td style=""width: 2%; text-align: left;"">" & vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                            ")
            ' The bound slot is empty until the DataBinding event fires, which happens when the
            ' repeater item binds to its row.
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control242
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' BindingContainer must be a RepeaterItem, so this control only works inside the
        ''' repeater's item template; anywhere else the cast throws. DataBinder.Eval reads SLNO from
        ''' the row object by reflection. Convert.ToString turns a null or DBNull value into an
        ''' empty string, so a missing serial renders as an empty cell.
        ''' </summary>
        Public Sub __DataBind__control242(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(DataBinder.Eval(container, "DataItem.SLNO"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Every row reuses the ID hidSlno. The RepeaterItem is a naming container, so each row's
        ''' copy gets a distinct client name and can be found with FindControl("hidSlno") on that
        ''' item.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control243() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSlno"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control243
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Stores SLNO a second time in a hidden input. The literal above only displays the serial
        ''' number, while this field sends it back to the server with the form on postback.
        ''' </summary>
        Public Sub __DataBinding__control243(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control244() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidItCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control244
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Copies the row's IT_CODE into the row's hidden field hidItCode, following the same Eval
        ''' and Convert.ToString steps as the serial number.
        ''' </summary>
        Public Sub __DataBinding__control244(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.IT_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control245() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidItcSlno"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control245
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' ITC_SLNO goes into hidItcSlno. A DBNull value becomes an empty string, so server code
        ''' reading the field back must accept empty text.
        ''' </summary>
        Public Sub __DataBinding__control245(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ITC_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control246() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSuCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control246
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Fills hidSuCode from SU_CODE when the item binds.
        ''' </summary>
        Public Sub __DataBinding__control246(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.SU_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control247() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidDocNo"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control247
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Fills hidDocNo from ITC_DOCNO when the item binds.
        ''' </summary>
        Public Sub __DataBinding__control247(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ITC_DOCNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control248() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidDocDate"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control248
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' The date column is converted with CurrentCulture. If the value is a DateTime, the text
        ''' format follows the server's current culture, so code parsing this field after postback
        ''' must use the same culture. For example, day and month order differs between cultures.
        ''' </summary>
        Public Sub __DataBinding__control248(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ITD_DOCDT"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control249() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidDocType"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control249
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Fills hidDocType from ITC_DOCTYPE when the item binds.
        ''' </summary>
        Public Sub __DataBinding__control249(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ITC_DOCTYPE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control250() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidStrip"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control250
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' ITN_STRIP is also formatted with CurrentCulture. For a numeric value the decimal
        ''' separator follows the server culture, so a period in one culture may be a comma in
        ''' another.
        ''' </summary>
        Public Sub __DataBinding__control250(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ITN_STRIP"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control251() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPack"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control251
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Fills hidPack from ITN_PACK using the same culture-dependent conversion as the strip
        ''' value.
        ''' </summary>
        Public Sub __DataBinding__control251(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ITN_PACK"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control252() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidTxCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control252
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Fills hidTxCode from TX_CODE when the item binds.
        ''' </summary>
        Public Sub __DataBinding__control252(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.TX_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control253() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidStCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control253
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Fills hidStCode from ST_CODE when the item binds.
        ''' </summary>
        Public Sub __DataBinding__control253(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ST_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control254() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidMrpType"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control254
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Fills hidMrpType from ITC_MRPTYPE when the item binds.
        ''' </summary>
        Public Sub __DataBinding__control254(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ITC_MRPTYPE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control255() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPurType"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control255
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Fills hidPurType from ITC_PURTYPE when the item binds.
        ''' </summary>
        Public Sub __DataBinding__control255(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.ITC_PURTYPE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control256() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidOrgMRP"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control256
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' A DBNull original MRP gives an empty string. Otherwise the value goes through CDbl and
        ''' FormatNumber, with the number of decimals read from hidRateRound and digit grouping
        ''' turned off by the final TriState.False. For example, 1234.5678 with hidRateRound "2"
        ''' gives "1234.57", with no thousands separator. hidRateRound must already hold integer
        ''' text when the repeater binds, because CInt throws on empty or non-numeric text.
        ''' </summary>
        Public Sub __DataBinding__control256(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(IsDBNull(DataBinder.Eval(container, "DataItem.ITN_ORIGINALMRP")), "", FormatNumber(CDbl(DataBinder.Eval(container, "DataItem.ITN_ORIGINALMRP")), CInt(hidRateRound.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control257() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSaved"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control257
            result = ctrl
            Return result
        End Function

        ''' <summary>
        ''' Copies the row's SAVED value into hidSaved, so each row carries that flag back to the
        ''' server on postback.
        ''' </summary>
        Public Sub __DataBinding__control257(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.SAVED"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds hidden field hidRemoved with the same per-row naming as the other hidden fields.
        ''' Its value is set by the __DataBinding__control258 handler when the item binds.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control258() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidRemoved"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control258
            result = ctrl
            Return result
        End Function

    End Class
End Namespace
