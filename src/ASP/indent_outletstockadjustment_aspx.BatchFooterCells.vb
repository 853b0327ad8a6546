Namespace ASP
Partial Public Class indent_outletstockadjustment_aspx
    Inherits Global.Indent_OutletStockAdjustment

    '''<summary>
    '''__BuildControl__control119 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control119(ByVal __ctrl As System.Web.UI.Control)
        ' Fills a container that the caller passes in instead of creating one, so the caller owns
        ' the container and decides where it sits. Casting to IParserAccessor lets children be
        ' appended through AddParsedSubObject in the order the page markup lists them, and that
        ' insertion order is also the order they render in.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' Control120 and control121 are added back to back with no whitespace literal between
        ' them, so their output is adjacent in the rendered HTML. From here on, each builder
        ' result is separated from the previous one by a newline-and-indent literal.
        __parser.AddParsedSubObject(Me.__BuildControl__control120)
        __parser.AddParsedSubObject(Me.__BuildControl__control121)
        ' This literal and the others like it hold only a line break and spaces. They keep the
        ' emitted markup indented but add no visible content, so removing one changes only the
        ' whitespace between the neighbouring controls.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control122)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        ' Each Me.__BuildControl__ call runs its builder anew and adds the control it returns. The
        ' builder's result is not cached in this method, so calling it again here would add a
        ' second, separate control.
        __parser.AddParsedSubObject(Me.__BuildControl__control123)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control124)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control125)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control126)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control127)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control128)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control129)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control130)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control131)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control132)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control133)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control134)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control135)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control136)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control137)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control138)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control139)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control140)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        ' Control141 is the last child added before the first closing cell tag. Controls 120
        ' through 141, twenty-two builder results in total, therefore all render inside one table
        ' cell.
        __parser.AddParsedSubObject(Me.__BuildControl__control141)
        ' From here on, each literal closes the current cell and opens the next one, so every
        ' following builder result sits alone in its own cell. A control added after a given
        ' literal lands in the cell that literal opens, never in the previous one.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                        "))
        ' Control142 is the first control to get a cell of its own, a 7% wide, left-aligned cell.
        ' The same cell style repeats for control143, control144 and control145.
        __parser.AddParsedSubObject(Me.__BuildControl__control142)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control143)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control144)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control145)
        ' The cell widths set by these literals are percentages that add up to 90. The four 7%
        ' cells above make 28, these two 5% cells bring the total to 38, and the later cells sized
        ' at 7, 7, 5, 7, 7, 7, 10, 1 and 1 add the remaining 52. The rest of the row is left to
        ' the first cell and the three cells opened without a width.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""text-align: right; width: 5%;"">" & vbCrLf & "                                                        "))
        ' Control146 and control147 sit in right-aligned cells. The same alignment is used later
        ' for control152, control158, control163 and control164, so those six controls render
        ' against the right edge of their cells.
        __parser.AddParsedSubObject(Me.__BuildControl__control146)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""text-align: right; width: 5%;"">" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control147)
        ' This cell, like the two opened before control153 and control157, has no style attribute.
        ' The browser's table layout therefore decides its width from the space the sized cells
        ' leave.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control148)
        ' The literal that closes control148's cell opens a right-aligned 7% cell for control152.
        ' A control inserted between these two calls would end up in control148's cell.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""text-align: right; width: 7%;"">" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control152)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control153)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control157)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""text-align: right; width: 7%;"">" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control158)
        ' The cell opened here for control159 is the only 5% wide cell after the two around
        ' control146 and control147. It is left-aligned, unlike the 7% right-aligned cells on
        ' either side of it.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 5%; text-align: left;"">" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control159)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 7%; text-align: right;"">" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control163)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 7%; text-align: right;"">" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control164)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 7%; text-align: left;"">" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control165)
        ' Control166 gets the widest explicitly sized cell in the row, at 10%.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td style=""width: 10%; text-align: left;"">" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control166)
        ' The last two cells are each 1% wide and centre their single control. The empty class
        ' value is written out as class="" in the markup.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td class="""" style=""width: 1%; text-align: center;"">" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control167)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td class="""" style=""width: 1%; text-align: center;"">" & vbCrLf & "                                                        "))
        __parser.AddParsedSubObject(Me.__BuildControl__control168)
        ' The final literal closes the last cell and then the table row. By the time this method
        ' returns, all eighteen cells opened by the literals above are closed and the container
        ' ends with a complete row.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                        "))
    End Sub

    '''<summary>
    '''__BuildControl__control173 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control173() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' Each call returns a new hidden input and stores it nowhere, so calling the builder twice
        ' yields two separate controls. The ID hdnSlno is the key for server-side lookup within
        ' the naming container. Combined with the container IDs, it also forms the posted form
        ' field name, so renaming it breaks any code that reads the field under this name.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnSlno"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control174 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control174() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' Like the other hidden-field builders, this one sets no Value, so hdnItCode renders empty
        ' until other code assigns a value. It is the second of the hidden fields that control172
        ' places in its cell.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnItCode"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control175 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control175() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnItcFlag shares a cell and naming container with twenty-one other hidden fields.
        ' ASP.NET requires control IDs to be unique within a naming container, so any field added
        ' to that cell needs an ID not already used there.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnItcFlag"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control176 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control176() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnItcSlno differs from hdnSlno only in its prefix. Lookups match the whole ID string,
        ' so code must use the exact name to get this field rather than the one built by
        ' control173.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnItcSlno"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control177 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control177() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnStCode has no style, class or initial value, so it adds nothing visible to the 2%
        ' wide cell it is placed in.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnStCode"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control178 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control178() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' The returned control is not kept in a field by this method. Code that needs hdnSuCode
        ' later has to locate it by this ID through its container.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnSuCode"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control179 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control179() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnDocNo is the first of three consecutive hidden fields whose IDs share the hdnDoc
        ' prefix. Each must be read by its full ID, because a lookup by prefix matches none of
        ' them.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnDocNo"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control180 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control180() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' The field is a plain hidden input, so whatever is stored in hdnDocDate round-trips as
        ' text. No date parsing or format is applied by this builder.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnDocDate"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control181 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control181() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' The ID is set before the control is returned, so it already carries its final name when
        ' control172 adds it to the cell.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnDocType"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control182 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control182() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' control172 adds hdnStrip tenth, between hdnDocType and hdnPack. Moving the call changes
        ' only where the input appears in the markup, not how it is found by ID.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnStrip"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control183 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control183() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnPack follows the same create, set type, set ID sequence as the other hidden inputs.
        ' It carries no value of its own until code elsewhere supplies one.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnPack"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control184 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control184() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnTxCode is a separate field from hdnTxSaleTaxPer, built last in the cell. The two
        ' share only the hdnTx prefix, so each is looked up by its own full ID.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnTxCode"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control185 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control185() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnMrpType is a hidden input with no attributes beyond type and ID. Its posted value is
        ' whatever text is in the field when the form is submitted.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnMrpType"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control186 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control186() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnPurType is built the same way as its neighbours. Its position, fourteenth among the
        ' hidden fields, affects only markup order.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnPurType"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control187 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control187() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' The ID keeps its mixed casing, hdnOrgMRP, and code that finds it by name has to use that
        ' exact spelling.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnOrgMRP"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control188 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control188() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnItcNew joins hdnItcFlag, hdnItcSlno and hdnItcType as hidden fields sharing the
        ' hdnItc prefix. All four IDs are distinct, as the shared naming container requires.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnItcNew"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control189 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control189() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnItcType is added directly after hdnItcNew, and the two are separated in the markup
        ' only by a whitespace literal.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnItcType"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control190 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control190() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnSaved starts empty like every field built here. Any value it holds on postback comes
        ' from code outside this builder.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnSaved"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control191 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control191() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnRemoved is another field in the same cell and container, so its ID must stay unique
        ' among the twenty-two hidden fields there.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnRemoved"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control192 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control192() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnBreakable is a prefix of the next field's ID, hdnBreakableQty. Because lookup
        ' compares whole IDs, the two never collide.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnBreakable"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control193 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control193() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnBreakableQty holds text like every hidden input. Any numeric meaning has to be parsed
        ' by the code that reads it.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnBreakableQty"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control194 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control194() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        ' hdnTxSaleTaxPer is the last hidden field added by control172, so it renders just before
        ' the cell's closing whitespace.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdnTxSaleTaxPer"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control172 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control172() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' Builds a table cell and fills it with the twenty-two hidden inputs from control173
        ' through control194, in ascending order. Because every child is hidden, the cell shows no
        ' visible content even though it reserves 2% of the row width.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' Passing "td" to the HtmlTableCell constructor makes the control render as a td element
        ' rather than a th element.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes("style") = "width: 2%;"
        ' The cast gives access to AddParsedSubObject, which appends each child in order, so the
        ' hidden inputs render in the sequence of the calls below.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' The leading literal indents the first hidden input one level inside the cell. The same
        ' newline-and-indent literal then goes between every pair of inputs.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control173)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control174)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control175)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control176)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control177)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control178)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control179)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control180)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control181)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control182)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control183)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control184)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control185)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control186)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control187)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control188)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control189)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control190)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control191)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control192)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control193)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control194)
        ' The closing literal has a shorter indent than the separators, which lines up the cell's
        ' end tag with its start tag in the emitted HTML.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                "))
        ' The finished cell is returned to the caller, which decides where it goes. Nothing here
        ' attaches it to the page.
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control196 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control196() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Builds the txtFootBatch text box. Its width of 84% is relative to the 7% cell that
        ' control195 wraps it in.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.Attributes("type") = "text"
        __ctrl.Attributes("style") = "width: 84%;"
        __ctrl.ID = "txtFootBatch"
        ' The class value Mandatory is written out as an HTML class attribute. This builder
        ' attaches no check of its own to it.
        __ctrl.Attributes("class") = "Mandatory"
        ' MaxLength is rendered as the maxlength attribute, so the browser stops typing after 15
        ' characters in this box.
        __ctrl.MaxLength = 15
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control195 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control195() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' Wraps the txtFootBatch box from control196 in a 7% wide cell, with one indent literal
        ' before it and a shorter one after it so the markup nests cleanly.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes("style") = "width: 7%;"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control196)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                "))
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control198 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control198() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' The supplier box uses a fixed width of 75px rather than a percentage, so its size does
        ' not follow the 7% cell built by control197. No MaxLength is set, so the browser applies
        ' no length limit.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.Attributes("type") = "text"
        __ctrl.Attributes("style") = "width: 75px;"
        __ctrl.ID = "txtFootSupplier"
        __ctrl.Attributes("class") = "Mandatory"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control197 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control197() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' Same cell layout as control195: a 7% td holding one text box between two whitespace
        ' literals.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes("style") = "width: 7%;"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control198)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                "))
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control200 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control200() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Builds the expiry-date box, which opens a date picker when clicked.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.Attributes("type") = "text"
        ' The onclick script passes NewCal a literal element id and the format string 'ddmmyyyy',
        ' not the control's ClientID. The picker only finds this box while the rendered id matches
        ' that string, so renaming this control's ID or its container would leave the script
        ' pointing at nothing.
        __ctrl.Attributes("onclick") = "javascript: NewCal('rptBatchdetails_txtFootExpDate', 'ddmmyyyy')"
        ' Ten characters leaves room for the eight digits of the ddmmyyyy format plus two
        ' separator characters.
        __ctrl.MaxLength = 10
        __ctrl.Attributes("style") = "width: 84%;"
        __ctrl.Attributes("class") = "Mandatory"
        ' This ID is the final part of the element id hard-coded in the onclick script above, so
        ' the two must be changed together.
        __ctrl.ID = "txtFootExpDate"
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control199 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control199() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ' Wraps the expiry-date box from control200 in a 7% cell, matching the batch and supplier
        ' cells beside it.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes("style") = "width: 7%;"
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))
        __parser.AddParsedSubObject(Me.__BuildControl__control200)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                "))
        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control202 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control202() As Global.System.Web.UI.HtmlControls.HtmlInputText
        ' Builds the txtFootTax box. Unlike the batch and expiry boxes it sets no MaxLength, so
        ' the browser does not limit its input length.
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.Attributes("type") = "text"
        ' Left alignment is set explicitly in the style along with the 84% width, so the value
        ' lines up on the left inside the box.
        __ctrl.Attributes("style") = "text-align: left; width: 84%;"
        __ctrl.ID = "txtFootTax"
        __ctrl.Attributes("class") = "Mandatory"
        Return __ctrl
    End Function

End Class
End Namespace
