' Builds the footer entry row of an HTML table on the outlet stock adjustment page as a tree of
' server controls. Each cell builder creates a td, places one or two input controls between
' whitespace literals, and returns it. __BuildControl__control171 calls the cell builders in a
' fixed left-to-right order and appends each result to a row's cell collection.
' __BuildControl__control170 creates that row, and __BuildControl__control169 puts it into a
' container followed by literal text that closes the table body and table. No builder keeps state
' in fields: each call creates fresh controls, and the only object they share is the page instance
' Me, used as skin source and template control.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class indent_outletstockadjustment_aspx
        Inherits Global.Indent_OutletStockAdjustment

        ''' <summary>
        ''' DebuggerNonUserCode makes the debugger step over this and each other builder here. This
        ''' builds a 7%-wide cell around the control returned by __BuildControl__control202, and
        ''' unlike its right-aligned siblings it sets no text-align.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control201() As HtmlTableCell
            ' Passing "td" makes the cell render as a data cell rather than a th header cell.
            Dim cell As New HtmlTableCell("td")
            ' Style goes in as raw attribute text through IAttributeAccessor, so it is written to
            ' the td exactly as given, with no parsing into a style collection.
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 7%;")
            Dim parser As IParserAccessor = cell
            ' The whitespace literals are child controls too, so the input sits at Controls(1) of
            ' the cell, between literals at indices 0 and 2. Any code that finds the input by
            ' index must allow for them.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim input As HtmlInputText = __BuildControl__control202()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Builds the quantity box txtFootQty, which the browser shows as read-only.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control204() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            ' An empty value still renders the readonly attribute, and HTML treats its mere
            ' presence as read-only, so the user cannot type into this box.
            CType(input, IAttributeAccessor).SetAttribute("readonly", "")
            ' The browser accepts the key only if this handler returns true, and a false return
            ' cancels it. The decimal-count argument is read through jQuery from the element with
            ' id hdnQtyDecimal at each keypress, so a change to that field applies to the next key
            ' without a re-render.
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return validateFloatKeyPress(this,event,$('#hdnQtyDecimal').val())")
            CType(input, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 84%;")
            input.ID = "txtFootQty"
            Return input
        End Function

        ''' <summary>
        ''' Same cell shape as __BuildControl__control201, but right-aligned and wrapping
        ''' txtFootQty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control203() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim input As HtmlInputText = __BuildControl__control204()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Copy of the txtFootQty builder that differs only in its ID, txtFootLQty. A change to the
        ''' key handler or style of one is not carried to the other.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control206() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            CType(input, IAttributeAccessor).SetAttribute("readonly", "")
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return validateFloatKeyPress(this,event,$('#hdnQtyDecimal').val())")
            CType(input, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 84%;")
            input.ID = "txtFootLQty"
            Return input
        End Function

        ''' <summary>
        ''' Right-aligned 7% cell wrapping txtFootLQty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control205() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim input As HtmlInputText = __BuildControl__control206()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Value is what posts back and Text is what the user sees, so server code that compares
        ''' the selection must test "N", not "No".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control209() As ListItem
            Dim item As New ListItem()
            item.Value = "N"
            item.Text = "No"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control210() As ListItem
            Dim item As New ListItem()
            item.Value = "B"
            item.Text = "Box"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control211() As ListItem
            Dim item As New ListItem()
            item.Value = "P"
            item.Text = "Pack"
            Return item
        End Function

        ''' <summary>
        ''' Builds the cmbPurType select with three options in the order No, Box, Pack.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control208() As HtmlSelect
            Dim selectControl As New HtmlSelect()
            selectControl.ID = "cmbPurType"
            ' The Mandatory class is only a CSS and script marker; no server-side validator is
            ' attached here.
            CType(selectControl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(selectControl, IAttributeAccessor).SetAttribute("style", "width: 5em;")
            Dim noItem As ListItem = __BuildControl__control209()
            Dim boxItem, packItem As ListItem
            Dim parser As IParserAccessor = selectControl
            ' HtmlSelect's AddParsedSubObject takes ListItem children and appends them to Items,
            ' so the call order fixes option order: N at index 0, B at 1, P at 2. With nothing
            ' marked selected, the browser shows the first option, so N is the starting choice.
            parser.AddParsedSubObject(noItem)
            boxItem = __BuildControl__control210()
            parser.AddParsedSubObject(boxItem)
            packItem = __BuildControl__control211()
            parser.AddParsedSubObject(packItem)
            Return selectControl
        End Function

        ''' <summary>
        ''' This cell gets no style attribute, so unlike its neighbours its width comes only from
        ''' table layout.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control207() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim selectControl As HtmlSelect = __BuildControl__control208()
            parser.AddParsedSubObject(selectControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Builds the editable rate box txtFootRate, pre-filled with .000.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control213() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            ' ".000" is what renders on first load. On postback HtmlInputText takes the posted
            ' text instead, so the default appears again only if the browser sends it back.
            input.Value = ".000"
            ' Key filtering is left to the client function numOnly, and its return value decides
            ' whether each key is accepted.
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event);")
            CType(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
            ' float: right with a 5px left margin keeps the box against the right edge of its
            ' right-aligned 7% cell.
            CType(input, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 84%; margin-left: 5px; float: right;")
            input.ID = "txtFootRate"
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control212() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim input As HtmlInputText = __BuildControl__control213()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' These are separate instances from the cmbPurType options. Because Selected is a property
        ''' of the item, selecting a value in one list does not mark items of the other.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control216() As ListItem
            Dim item As New ListItem()
            item.Value = "N"
            item.Text = "No"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control217() As ListItem
            Dim item As New ListItem()
            item.Value = "B"
            item.Text = "Box"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control218() As ListItem
            Dim item As New ListItem()
            item.Value = "P"
            item.Text = "Pack"
            Return item
        End Function

        ''' <summary>
        ''' Builds cmbMrpType with the same three options and codes as cmbPurType, in the same
        ''' order, so N is again at index 0.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control215() As HtmlSelect
            Dim selectControl As New HtmlSelect()
            selectControl.ID = "cmbMrpType"
            CType(selectControl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(selectControl, IAttributeAccessor).SetAttribute("style", "width: 5em;")
            Dim noItem As ListItem = __BuildControl__control216()
            Dim boxItem, packItem As ListItem
            Dim parser As IParserAccessor = selectControl
            parser.AddParsedSubObject(noItem)
            boxItem = __BuildControl__control217()
            parser.AddParsedSubObject(boxItem)
            packItem = __BuildControl__control218()
            parser.AddParsedSubObject(packItem)
            Return selectControl
        End Function

        ''' <summary>
        ''' Like the cmbPurType cell, this one has no style, so its width is left to table layout.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control214() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim selectControl As HtmlSelect = __BuildControl__control215()
            parser.AddParsedSubObject(selectControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Builds txtFootOriginalMRP with the same default, key filter, class and style as
        ''' txtFootRate; only the ID differs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control220() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.Value = ".000"
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event);")
            CType(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(input, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 84%; margin-left: 5px; float: right;")
            input.ID = "txtFootOriginalMRP"
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control219() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim input As HtmlInputText = __BuildControl__control220()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Builds txtFootMRP as a further copy of the rate box setup, differing only by ID.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control222() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.Value = ".000"
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event);")
            CType(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(input, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 84%; margin-left: 5px; float: right;")
            input.ID = "txtFootMRP"
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control221() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim input As HtmlInputText = __BuildControl__control222()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Text is assigned before Value here, the reverse of the other items; the order has no
        ''' effect on the result.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control226() As ListItem
            Dim item As New ListItem()
            item.Text = "Excess"
            item.Value = "E"
            Return item
        End Function

        ''' <summary>
        ''' Fills the collection it is given instead of returning a control, so the caller must pass
        ''' the Items of the list to be populated.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control225(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control226()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control224() As DropDownList
            Dim dropDown As New DropDownList()
            ' ApplyStyleSheetSkin applies the page's stylesheet-theme skin for DropDownList at
            ' this point. Properties assigned after this line therefore override skin values, and
            ' calling it later would let the skin overwrite them.
            dropDown.ApplyStyleSheetSkin(Me)
            CType(dropDown, IAttributeAccessor).SetAttribute("Style", "")
            dropDown.ID = "ddlFootAdjustType"
            ' As built here the list holds one entry, so the only value it can post is E.
            __BuildControl__control225(dropDown.Items)
            Return dropDown
        End Function

        ''' <summary>
        ''' A 5% left-aligned cell, narrower than the 7% numeric cells, holding ddlFootAdjustType.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control223() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%; text-align: left;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim dropDown As DropDownList = __BuildControl__control224()
            parser.AddParsedSubObject(dropDown)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Builds the editable quantity box txtFootPQty, limited to six characters.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control228() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            ' Key filtering is delegated to the client function NumOnly; returning false cancels
            ' the key.
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return NumOnly(event);")
            CType(input, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 84%;")
            input.ID = "txtFootPQty"
            ' MaxLength renders a maxlength attribute, so the browser stops typing at six
            ' characters: 123456 fits, and a seventh digit is refused. The server does not check
            ' it, so posted text is not bound by this limit.
            input.MaxLength = 6
            CType(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control227() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim input As HtmlInputText = __BuildControl__control228()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Copy of the txtFootPQty builder with ID txtFootPLQty, with the same six-character limit
        ''' and key handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control230() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return NumOnly(event);")
            CType(input, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 84%;")
            input.ID = "txtFootPLQty"
            input.MaxLength = 6
            CType(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control229() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 7%; text-align: right;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim input As HtmlInputText = __BuildControl__control230()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Builds the store box txtFootStore, left-aligned and with no key filter, so any text can
        ''' be typed.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control232() As HtmlInputText
            Dim input As New HtmlInputText()
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            CType(input, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 84%;")
            input.ID = "txtFootStore"
            CType(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control231() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 7%;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim input As HtmlInputText = __BuildControl__control232()
            parser.AddParsedSubObject(input)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Builds the remarks box txtFootRemarks as a two-row text area with a 30-character cap and
        ''' resizing turned off.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control234() As HtmlTextArea
            Dim textArea As New HtmlTextArea()
            textArea.ID = "txtFootRemarks"
            CType(textArea, IAttributeAccessor).SetAttribute("style", "width: 84%; text-align: left; height: 30px; resize: none;")
            ' Rows is rendered, but the inline height of 30px in the style decides the displayed
            ' size in browsers that honour CSS.
            textArea.Rows = 2
            ' HtmlTextArea has no MaxLength property, so the limit is written as a raw attribute.
            ' Browsers that support it on text areas cap typed input at 30 characters.
            CType(textArea, IAttributeAccessor).SetAttribute("maxlength", "30")
            ' autocomplete off asks the browser not to offer earlier entries for this field.
            CType(textArea, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return textArea
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control233() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim textArea As HtmlTextArea = __BuildControl__control234()
            parser.AddParsedSubObject(textArea)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Builds the hidden field hidFitemSlno. It renders empty on first load, and whatever value
        ''' script gives it comes back with each postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control236() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidFitemSlno"
            Return hidden
        End Function

        ''' <summary>
        ''' Builds the imgAdd button. A click posts back and raises Click and then Command with
        ''' CommandName AddRow. Command bubbles up through parent controls, so a container handler
        ''' can act when the name matches "AddRow".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control237() As ImageButton
            Dim button As New ImageButton()
            ' Skin is applied before the properties below so that the explicit ID, class, image
            ' and tooltip win over skin values.
            button.ApplyStyleSheetSkin(Me)
            button.ID = "imgAdd"
            button.CommandName = "AddRow"
            button.CssClass = "NewButton"
            ' The image path is relative, so which file is found depends on where the page sits in
            ' the site.
            button.ImageUrl = "../Img/OK.png"
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 1px")
            button.ToolTip = "Add Item"
            Return button
        End Function

        ''' <summary>
        ''' Action cell holding the hidden field and the add button, with whitespace literals
        ''' between them. This puts the hidden field at Controls(1) and the button at Controls(3).
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control235() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 1%; text-align: center;")
            Dim hidden As HtmlInputHidden
            Dim button As ImageButton
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            hidden = __BuildControl__control236()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            button = __BuildControl__control237()
            parser.AddParsedSubObject(button)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' Builds the ImageButton4 clear button, which posts back with CommandName ClearTxt. It is
        ''' skinned first like imgAdd, so its own settings override the skin.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control239() As ImageButton
            Dim button As New ImageButton()
            button.ApplyStyleSheetSkin(Me)
            button.ID = "ImageButton4"
            button.CommandName = "ClearTxt"
            button.CssClass = "NewButton"
            button.ImageUrl = "../Img/Clear.png"
            CType(button, IAttributeAccessor).SetAttribute("Style", "padding: 1px")
            button.ToolTip = "Clear"
            Return button
        End Function

        ''' <summary>
        ''' Last cell of the row, holding only the clear button, centred in a 1% width.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control238() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 1%; text-align: center;")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Dim button As ImageButton = __BuildControl__control239()
            parser.AddParsedSubObject(button)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            Return cell
        End Function

        ''' <summary>
        ''' HtmlTableCellCollection.Add appends, so column order equals call order: 19 cells in all.
        ''' The first four come from builders 172, 195, 197 and 199, followed by quantity, L
        ''' quantity, purchase type, rate, MRP type, original MRP, MRP, adjust type, P quantity, PL
        ''' quantity, store, remarks, add and clear. Reordering these calls moves the columns.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control171(ByVal __ctrl As HtmlTableCellCollection)
            ' Reassigning cell after each Add does not affect cells already in the collection,
            ' which holds its own references.
            Dim cell As HtmlTableCell = __BuildControl__control172()
            __ctrl.Add(cell)
            cell = __BuildControl__control195()
            __ctrl.Add(cell)
            cell = __BuildControl__control197()
            __ctrl.Add(cell)
            cell = __BuildControl__control199()
            __ctrl.Add(cell)
            cell = __BuildControl__control201()
            __ctrl.Add(cell)
            cell = __BuildControl__control203()
            __ctrl.Add(cell)
            cell = __BuildControl__control205()
            __ctrl.Add(cell)
            cell = __BuildControl__control207()
            __ctrl.Add(cell)
            cell = __BuildControl__control212()
            __ctrl.Add(cell)
            cell = __BuildControl__control214()
            __ctrl.Add(cell)
            cell = __BuildControl__control219()
            __ctrl.Add(cell)
            cell = __BuildControl__control221()
            __ctrl.Add(cell)
            cell = __BuildControl__control223()
            __ctrl.Add(cell)
            cell = __BuildControl__control227()
            __ctrl.Add(cell)
            cell = __BuildControl__control229()
            __ctrl.Add(cell)
            cell = __BuildControl__control231()
            __ctrl.Add(cell)
            cell = __BuildControl__control233()
            __ctrl.Add(cell)
            cell = __BuildControl__control235()
            __ctrl.Add(cell)
            cell = __BuildControl__control238()
            __ctrl.Add(cell)
        End Sub

        ''' <summary>
        ''' Builds the footer row lstrow with a light grey background and fills it with the 19 cells
        ''' from __BuildControl__control171.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control170() As HtmlTableRow
            Dim row As New HtmlTableRow()
            ' Sets this page as the row's template control, so template-relative behaviour such as
            ' URL resolution for the row uses this page.
            row.TemplateControl = Me
            row.ID = "lstrow"
            row.BgColor = "#f0efef"
            ' Cells go through the row's Cells collection here rather than AddParsedSubObject,
            ' which is how the cell builders attach their children.
            __BuildControl__control171(row.Cells)
            Return row
        End Function

        ''' <summary>
        ''' Appends the footer row to the container it is passed, with surrounding whitespace
        ''' literals.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control169(ByVal __ctrl As Control)
            Dim row As HtmlTableRow
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            row = __BuildControl__control170()
            parser.AddParsedSubObject(row)
            ' The closing tbody and table tags are plain literal text. The container must
            ' therefore already hold the matching opening markup ahead of this row, or the
            ' rendered HTML will not balance.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </tbody> </table>" & vbCrLf & "                                        "))
        End Sub
    End Class
End Namespace
