' Handles the row commands of the outlet stock adjustment item list. Each command first rebuilds
' the list from the posted controls: one row per item, each with a nested DataTable of batch
' lines. It then rebinds the outer repeater and every item's inner batch repeater. A footer row
' holds the item being added and its batch lines, which AddRow validates and appends. AddBatch and
' EditBatch fill rptBatchdetails, the hdnTemp* hidden fields and the divDetails header for the
' batch popup. ClearTxt resets the footer, and DeleteRow drops one item and renumbers the rest.
Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Sysatro.CAS.Domain

Partial Class Indent_OutletStockAdjustment
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Dispatches on e.CommandName across five commands: AddBatch, AddRow, EditBatch, ClearTxt and
    ''' DeleteRow; any other name falls through the Select and does nothing. A Repeater does not
    ''' keep its DataSource across postbacks, so each branch that rebinds first rebuilds dtCatItem
    ''' from the posted controls. Without that step, existing rows and their batch lines would be
    ''' lost. All exceptions are caught at the end and only logged, so a failure leaves the page as
    ''' the controls last rendered it.
    ''' </summary>
    Protected Sub RptrAdjustItem_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles RptrAdjustItem.ItemCommand
        Dim dtCatItem As New DataTable
        Dim dtBatch As New DataTable
        Dim drCatItem As DataRow
        ' Running serial number for rebuilt rows: it counts 1..n over the kept items, and AddRow
        ' gives the footer item n+1.
        Dim slno As Integer = 0
        Dim footItCode As String
        Dim dtAdjBatch As DataTable
        Dim colitemcode As DataColumn
        Dim coltype As DataColumn
        Dim colpqty As DataColumn
        Dim colplqty As DataColumn

        Dim i As Integer
        Try
            ' dtCatItem is the shared shape of the outer list. Each row carries its item identity
            ' plus BatchDetails, a whole DataTable of that item's batch lines, which is later
            ' handed to the item's inner repeater as its DataSource.
            dtCatItem.Columns.Add("SlNo")
            dtCatItem.Columns.Add("Category")
            dtCatItem.Columns.Add("CatCode")
            dtCatItem.Columns.Add("Item")
            dtCatItem.Columns.Add("ItemAlias")
            dtCatItem.Columns.Add("ItemCode")
            ' Typing BatchDetails as DataTable lets a row store a table object; an untyped column
            ' would default to String.
            dtCatItem.Columns.Add("BatchDetails").DataType = GetType(System.Data.DataTable)

            Select Case e.CommandName
                Case "AddBatch"
                    ' For the duplicate check only ItemCode is needed, so this first pass fills
                    ' just that column from each existing item's hdnItCode.
                    dtCatItem.Clear()
                    With RptrAdjustItem
                        For i = 0 To RptrAdjustItem.Items.Count - 1
                            drCatItem = dtCatItem.NewRow
                            drCatItem("ItemCode") = DirectCast(.Items(i).FindControl("hdnItCode"), HtmlInputHidden).Value
                            dtCatItem.Rows.Add(drCatItem)
                        Next
                    End With
                    ' The repeater's last child control is its footer row when a footer template
                    ' is defined, and Controls(0) is that row's first child. It serves as the
                    ' container for the hdnFoot* and txt_* lookups used throughout this method.
                    With RptrAdjustItem.Controls(RptrAdjustItem.Controls.Count - 1).Controls(0)
                        ' Builds a filter such as " ItemCode='B2'  " from the footer's item code.
                        ' With existing codes A1 and B2 and footer code B2, one row matches, the
                        ' count is 1, and the user is warned and focus returns to txt_Item before
                        ' any lookup is made.
                        If dtCatItem.Select(" ItemCode='" & (DirectCast(.FindControl("hdnFootItCode"), HtmlInputHidden).Value & "'  ")).Count <> 0 Then
                            _genfun.RunScript(Me, "ShowError('Warning','Request Item Already Added');", False)
                            DirectCast(.FindControl("txt_Item"), HtmlInputText).Focus()
                            Exit Sub
                        End If
                    End With
                    ' Empties the duplicate-check rows. AddBatch only opens the popup and does not
                    ' rebind the outer list, so this table is not needed again here.
                    dtCatItem.Clear()
                    footItCode = DirectCast(RptrAdjustItem.Controls(RptrAdjustItem.Controls.Count - 1).Controls(0).FindControl("hdnFootItCode"), HtmlInputHidden).Value
                    ' With no footer item code selected, AddBatch does nothing further: no popup,
                    ' no lookup.
                    If footItCode.Length > 0 Then
                        ' The overlay is opened by client script, while the server makes
                        ' divBatchDetails visible and hides divNillBatchDetails for this render.
                        _genfun.RunScript(Me, "showOverLayDiv('RptAdjustItem');", False)
                        divBatchDetails.Visible = True
                        divNillBatchDetails.Visible = False

                        ' Fetches the item's batch rows for the outlet held in
                        ' Session("IndentOutletCode"), passing "SR" as the fourth argument. The
                        ' branch below depends on whether any rows come back.
                        dtBatch = _IndentBLL.GetOutletBatchList(footItCode, HttpContext.Current.Session("IndentOutletCode"), "", "SR", "")
                        If dtBatch.Rows.Count > 0 Then
                            ' Item-level values are read from the first batch row only and copied
                            ' into hidden fields for the client side. A DBNull break quantity
                            ' becomes 1, and so does a 0 on the next check. For example, DBNull
                            ' gives 1, "0" gives 1, and 12 stays 12.
                            hdnTempBreakableQty.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_BREAKQTY")), 1, dtBatch.Rows(0).Item("ITN_BREAKQTY"))
                            ' The comparison is between the field's string value and the number 0,
                            ' resolved by VB's late conversion. "0" therefore counts as zero, and
                            ' the break quantity is never left at 0.
                            If hdnTempBreakableQty.Value = 0 Then
                                hdnTempBreakableQty.Value = 1
                            End If
                            ' Defaults when a column is DBNull: breakable becomes "N", MRP and
                            ' purchase rate become 0, strip and pack become 1, and the text fields
                            ' become "".
                            hdnTempBreakable.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITC_BREAKABLE")), "N", dtBatch.Rows(0).Item("ITC_BREAKABLE"))
                            hdnTempMRP.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_MRP")), 0, dtBatch.Rows(0).Item("ITN_MRP"))
                            hdnTempPRate.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_PRATE")), 0, dtBatch.Rows(0).Item("ITN_PRATE"))
                            hdnTempStrip.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_STRIP")), 1, dtBatch.Rows(0).Item("ITN_STRIP"))
                            hdnTempPack.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_PACK")), 1, dtBatch.Rows(0).Item("ITN_PACK"))
                            hdnTempMRPType.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITC_MRPTYPE")), "", dtBatch.Rows(0).Item("ITC_MRPTYPE"))
                            hdnTempPurType.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITC_PURTYPE")), "", dtBatch.Rows(0).Item("ITC_PURTYPE"))
                            hdnTempTaxDesc.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("TXC_DESC")), "", dtBatch.Rows(0).Item("TXC_DESC"))
                            hdnTempTaxCode.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("TX_CODE")), "", dtBatch.Rows(0).Item("TX_CODE"))
                            hdnTempTaxSalPer.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("TXN_SALPER")), "", dtBatch.Rows(0).Item("TXN_SALPER"))
                            hdnItCode.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("IT_CODE")), "", dtBatch.Rows(0).Item("IT_CODE"))


                            ' The header is raw HTML assigned to divDetails.InnerHtml. Every
                            ' database value passes through HtmlEncode, so a description
                            ' containing < or & is shown as text and does not alter the markup.
                            Dim temphelp As String = "<table width='75%'>"
                            temphelp = temphelp & "<tr>"
                            temphelp = temphelp & "<td style='color:black;font-weight:bolder;font-size:13px;'>Item :</td><td style='color:#0063C6;font-weight:bolder;font-size:13px;'>" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dtBatch.Rows(0).Item("ITC_DESC")), "", dtBatch.Rows(0).Item("ITC_DESC")))) & "</td>"
                            temphelp = temphelp & "<td style='color:black;font-weight:bolder;font-size:13px;'>Alias :</td><td style='color:#0063C6;font-weight:bolder;font-size:13px;'>" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dtBatch.Rows(0).Item("ITC_ALIAS")), "", dtBatch.Rows(0).Item("ITC_ALIAS")))) & "</td>"
                            temphelp = temphelp & "</tr>"
                            temphelp = temphelp & "<tr>"
                            temphelp = temphelp & "<td style='color:black;font-weight:bolder;font-size:13px;'>Category :</td><td style='color:#0063C6;font-weight:bolder;font-size:13px;'>" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dtBatch.Rows(0).Item("MCC_DESC")), "", dtBatch.Rows(0).Item("MCC_DESC")))) & "</td>"
                            ' Only an item flagged "Y" shows its break quantity. Otherwise two
                            ' empty cells keep the second row at four cells, like the first.
                            If hdnTempBreakable.Value = "Y" Then
                                temphelp = temphelp & "<td style='color:black;font-weight:bolder;font-size:13px;'>Break Qty:</td><td style='color:#0063C6;font-weight:bolder;font-size:13px;'>" & HttpUtility.HtmlEncode(hdnTempBreakableQty.Value) & "</td>"
                            Else
                                temphelp = temphelp & "<td></td><td></td>"
                            End If
                            temphelp = temphelp & "</tr>"
                            temphelp = temphelp & "</table>"
                            divDetails.InnerHtml = temphelp

                            ' make some columns required and fill as blank to delete it from existing data table
                            coltype = New DataColumn("ITC_TYPE", GetType(System.String))
                            colpqty = New DataColumn("PQTY", GetType(System.String))
                            colplqty = New DataColumn("PLQTY", GetType(System.String))
                            colitemcode = New DataColumn("ITC_FLAG", GetType(System.String))

                            coltype.DefaultValue = ""
                            colpqty.DefaultValue = ""
                            colplqty.DefaultValue = ""
                            colitemcode.DefaultValue = ""

                            ' After these four Adds, the new columns are the last four. If the
                            ' lookup returned 30 columns, the count is now 34, and indexes 30 to
                            ' 33 are ITC_TYPE, PQTY, PLQTY and ITC_FLAG.
                            dtBatch.Columns.Add(coltype)
                            dtBatch.Columns.Add(colpqty)
                            dtBatch.Columns.Add(colplqty)
                            dtBatch.Columns.Add(colitemcode)
                            ' Writes "" into the four added columns of every fetched row by
                            ' position, relying on the Add order just above. Reordering those Adds
                            ' would change which column each index hits.
                            For j As Integer = 0 To dtBatch.Rows.Count - 1
                                dtBatch.Rows(j).Item(dtBatch.Columns.Count - 4) = ""
                                dtBatch.Rows(j).Item(dtBatch.Columns.Count - 3) = ""
                                dtBatch.Rows(j).Item(dtBatch.Columns.Count - 2) = ""
                                dtBatch.Rows(j).Item(dtBatch.Columns.Count - 1) = ""
                            Next

                            ' The popup grid shows the fetched batches directly; the outer item
                            ' list is not touched in this branch.
                            rptBatchdetails.DataSource = dtBatch
                            rptBatchdetails.DataBind()

                        Else
                            ' No stock rows were found, so the lookup is repeated with "N" as the
                            ' third argument and no "SR". This branch reads Rows(0) without a
                            ' count check, so it needs at least one row back; otherwise the
                            ' indexing throws and the Catch only logs it.
                            dtBatch = _IndentBLL.GetOutletBatchList(footItCode, HttpContext.Current.Session("IndentOutletCode"), "N", "", "")

                            ' Same defaulting as the first branch, except that TXN_SALPER is not
                            ' read, so hdnTempTaxSalPer keeps whatever value it already had.
                            hdnTempBreakableQty.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_BREAKQTY")), 1, dtBatch.Rows(0).Item("ITN_BREAKQTY"))
                            If hdnTempBreakableQty.Value = 0 Then
                                hdnTempBreakableQty.Value = 1
                            End If
                            hdnTempBreakable.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITC_BREAKABLE")), "N", dtBatch.Rows(0).Item("ITC_BREAKABLE"))
                            hdnTempMRP.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_MRP")), 0, dtBatch.Rows(0).Item("ITN_MRP"))
                            hdnTempPRate.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_PRATE")), 0, dtBatch.Rows(0).Item("ITN_PRATE"))
                            hdnTempStrip.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_STRIP")), 1, dtBatch.Rows(0).Item("ITN_STRIP"))
                            hdnTempPack.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_PACK")), 1, dtBatch.Rows(0).Item("ITN_PACK"))
                            hdnTempMRPType.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITC_MRPTYPE")), "", dtBatch.Rows(0).Item("ITC_MRPTYPE"))
                            hdnTempPurType.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITC_PURTYPE")), "", dtBatch.Rows(0).Item("ITC_PURTYPE"))

                            hdnItCode.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("IT_CODE")), "", dtBatch.Rows(0).Item("IT_CODE"))
                            hdnTempTaxDesc.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("TXC_DESC")), "", dtBatch.Rows(0).Item("TXC_DESC"))
                            hdnTempTaxCode.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("TX_CODE")), "", dtBatch.Rows(0).Item("TX_CODE"))

                            ' Header for the no-stock case: narrower (50%), with plain black
                            ' labels and the label "Breakable :" in place of "Break Qty:".
                            Dim temphelp As String = "<table width='50%'>"
                            temphelp = temphelp & "<tr>"
                            temphelp = temphelp & "<td style='color:black;'>Item :</td><td>" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dtBatch.Rows(0).Item("ITC_DESC")), "", dtBatch.Rows(0).Item("ITC_DESC")))) & "</td>"
                            temphelp = temphelp & "<td style='color:black;'>Alias :</td><td>" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dtBatch.Rows(0).Item("ITC_ALIAS")), "", dtBatch.Rows(0).Item("ITC_ALIAS")))) & "</td>"
                            temphelp = temphelp & "</tr>"
                            temphelp = temphelp & "<tr>"
                            temphelp = temphelp & "<td style='color:black;'>Category :</td><td>" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dtBatch.Rows(0).Item("MCC_DESC")), "", dtBatch.Rows(0).Item("MCC_DESC")))) & "</td>"
                            If hdnTempBreakable.Value = "Y" Then
                                temphelp = temphelp & "<td style='color:black;'>Breakable :</td><td>" & HttpUtility.HtmlEncode(hdnTempBreakableQty.Value) & "</td>"
                            Else
                                temphelp = temphelp & "<td></td><td></td>"
                            End If
                            temphelp = temphelp & "</tr>"
                            temphelp = temphelp & "</table>"
                            divDetails.InnerHtml = temphelp
                            ' This branch calls initializeInnerRepeater and does not bind
                            ' rptBatchdetails to dtBatch, unlike the branch above.
                            initializeInnerRepeater()
                        End If
                    End If
                Case "AddRow"

                    ' AddRow first repeats AddBatch's duplicate check, then requires both the item
                    ' text and the item code in the footer before it looks at quantities.
                    dtCatItem.Clear()
                    With RptrAdjustItem
                        For i = 0 To RptrAdjustItem.Items.Count - 1
                            drCatItem = dtCatItem.NewRow
                            drCatItem("ItemCode") = DirectCast(.Items(i).FindControl("hdnItCode"), HtmlInputHidden).Value
                            dtCatItem.Rows.Add(drCatItem)
                        Next
                    End With
                    With RptrAdjustItem.Controls(RptrAdjustItem.Controls.Count - 1).Controls(0)
                        If dtCatItem.Select(" ItemCode='" & (DirectCast(.FindControl("hdnFootItCode"), HtmlInputHidden).Value & "'  ")).Count <> 0 Then
                            _genfun.RunScript(Me, "ShowError('Warning','Request Item Already Added');", False)
                            DirectCast(.FindControl("txt_Item"), HtmlInputText).Focus()
                            Exit Sub
                        End If
                        ' Uses Or rather than OrElse, so both lengths are read. Either one being
                        ' empty, such as typed text with no picked code, stops the add with "Item
                        ' not selected".
                        If DirectCast(.FindControl("txt_Item"), HtmlInputText).Value.Length = 0 Or DirectCast(.FindControl("hdnFootItCode"), HtmlInputHidden).Value.Length = 0 Then
                            _genfun.RunScript(Me, "ShowError('Warning','Item not selected');", False)
                            DirectCast(.FindControl("txt_Item"), HtmlInputText).Focus()
                            Exit Sub
                        End If
                    End With
                    'Validation for checking Adjust Qty Exists or not
                    With RptrAdjustItem.Controls(RptrAdjustItem.Controls.Count - 1).Controls(0)
                        Dim _ExtTemcount As Integer = 0
                        Dim AdjExtTemp As RepeaterItemCollection
                        ' Counts footer batch lines where both txtPQty and txtPLQty have non-blank
                        ' text after Trim. For example, with three lines where only one has both
                        ' "5" and "0", the count is 1 and the add goes on. A line with PQty "5"
                        ' and PLQty "" is not counted.
                        AdjExtTemp = DirectCast(RptrAdjustItem.Controls(RptrAdjustItem.Controls.Count - 1).Controls(0).FindControl("RptrFootAdjBatch"), Repeater).Items
                        For Each c As RepeaterItem In AdjExtTemp
                            If DirectCast(c.FindControl("txtPQty"), HtmlInputText).Value.Trim.Length <> 0 And DirectCast(c.FindControl("txtPLQty"), HtmlInputText).Value.Trim.Length <> 0 Then
                                _ExtTemcount += 1
                            End If
                        Next
                        If _ExtTemcount = 0 Then
                            ' With no qualifying line, the warning script also calls CloseDiv()
                            ' and the add stops, leaving the list unchanged.
                            _genfun.RunScript(Me, "ShowError('Warning','Adjustment quantity not entered');CloseDiv();", False)
                            DirectCast(.FindControl("txt_Item"), HtmlInputText).Focus()
                            Exit Sub
                        End If
                    End With
                    'End Validation for checking Adjust Qty Exists or not

                    With RptrAdjustItem
                        ' Second, full rebuild. Each existing item is copied from its hidden
                        ' fields (hdnCatCode, hdnItCode, hdnItName, hdnItAlias, hdnCatName) into a
                        ' new row with the next serial number.
                        dtCatItem.Clear()
                        For i = 0 To RptrAdjustItem.Items.Count - 1
                            drCatItem = dtCatItem.NewRow
                            slno = slno + 1
                            drCatItem("SlNo") = slno
                            drCatItem("CatCode") = DirectCast(.Items(i).FindControl("hdnCatCode"), HtmlInputHidden).Value
                            drCatItem("ItemCode") = DirectCast(.Items(i).FindControl("hdnItCode"), HtmlInputHidden).Value
                            drCatItem("Item") = DirectCast(.Items(i).FindControl("hdnItName"), HtmlInputHidden).Value
                            drCatItem("ItemAlias") = DirectCast(.Items(i).FindControl("hdnItAlias"), HtmlInputHidden).Value

                            drCatItem("Category") = DirectCast(.Items(i).FindControl("hdnCatName"), HtmlInputHidden).Value
                            ' A new batch table per item, so each row's BatchDetails is its own
                            ' object and binding one item's batches never shows another's.
                            dtAdjBatch = New DataTable
                            dtAdjBatch.Columns.Add("SLNO")
                            dtAdjBatch.Columns.Add("IT_CODE")
                            dtAdjBatch.Columns.Add("ITC_SLNO")
                            dtAdjBatch.Columns.Add("SU_CODE")
                            dtAdjBatch.Columns.Add("ITC_DOCNO")
                            dtAdjBatch.Columns.Add("ITD_DOCDT")
                            dtAdjBatch.Columns.Add("ITC_DOCTYPE")
                            dtAdjBatch.Columns.Add("ITN_STRIP")
                            dtAdjBatch.Columns.Add("ITN_PACK")
                            dtAdjBatch.Columns.Add("TX_CODE")
                            dtAdjBatch.Columns.Add("ST_CODE")
                            dtAdjBatch.Columns.Add("ITC_MRPTYPE")
                            dtAdjBatch.Columns.Add("ITC_PURTYPE")
                            dtAdjBatch.Columns.Add("ITN_ORIGINALMRP")
                            dtAdjBatch.Columns.Add("SUC_NAME")
                            dtAdjBatch.Columns.Add("BATCH")
                            dtAdjBatch.Columns.Add("ITD_EXPDATE")
                            dtAdjBatch.Columns.Add("ITN_QTY")
                            dtAdjBatch.Columns.Add("ITN_LOOSE")
                            dtAdjBatch.Columns.Add("ITN_PRATE")
                            dtAdjBatch.Columns.Add("ITN_MRP")
                            dtAdjBatch.Columns.Add("PQTY")
                            dtAdjBatch.Columns.Add("PLQTY")
                            dtAdjBatch.Columns.Add("TXC_DESC")
                            dtAdjBatch.Columns.Add("PSC_DESC")
                            dtAdjBatch.Columns.Add("REMARKS")
                            dtAdjBatch.Columns.Add("ITC_TYPE")
                            dtAdjBatch.Columns.Add("ITC_NEW")
                            dtAdjBatch.Columns.Add("SAVED")
                            dtAdjBatch.Columns.Add("REMOVED")
                            dtAdjBatch.Columns.Add("ITC_BREAKABLE")
                            dtAdjBatch.Columns.Add("ITN_BREAKQTY")
                            dtAdjBatch.Columns.Add("ITC_FLAG")
                            Dim RptrAdjBatch As RepeaterItemCollection
                            Dim drAdjBatch As DataRow
                            Dim cAdjBatch As RepeaterItem
                            ' Each item's nested RptrAdjBatch holds that item's batch lines. The
                            ' loop copies hidden fields for keys and derived values and text
                            ' inputs for the editable fields, one DataRow per repeater item, in
                            ' display order.
                            RptrAdjBatch = DirectCast(.Items(i).FindControl("RptrAdjBatch"), Repeater).Items
                            For Each cAdjBatch In RptrAdjBatch
                                drAdjBatch = dtAdjBatch.NewRow
                                drAdjBatch("SLNO") = DirectCast(cAdjBatch.FindControl("hidSlno"), HtmlInputHidden).Value
                                drAdjBatch("IT_CODE") = DirectCast(cAdjBatch.FindControl("hidItCode"), HtmlInputHidden).Value
                                drAdjBatch("ITC_SLNO") = DirectCast(cAdjBatch.FindControl("hidItcSlno"), HtmlInputHidden).Value
                                drAdjBatch("SU_CODE") = DirectCast(cAdjBatch.FindControl("hidSuCode"), HtmlInputHidden).Value
                                drAdjBatch("ITC_DOCNO") = DirectCast(cAdjBatch.FindControl("hidDocNo"), HtmlInputHidden).Value
                                drAdjBatch("ITD_DOCDT") = DirectCast(cAdjBatch.FindControl("hidDocDate"), HtmlInputHidden).Value
                                drAdjBatch("ITC_DOCTYPE") = DirectCast(cAdjBatch.FindControl("hidDocType"), HtmlInputHidden).Value
                                drAdjBatch("ITN_STRIP") = DirectCast(cAdjBatch.FindControl("hidStrip"), HtmlInputHidden).Value
                                drAdjBatch("ITN_PACK") = DirectCast(cAdjBatch.FindControl("hidPack"), HtmlInputHidden).Value
                                drAdjBatch("TX_CODE") = DirectCast(cAdjBatch.FindControl("hidTxCode"), HtmlInputHidden).Value
                                drAdjBatch("ST_CODE") = DirectCast(cAdjBatch.FindControl("hidStCode"), HtmlInputHidden).Value
                                drAdjBatch("ITC_MRPTYPE") = DirectCast(cAdjBatch.FindControl("hidMrpType"), HtmlInputHidden).Value
                                drAdjBatch("ITC_PURTYPE") = DirectCast(cAdjBatch.FindControl("hidPurType"), HtmlInputHidden).Value
                                drAdjBatch("ITN_ORIGINALMRP") = DirectCast(cAdjBatch.FindControl("hidOrgMRP"), HtmlInputHidden).Value
                                drAdjBatch("SUC_NAME") = DirectCast(cAdjBatch.FindControl("txtSupplier"), HtmlInputText).Value
                                drAdjBatch("BATCH") = DirectCast(cAdjBatch.FindControl("txtBatch"), HtmlInputText).Value
                                drAdjBatch("ITD_EXPDATE") = DirectCast(cAdjBatch.FindControl("txtExpDate"), HtmlInputText).Value
                                drAdjBatch("ITN_QTY") = DirectCast(cAdjBatch.FindControl("txtQty"), HtmlInputText).Value
                                drAdjBatch("ITN_LOOSE") = DirectCast(cAdjBatch.FindControl("txtLQty"), HtmlInputText).Value
                                drAdjBatch("ITN_PRATE") = DirectCast(cAdjBatch.FindControl("txtRate"), HtmlInputText).Value
                                drAdjBatch("ITN_MRP") = DirectCast(cAdjBatch.FindControl("txtMRP"), HtmlInputText).Value
                                drAdjBatch("PQTY") = DirectCast(cAdjBatch.FindControl("txtPQty"), HtmlInputText).Value
                                drAdjBatch("PLQTY") = DirectCast(cAdjBatch.FindControl("txtPLQty"), HtmlInputText).Value
                                drAdjBatch("TXC_DESC") = DirectCast(cAdjBatch.FindControl("txtTax"), HtmlInputText).Value
                                drAdjBatch("PSC_DESC") = DirectCast(cAdjBatch.FindControl("txtStore"), HtmlInputText).Value
                                drAdjBatch("REMARKS") = DirectCast(cAdjBatch.FindControl("txtRemarks"), HtmlInputText).Value

                                ' REMOVED is created in the schema but is not set from any
                                ' control, so it stays DBNull in every rebuilt batch row.
                                drAdjBatch("ITC_BREAKABLE") = DirectCast(cAdjBatch.FindControl("hidBreakable"), HtmlInputHidden).Value
                                drAdjBatch("ITN_BREAKQTY") = DirectCast(cAdjBatch.FindControl("hidBreakableQty"), HtmlInputHidden).Value

                                drAdjBatch("SAVED") = DirectCast(cAdjBatch.FindControl("hidSaved"), HtmlInputHidden).Value
                                drAdjBatch("ITC_TYPE") = DirectCast(cAdjBatch.FindControl("hidItcType"), HtmlInputHidden).Value
                                drAdjBatch("ITC_NEW") = DirectCast(cAdjBatch.FindControl("hidItcNew"), HtmlInputHidden).Value
                                drAdjBatch("ITC_FLAG") = DirectCast(cAdjBatch.FindControl("hidItcFlag"), HtmlInputHidden).Value
                                dtAdjBatch.Rows.Add(drAdjBatch)
                            Next

                            ' Stores the item's batch table in the row. It is fetched again by
                            ' item code after binding, to feed the inner repeater.
                            drCatItem("BatchDetails") = dtAdjBatch

                            dtCatItem.Rows.Add(drCatItem)
                        Next
                    End With
                    With RptrAdjustItem.Controls(RptrAdjustItem.Controls.Count - 1).Controls(0)
                        ' Checks again against the fully rebuilt table before appending. Only when
                        ' the footer code is absent is a new row made, numbered after the existing
                        ' ones; for example, two items give 1 and 2, and the new one gets 3.
                        If dtCatItem.Select(" ItemCode='" & (DirectCast(.FindControl("hdnFootItCode"), HtmlInputHidden).Value & "'  ")).Count = 0 Then
                            drCatItem = dtCatItem.NewRow
                            slno = slno + 1
                            drCatItem("SlNo") = slno
                        Else
                            _genfun.RunScript(Me, "ShowError('Warning','Request Item Already Added');", False)
                            DirectCast(.FindControl("txt_Item"), HtmlInputText).Focus()
                            Exit Sub
                        End If
                        ' Codes come from the footer's hidden fields, while the item, alias and
                        ' category names come from the footer's visible text inputs.
                        drCatItem("CatCode") = DirectCast(.FindControl("hdnFootCatCode"), HtmlInputHidden).Value
                        drCatItem("ItemCode") = DirectCast(.FindControl("hdnFootItCode"), HtmlInputHidden).Value
                        drCatItem("Item") = DirectCast(.FindControl("txt_Item"), HtmlInputText).Value
                        drCatItem("ItemAlias") = DirectCast(.FindControl("txt_ItemAlias"), HtmlInputText).Value
                        drCatItem("Category") = DirectCast(.FindControl("txt_ItemCategory"), HtmlInputText).Value
                        dtAdjBatch = New DataTable
                        ' The footer's table names this column "Slno", but rows write "SLNO".
                        ' DataTable column lookup ignores case when only one column matches, so
                        ' both refer to the same column.
                        dtAdjBatch.Columns.Add("Slno")
                        dtAdjBatch.Columns.Add("IT_CODE")
                        dtAdjBatch.Columns.Add("ITC_SLNO")
                        dtAdjBatch.Columns.Add("SU_CODE")
                        dtAdjBatch.Columns.Add("ITC_DOCNO")
                        dtAdjBatch.Columns.Add("ITD_DOCDT")
                        dtAdjBatch.Columns.Add("ITC_DOCTYPE")
                        dtAdjBatch.Columns.Add("ITN_STRIP")
                        dtAdjBatch.Columns.Add("ITN_PACK")
                        dtAdjBatch.Columns.Add("TX_CODE")
                        dtAdjBatch.Columns.Add("ST_CODE")
                        dtAdjBatch.Columns.Add("ITC_MRPTYPE")
                        dtAdjBatch.Columns.Add("ITC_PURTYPE")
                        dtAdjBatch.Columns.Add("ITN_ORIGINALMRP")
                        dtAdjBatch.Columns.Add("SUC_NAME")
                        dtAdjBatch.Columns.Add("BATCH")
                        dtAdjBatch.Columns.Add("ITD_EXPDATE")
                        dtAdjBatch.Columns.Add("ITN_QTY")
                        dtAdjBatch.Columns.Add("ITN_LOOSE")
                        dtAdjBatch.Columns.Add("ITN_PRATE")
                        dtAdjBatch.Columns.Add("ITN_MRP")
                        dtAdjBatch.Columns.Add("PQTY")
                        dtAdjBatch.Columns.Add("PLQTY")
                        dtAdjBatch.Columns.Add("TXC_DESC")
                        dtAdjBatch.Columns.Add("PSC_DESC")
                        dtAdjBatch.Columns.Add("REMARKS")
                        dtAdjBatch.Columns.Add("ITC_TYPE")
                        dtAdjBatch.Columns.Add("ITC_NEW")
                        dtAdjBatch.Columns.Add("SAVED")
                        dtAdjBatch.Columns.Add("REMOVED")
                        dtAdjBatch.Columns.Add("ITC_BREAKABLE")
                        dtAdjBatch.Columns.Add("ITN_BREAKQTY")
                        dtAdjBatch.Columns.Add("ITC_FLAG")


                        Dim RptrAdjBatch As RepeaterItemCollection
                        Dim drAdjBatch As DataRow
                        Dim cAdjBatch As RepeaterItem
                        ' The footer's own batch repeater, RptrFootAdjBatch, supplies the new
                        ' item's batch lines, copied field by field in the same way as for the
                        ' existing items.
                        RptrAdjBatch = DirectCast(.FindControl("RptrFootAdjBatch"), Repeater).Items
                        For Each cAdjBatch In RptrAdjBatch
                            drAdjBatch = dtAdjBatch.NewRow
                            drAdjBatch("SLNO") = DirectCast(cAdjBatch.FindControl("hidSlno"), HtmlInputHidden).Value
                            drAdjBatch("IT_CODE") = DirectCast(cAdjBatch.FindControl("hidItCode"), HtmlInputHidden).Value
                            drAdjBatch("ITC_SLNO") = DirectCast(cAdjBatch.FindControl("hidItcSlno"), HtmlInputHidden).Value
                            drAdjBatch("SU_CODE") = DirectCast(cAdjBatch.FindControl("hidSuCode"), HtmlInputHidden).Value
                            drAdjBatch("ITC_DOCNO") = DirectCast(cAdjBatch.FindControl("hidDocNo"), HtmlInputHidden).Value
                            drAdjBatch("ITD_DOCDT") = DirectCast(cAdjBatch.FindControl("hidDocDate"), HtmlInputHidden).Value
                            drAdjBatch("ITC_DOCTYPE") = DirectCast(cAdjBatch.FindControl("hidDocType"), HtmlInputHidden).Value
                            drAdjBatch("ITN_STRIP") = DirectCast(cAdjBatch.FindControl("hidStrip"), HtmlInputHidden).Value
                            drAdjBatch("ITN_PACK") = DirectCast(cAdjBatch.FindControl("hidPack"), HtmlInputHidden).Value
                            drAdjBatch("TX_CODE") = DirectCast(cAdjBatch.FindControl("hidTxCode"), HtmlInputHidden).Value
                            drAdjBatch("ST_CODE") = DirectCast(cAdjBatch.FindControl("hidStCode"), HtmlInputHidden).Value
                            drAdjBatch("ITC_MRPTYPE") = DirectCast(cAdjBatch.FindControl("hidMrpType"), HtmlInputHidden).Value
                            drAdjBatch("ITC_PURTYPE") = DirectCast(cAdjBatch.FindControl("hidPurType"), HtmlInputHidden).Value
                            drAdjBatch("ITN_ORIGINALMRP") = DirectCast(cAdjBatch.FindControl("hidOrgMRP"), HtmlInputHidden).Value
                            drAdjBatch("SUC_NAME") = DirectCast(cAdjBatch.FindControl("txtSupplier"), HtmlInputText).Value
                            drAdjBatch("BATCH") = DirectCast(cAdjBatch.FindControl("txtBatch"), HtmlInputText).Value
                            drAdjBatch("ITD_EXPDATE") = DirectCast(cAdjBatch.FindControl("txtExpDate"), HtmlInputText).Value
                            drAdjBatch("ITN_QTY") = DirectCast(cAdjBatch.FindControl("txtQty"), HtmlInputText).Value
                            drAdjBatch("ITN_LOOSE") = DirectCast(cAdjBatch.FindControl("txtLQty"), HtmlInputText).Value
                            drAdjBatch("ITN_PRATE") = DirectCast(cAdjBatch.FindControl("txtRate"), HtmlInputText).Value
                            drAdjBatch("ITN_MRP") = DirectCast(cAdjBatch.FindControl("txtMRP"), HtmlInputText).Value
                            drAdjBatch("PQTY") = DirectCast(cAdjBatch.FindControl("txtPQty"), HtmlInputText).Value
                            drAdjBatch("PLQTY") = DirectCast(cAdjBatch.FindControl("txtPLQty"), HtmlInputText).Value
                            drAdjBatch("TXC_DESC") = DirectCast(cAdjBatch.FindControl("txtTax"), HtmlInputText).Value
                            drAdjBatch("PSC_DESC") = DirectCast(cAdjBatch.FindControl("txtStore"), HtmlInputText).Value
                            drAdjBatch("REMARKS") = DirectCast(cAdjBatch.FindControl("txtRemarks"), HtmlInputText).Value


                            drAdjBatch("SAVED") = DirectCast(cAdjBatch.FindControl("hidSaved"), HtmlInputHidden).Value
                            drAdjBatch("ITC_TYPE") = DirectCast(cAdjBatch.FindControl("hidItcType"), HtmlInputHidden).Value
                            drAdjBatch("ITC_NEW") = DirectCast(cAdjBatch.FindControl("hidItcNew"), HtmlInputHidden).Value

                            drAdjBatch("ITC_BREAKABLE") = DirectCast(cAdjBatch.FindControl("hidBreakable"), HtmlInputHidden).Value
                            drAdjBatch("ITN_BREAKQTY") = DirectCast(cAdjBatch.FindControl("hidBreakableQty"), HtmlInputHidden).Value
                            drAdjBatch("ITC_FLAG") = DirectCast(cAdjBatch.FindControl("hidItcFlag"), HtmlInputHidden).Value
                            dtAdjBatch.Rows.Add(drAdjBatch)
                        Next

                        drCatItem("BatchDetails") = dtAdjBatch

                        dtCatItem.Rows.Add(drCatItem)
                    End With
                    ' Commits all added rows to Unchanged state before the table becomes the outer
                    ' repeater's DataSource.
                    dtCatItem.AcceptChanges()
                    RptrAdjustItem.DataSource = dtCatItem
                    RptrAdjustItem.DataBind()
                    Dim cAdjItem As RepeaterItem
                    Dim RptrAdjBatchForItem As Repeater
                    ' Binding the outer repeater creates fresh items with empty inner repeaters,
                    ' so each one is bound here to its own BatchDetails table.
                    For Each cAdjItem In RptrAdjustItem.Items
                        RptrAdjBatchForItem = DirectCast(cAdjItem.FindControl("RptrAdjBatch"), Repeater)
                        ' Matches each freshly bound item to its data row by trimmed hdnItCode and
                        ' takes the first match. If no row matches, the (0) index throws and the
                        ' Catch logs it.
                        RptrAdjBatchForItem.DataSource = DirectCast(dtCatItem.Select("ItemCode='" & DirectCast(cAdjItem.FindControl("hdnItCode"), HtmlInputHidden).Value.Trim & "'")(0)("BatchDetails"), DataTable)
                        RptrAdjBatchForItem.DataBind()
                    Next
                Case "EditBatch"

                    ' Records which item is being edited, taken from the command argument, so it
                    ' is available on a later postback.
                    hdnTempItemCode.Value = e.CommandArgument
                    ' Builds an empty table with the same batch schema. It is filled only from the
                    ' clicked item's nested repeater, not from the database.
                    dtBatch = New DataTable
                    dtBatch.Columns.Add("Slno")
                    dtBatch.Columns.Add("IT_CODE")
                    dtBatch.Columns.Add("ITC_SLNO")
                    dtBatch.Columns.Add("SU_CODE")
                    dtBatch.Columns.Add("ITC_DOCNO")
                    dtBatch.Columns.Add("ITD_DOCDT")
                    dtBatch.Columns.Add("ITC_DOCTYPE")
                    dtBatch.Columns.Add("ITN_STRIP")
                    dtBatch.Columns.Add("ITN_PACK")
                    dtBatch.Columns.Add("TX_CODE")
                    dtBatch.Columns.Add("ST_CODE")
                    dtBatch.Columns.Add("ITC_MRPTYPE")
                    dtBatch.Columns.Add("ITC_PURTYPE")
                    dtBatch.Columns.Add("ITN_ORIGINALMRP")
                    dtBatch.Columns.Add("SUC_NAME")
                    dtBatch.Columns.Add("BATCH")
                    dtBatch.Columns.Add("ITD_EXPDATE")
                    dtBatch.Columns.Add("ITN_QTY")
                    dtBatch.Columns.Add("ITN_LOOSE")
                    dtBatch.Columns.Add("ITN_PRATE")
                    dtBatch.Columns.Add("ITN_MRP")
                    dtBatch.Columns.Add("PQTY")
                    dtBatch.Columns.Add("PLQTY")
                    dtBatch.Columns.Add("TXC_DESC")
                    dtBatch.Columns.Add("PSC_DESC")
                    dtBatch.Columns.Add("REMARKS")
                    dtBatch.Columns.Add("ITC_TYPE")
                    dtBatch.Columns.Add("ITC_NEW")
                    dtBatch.Columns.Add("SAVED")
                    dtBatch.Columns.Add("REMOVED")
                    dtBatch.Columns.Add("ITC_BREAKABLE")
                    dtBatch.Columns.Add("ITN_BREAKQTY")
                    dtBatch.Columns.Add("ITC_FLAG")
                    Dim cAdjItem1 As RepeaterItem
                    Dim dr1 As DataRow
                    Dim r1 As Repeater
                    Dim cAdjBatchBatch1 As RepeaterItem
                    For Each cAdjItem1 In RptrAdjustItem.Items
                        ' Compares the command argument with each item's trimmed hdnItCode. The
                        ' first match supplies the batch lines, and Exit For stops the search, so
                        ' a repeated code would only ever edit its first occurrence.
                        If e.CommandArgument = DirectCast(cAdjItem1.FindControl("hdnItCode"), HtmlInputHidden).Value.Trim Then
                            r1 = cAdjItem1.FindControl("RptrAdjBatch")
                            For Each cAdjBatchBatch1 In r1.Items
                                dr1 = dtBatch.NewRow
                                dr1("SLNO") = DirectCast(cAdjBatchBatch1.FindControl("hidSlno"), HtmlInputHidden).Value
                                dr1("IT_CODE") = DirectCast(cAdjBatchBatch1.FindControl("hidItCode"), HtmlInputHidden).Value
                                dr1("ITC_SLNO") = DirectCast(cAdjBatchBatch1.FindControl("hidItcSlno"), HtmlInputHidden).Value
                                dr1("SU_CODE") = DirectCast(cAdjBatchBatch1.FindControl("hidSuCode"), HtmlInputHidden).Value
                                dr1("ITC_DOCNO") = DirectCast(cAdjBatchBatch1.FindControl("hidDocNo"), HtmlInputHidden).Value
                                dr1("ITD_DOCDT") = DirectCast(cAdjBatchBatch1.FindControl("hidDocDate"), HtmlInputHidden).Value
                                dr1("ITC_DOCTYPE") = DirectCast(cAdjBatchBatch1.FindControl("hidDocType"), HtmlInputHidden).Value
                                dr1("ITN_STRIP") = DirectCast(cAdjBatchBatch1.FindControl("hidStrip"), HtmlInputHidden).Value
                                dr1("ITN_PACK") = DirectCast(cAdjBatchBatch1.FindControl("hidPack"), HtmlInputHidden).Value
                                dr1("TX_CODE") = DirectCast(cAdjBatchBatch1.FindControl("hidTxCode"), HtmlInputHidden).Value
                                dr1("ST_CODE") = DirectCast(cAdjBatchBatch1.FindControl("hidStCode"), HtmlInputHidden).Value
                                dr1("ITC_MRPTYPE") = DirectCast(cAdjBatchBatch1.FindControl("hidMrpType"), HtmlInputHidden).Value
                                dr1("ITC_PURTYPE") = DirectCast(cAdjBatchBatch1.FindControl("hidPurType"), HtmlInputHidden).Value
                                dr1("ITN_ORIGINALMRP") = DirectCast(cAdjBatchBatch1.FindControl("hidOrgMRP"), HtmlInputHidden).Value
                                dr1("SUC_NAME") = DirectCast(cAdjBatchBatch1.FindControl("txtSupplier"), HtmlInputText).Value
                                dr1("BATCH") = DirectCast(cAdjBatchBatch1.FindControl("txtBatch"), HtmlInputText).Value
                                dr1("ITD_EXPDATE") = DirectCast(cAdjBatchBatch1.FindControl("txtExpDate"), HtmlInputText).Value
                                dr1("ITN_QTY") = DirectCast(cAdjBatchBatch1.FindControl("txtQty"), HtmlInputText).Value
                                dr1("ITN_LOOSE") = DirectCast(cAdjBatchBatch1.FindControl("txtLQty"), HtmlInputText).Value
                                dr1("ITN_PRATE") = DirectCast(cAdjBatchBatch1.FindControl("txtRate"), HtmlInputText).Value
                                dr1("ITN_MRP") = DirectCast(cAdjBatchBatch1.FindControl("txtMRP"), HtmlInputText).Value
                                dr1("PQTY") = DirectCast(cAdjBatchBatch1.FindControl("txtPQty"), HtmlInputText).Value
                                dr1("PLQTY") = DirectCast(cAdjBatchBatch1.FindControl("txtPLQty"), HtmlInputText).Value
                                dr1("TXC_DESC") = DirectCast(cAdjBatchBatch1.FindControl("txtTax"), HtmlInputText).Value
                                dr1("PSC_DESC") = DirectCast(cAdjBatchBatch1.FindControl("txtStore"), HtmlInputText).Value
                                dr1("REMARKS") = DirectCast(cAdjBatchBatch1.FindControl("txtRemarks"), HtmlInputText).Value

                                dr1("SAVED") = DirectCast(cAdjBatchBatch1.FindControl("hidSaved"), HtmlInputHidden).Value
                                dr1("ITC_TYPE") = DirectCast(cAdjBatchBatch1.FindControl("hidItcType"), HtmlInputHidden).Value
                                dr1("ITC_NEW") = DirectCast(cAdjBatchBatch1.FindControl("hidItcNew"), HtmlInputHidden).Value

                                dr1("ITC_BREAKABLE") = DirectCast(cAdjBatchBatch1.FindControl("hidBreakable"), HtmlInputHidden).Value
                                dr1("ITN_BREAKQTY") = DirectCast(cAdjBatchBatch1.FindControl("hidBreakableQty"), HtmlInputHidden).Value

                                dr1("ITC_FLAG") = DirectCast(cAdjBatchBatch1.FindControl("hidItcFlag"), HtmlInputHidden).Value
                                dtBatch.Rows.Add(dr1)
                                ' Commits each row as soon as it is added; the result is the same
                                ' as one AcceptChanges after the loop.
                                dtBatch.AcceptChanges()
                            Next
                            Exit For
                        End If
                    Next

                    ' Binds the popup grid to the lines just copied. Any quantities the user
                    ' already typed on that item reappear for editing.
                    rptBatchdetails.DataSource = dtBatch
                    rptBatchdetails.DataBind()
                    ' Item-level hidden fields are reloaded from the first copied line. If no item
                    ' matched the argument, dtBatch is empty and Rows(0) throws, which the Catch
                    ' logs.
                    hdnTempBreakableQty.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_BREAKQTY")), "N", dtBatch.Rows(0).Item("ITN_BREAKQTY"))
                    hdnTempBreakable.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITC_BREAKABLE")), "N", dtBatch.Rows(0).Item("ITC_BREAKABLE"))
                    hdnTempMRP.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_MRP")), 0, dtBatch.Rows(0).Item("ITN_MRP"))
                    hdnTempPRate.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_PRATE")), 0, dtBatch.Rows(0).Item("ITN_PRATE"))
                    hdnTempStrip.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_STRIP")), 1, dtBatch.Rows(0).Item("ITN_STRIP"))
                    hdnTempPack.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITN_PACK")), 1, dtBatch.Rows(0).Item("ITN_PACK"))
                    hdnTempMRPType.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITC_MRPTYPE")), "", dtBatch.Rows(0).Item("ITC_MRPTYPE"))
                    hdnTempPurType.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("ITC_PURTYPE")), "", dtBatch.Rows(0).Item("ITC_PURTYPE"))
                    hdnItCode.Value = IIf(IsDBNull(dtBatch.Rows(0).Item("IT_CODE")), "", dtBatch.Rows(0).Item("IT_CODE"))
                    dtCatItem.Clear()
                    ' Item, alias and category names for the header come from GetCategoryForItem
                    ' on a fresh IndentBLL, keyed by the hdnItCode just set. This call also needs
                    ' at least one row back.
                    Dim cls As New IndentBLL
                    dtCatItem = cls.GetCategoryForItem(hdnItCode.Value)
                    Dim temphelp1 As String = "<table width='75%'>"
                    temphelp1 = temphelp1 & "<tr>"
                    temphelp1 = temphelp1 & "<td style='color:black;'>Item :</td><td>" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dtCatItem.Rows(0).Item("ITC_DESC")), "", dtCatItem.Rows(0).Item("ITC_DESC")))) & "</td>"
                    temphelp1 = temphelp1 & "<td style='color:black;'>Alias :</td><td>" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dtCatItem.Rows(0).Item("ITC_ALIAS")), "", dtCatItem.Rows(0).Item("ITC_ALIAS")))) & "</td>"
                    temphelp1 = temphelp1 & "</tr>"
                    temphelp1 = temphelp1 & "<tr>"
                    temphelp1 = temphelp1 & "<td style='color:black;'>Category :</td><td>" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(dtCatItem.Rows(0).Item("MCC_DESC")), "", dtCatItem.Rows(0).Item("MCC_DESC")))) & "</td>"
                    If hdnTempBreakable.Value = "Y" Then
                        temphelp1 = temphelp1 & "<td style='color:black;'>Breakable :</td><td>" & HttpUtility.HtmlEncode(hdnTempBreakableQty.Value) & "</td>"
                    Else
                        temphelp1 = temphelp1 & "<td></td><td></td>"
                    End If
                    temphelp1 = temphelp1 & "</tr>"
                    temphelp1 = temphelp1 & "</table>"
                    divDetails.InnerHtml = temphelp1
                    ' Only divBatchDetails is made visible here; divNillBatchDetails is left as it
                    ' is.
                    divBatchDetails.Visible = True
                Case "ClearTxt"
                    ' Client script removes both popup divs from the page, and the server then
                    ' blanks every footer field so a new item can be picked.
                    _genfun.RunScript(Me, "$('#divBatchDetails').remove();$('#divNillBatchDetails').remove();", True)
                    With RptrAdjustItem.Controls(RptrAdjustItem.Controls.Count - 1).Controls(0)
                        DirectCast(.FindControl("hdnFootItCode"), HtmlInputHidden).Value = ""
                        DirectCast(.FindControl("hdnFootCatCode"), HtmlInputHidden).Value = ""
                        DirectCast(.FindControl("txt_ItemCategory"), HtmlInputText).Value = ""
                        DirectCast(.FindControl("txt_ItemAlias"), HtmlInputText).Value = ""
                        DirectCast(.FindControl("txt_Item"), HtmlInputText).Value = ""
                        Dim RptrFootAdjBatch As Repeater
                        RptrFootAdjBatch = DirectCast(.FindControl("RptrFootAdjBatch"), Repeater)
                        ' Binding to Nothing empties the footer batch repeater, dropping any batch
                        ' lines entered for the previous item.
                        RptrFootAdjBatch.DataSource = Nothing
                        RptrFootAdjBatch.DataBind()
                    End With
                ' The list is rebuilt without the item whose code matches the argument, and the
                ' remaining rows are renumbered from 1. If no code matches, the list is simply
                ' rebuilt and renumbered.
                ' Each remaining row's nested batch repeater is then rebound from its own
                ' BatchDetails table, so it keeps its batch lines.
                Case "DeleteRow"
                    Dim cAdjItem As RepeaterItem
                    For Each cAdjItem In RptrAdjustItem.Items
                        ' The kept items are those whose trimmed hdnItCode differs from the
                        ' command argument. The comparison is between an Object argument and a
                        ' String, resolved by VB's late binding.
                        If e.CommandArgument <> DirectCast(cAdjItem.FindControl("hdnItCode"), HtmlInputHidden).Value.Trim Then

                            drCatItem = dtCatItem.NewRow
                            slno = slno + 1
                            drCatItem("SlNo") = slno
                            drCatItem("CatCode") = DirectCast(cAdjItem.FindControl("hdnCatCode"), HtmlInputHidden).Value
                            drCatItem("ItemCode") = DirectCast(cAdjItem.FindControl("hdnItCode"), HtmlInputHidden).Value
                            drCatItem("Item") = DirectCast(cAdjItem.FindControl("hdnItName"), HtmlInputHidden).Value
                            drCatItem("ItemAlias") = DirectCast(cAdjItem.FindControl("hdnItAlias"), HtmlInputHidden).Value

                            drCatItem("Category") = DirectCast(cAdjItem.FindControl("hdnCatName"), HtmlInputHidden).Value
                            ' Each kept item gets its own fresh batch table with the same schema
                            ' as in AddRow, filled from that item's nested repeater.
                            dtAdjBatch = New DataTable
                            dtAdjBatch.Columns.Add("SLNO")
                            dtAdjBatch.Columns.Add("IT_CODE")
                            dtAdjBatch.Columns.Add("ITC_SLNO")
                            dtAdjBatch.Columns.Add("SU_CODE")
                            dtAdjBatch.Columns.Add("ITC_DOCNO")
                            dtAdjBatch.Columns.Add("ITD_DOCDT")
                            dtAdjBatch.Columns.Add("ITC_DOCTYPE")
                            dtAdjBatch.Columns.Add("ITN_STRIP")
                            dtAdjBatch.Columns.Add("ITN_PACK")
                            dtAdjBatch.Columns.Add("TX_CODE")
                            dtAdjBatch.Columns.Add("ST_CODE")
                            dtAdjBatch.Columns.Add("ITC_MRPTYPE")
                            dtAdjBatch.Columns.Add("ITC_PURTYPE")
                            dtAdjBatch.Columns.Add("ITN_ORIGINALMRP")
                            dtAdjBatch.Columns.Add("SUC_NAME")
                            dtAdjBatch.Columns.Add("BATCH")
                            dtAdjBatch.Columns.Add("ITD_EXPDATE")
                            dtAdjBatch.Columns.Add("ITN_QTY")
                            dtAdjBatch.Columns.Add("ITN_LOOSE")
                            dtAdjBatch.Columns.Add("ITN_PRATE")
                            dtAdjBatch.Columns.Add("ITN_MRP")
                            dtAdjBatch.Columns.Add("PQTY")
                            dtAdjBatch.Columns.Add("PLQTY")
                            dtAdjBatch.Columns.Add("TXC_DESC")
                            dtAdjBatch.Columns.Add("PSC_DESC")
                            dtAdjBatch.Columns.Add("REMARKS")
                            dtAdjBatch.Columns.Add("ITC_TYPE")
                            dtAdjBatch.Columns.Add("ITC_NEW")
                            dtAdjBatch.Columns.Add("SAVED")
                            dtAdjBatch.Columns.Add("REMOVED")
                            dtAdjBatch.Columns.Add("ITC_BREAKABLE")
                            dtAdjBatch.Columns.Add("ITN_BREAKQTY")
                            dtAdjBatch.Columns.Add("ITC_FLAG")

                            Dim RptrAdjBatch As RepeaterItemCollection
                            Dim drAdjBatch As DataRow
                            Dim cAdjBatch As RepeaterItem
                            RptrAdjBatch = DirectCast(cAdjItem.FindControl("RptrAdjBatch"), Repeater).Items
                            For Each cAdjBatch In RptrAdjBatch
                                drAdjBatch = dtAdjBatch.NewRow
                                drAdjBatch("SLNO") = DirectCast(cAdjBatch.FindControl("hidSlno"), HtmlInputHidden).Value
                                drAdjBatch("IT_CODE") = DirectCast(cAdjBatch.FindControl("hidItCode"), HtmlInputHidden).Value
                                drAdjBatch("ITC_SLNO") = DirectCast(cAdjBatch.FindControl("hidItcSlno"), HtmlInputHidden).Value
                                drAdjBatch("SU_CODE") = DirectCast(cAdjBatch.FindControl("hidSuCode"), HtmlInputHidden).Value
                                drAdjBatch("ITC_DOCNO") = DirectCast(cAdjBatch.FindControl("hidDocNo"), HtmlInputHidden).Value
                                drAdjBatch("ITD_DOCDT") = DirectCast(cAdjBatch.FindControl("hidDocDate"), HtmlInputHidden).Value
                                drAdjBatch("ITC_DOCTYPE") = DirectCast(cAdjBatch.FindControl("hidDocType"), HtmlInputHidden).Value
                                drAdjBatch("ITN_STRIP") = DirectCast(cAdjBatch.FindControl("hidStrip"), HtmlInputHidden).Value
                                drAdjBatch("ITN_PACK") = DirectCast(cAdjBatch.FindControl("hidPack"), HtmlInputHidden).Value
                                drAdjBatch("TX_CODE") = DirectCast(cAdjBatch.FindControl("hidTxCode"), HtmlInputHidden).Value
                                drAdjBatch("ST_CODE") = DirectCast(cAdjBatch.FindControl("hidStCode"), HtmlInputHidden).Value
                                drAdjBatch("ITC_MRPTYPE") = DirectCast(cAdjBatch.FindControl("hidMrpType"), HtmlInputHidden).Value
                                drAdjBatch("ITC_PURTYPE") = DirectCast(cAdjBatch.FindControl("hidPurType"), HtmlInputHidden).Value
                                drAdjBatch("ITN_ORIGINALMRP") = DirectCast(cAdjBatch.FindControl("hidOrgMRP"), HtmlInputHidden).Value
                                drAdjBatch("SUC_NAME") = DirectCast(cAdjBatch.FindControl("txtSupplier"), HtmlInputText).Value
                                drAdjBatch("BATCH") = DirectCast(cAdjBatch.FindControl("txtBatch"), HtmlInputText).Value
                                drAdjBatch("ITD_EXPDATE") = DirectCast(cAdjBatch.FindControl("txtExpDate"), HtmlInputText).Value
                                drAdjBatch("ITN_QTY") = DirectCast(cAdjBatch.FindControl("txtQty"), HtmlInputText).Value
                                drAdjBatch("ITN_LOOSE") = DirectCast(cAdjBatch.FindControl("txtLQty"), HtmlInputText).Value
                                drAdjBatch("ITN_PRATE") = DirectCast(cAdjBatch.FindControl("txtRate"), HtmlInputText).Value
                                drAdjBatch("ITN_MRP") = DirectCast(cAdjBatch.FindControl("txtMRP"), HtmlInputText).Value
                                drAdjBatch("PQTY") = DirectCast(cAdjBatch.FindControl("txtPQty"), HtmlInputText).Value
                                drAdjBatch("PLQTY") = DirectCast(cAdjBatch.FindControl("txtPLQty"), HtmlInputText).Value
                                drAdjBatch("TXC_DESC") = DirectCast(cAdjBatch.FindControl("txtTax"), HtmlInputText).Value
                                drAdjBatch("PSC_DESC") = DirectCast(cAdjBatch.FindControl("txtStore"), HtmlInputText).Value
                                drAdjBatch("REMARKS") = DirectCast(cAdjBatch.FindControl("txtRemarks"), HtmlInputText).Value
                                drAdjBatch("ITC_BREAKABLE") = DirectCast(cAdjBatch.FindControl("hidBreakable"), HtmlInputHidden).Value
                                drAdjBatch("ITN_BREAKQTY") = DirectCast(cAdjBatch.FindControl("hidBreakableQty"), HtmlInputHidden).Value
                                drAdjBatch("SAVED") = DirectCast(cAdjBatch.FindControl("hidSaved"), HtmlInputHidden).Value
                                drAdjBatch("ITC_TYPE") = DirectCast(cAdjBatch.FindControl("hidItcType"), HtmlInputHidden).Value
                                drAdjBatch("ITC_NEW") = DirectCast(cAdjBatch.FindControl("hidItcNew"), HtmlInputHidden).Value
                                drAdjBatch("ITC_FLAG") = DirectCast(cAdjBatch.FindControl("hidItcFlag"), HtmlInputHidden).Value
                                dtAdjBatch.Rows.Add(drAdjBatch)
                            Next

                            drCatItem("BatchDetails") = dtAdjBatch

                            dtCatItem.Rows.Add(drCatItem)
                        End If
                    Next
                    dtCatItem.AcceptChanges()
                    RptrAdjustItem.DataSource = dtCatItem
                    RptrAdjustItem.DataBind()
                    For Each cAdjItem In RptrAdjustItem.Items
                        ' Inner repeaters are matched to data rows by ItemIndex, not by item code.
                        ' This works because binding creates one repeater item per row in table
                        ' order, so row k feeds item k.
                        DirectCast(cAdjItem.FindControl("RptrAdjBatch"), Repeater).DataSource = DirectCast(dtCatItem.Rows(cAdjItem.ItemIndex)("BatchDetails"), DataTable)
                        DirectCast(cAdjItem.FindControl("RptrAdjBatch"), Repeater).DataBind()
                    Next

            End Select
        Catch ex As Exception
            ' Logs the method name, the exception message and the request's raw URL, then returns.
            ' No error is shown to the user from this handler.
            _genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub


End Class
