' Runs the batch-details popup of the stock adjustment page. rptBatchdetails lists an item's
' batches, and the user types pack and loose adjustment quantities into them. On confirm, every
' row is checked and copied into a DataTable, which is then bound to the nested batch repeater of
' the matching item row in RptrAdjustItem, or to the footer's batch repeater.
' initializeInnerRepeater binds the popup to an empty table, and ItemDataBound sets which controls
' each row enables and fills the footer from the hdnTemp hidden fields. Those hdnTemp fields are
' shared state: the footer bind reads them and the confirm handler clears them, so the footer has
' to be bound while they still hold the chosen item's values.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Web
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports CylazaFx40.Sysatro.CAS.Domain

Partial Class Indent_OutletStockAdjustment
    Inherits System.Web.UI.Page

#Region "INNER REPEATER"
    ''' <summary>
    ''' Works in two passes over the popup rows. The first pass only counts rows with a non-zero
    ''' quantity. The second builds the table and checks each row. Any failed check shows a warning
    ''' and leaves with Exit Sub before anything is bound, so the popup stays open with the user's
    ''' input intact.
    ''' </summary>
    Protected Sub btnAddBatchDetails_ServerClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBatchDetails.ServerClick
        Dim dtbScbFilter As New DataTable

        Try
            ' Columns are added by name only, so they hold strings, and Val results are stored as
            ' their text. The set matches initializeInnerRepeater's, plus ITC_FLAG.
            dtbScbFilter.Columns.Add("SLNO")
            dtbScbFilter.Columns.Add("IT_CODE")
            dtbScbFilter.Columns.Add("ITC_SLNO")
            dtbScbFilter.Columns.Add("SU_CODE")
            dtbScbFilter.Columns.Add("ITC_DOCNO")
            dtbScbFilter.Columns.Add("ITD_DOCDT")
            dtbScbFilter.Columns.Add("ITC_DOCTYPE")
            dtbScbFilter.Columns.Add("ITN_STRIP")
            dtbScbFilter.Columns.Add("ITN_PACK")
            dtbScbFilter.Columns.Add("TX_CODE")
            dtbScbFilter.Columns.Add("ST_CODE")
            dtbScbFilter.Columns.Add("ITC_MRPTYPE")
            dtbScbFilter.Columns.Add("ITC_PURTYPE")
            dtbScbFilter.Columns.Add("ITN_ORIGINALMRP")
            dtbScbFilter.Columns.Add("SUC_NAME")
            dtbScbFilter.Columns.Add("BATCH")
            dtbScbFilter.Columns.Add("ITD_EXPDATE")
            dtbScbFilter.Columns.Add("ITN_QTY")
            dtbScbFilter.Columns.Add("ITN_LOOSE")
            dtbScbFilter.Columns.Add("ITN_PRATE")
            dtbScbFilter.Columns.Add("ITN_MRP")
            dtbScbFilter.Columns.Add("PQTY")
            dtbScbFilter.Columns.Add("PLQTY")
            dtbScbFilter.Columns.Add("TXC_DESC")
            dtbScbFilter.Columns.Add("PSC_DESC")
            dtbScbFilter.Columns.Add("REMARKS")
            dtbScbFilter.Columns.Add("ITC_TYPE")
            dtbScbFilter.Columns.Add("ITC_NEW")
            dtbScbFilter.Columns.Add("SAVED")
            dtbScbFilter.Columns.Add("REMOVED")
            dtbScbFilter.Columns.Add("ITC_BREAKABLE")
            dtbScbFilter.Columns.Add("ITN_BREAKQTY")
            dtbScbFilter.Columns.Add("ITC_FLAG")

            With rptBatchdetails
                Dim IntCbo, RetVal As Integer
                Dim LooseQty, PackQty As String
                dtbScbFilter.Clear()

                RetVal = 0
                For IntCbo = 0 To rptBatchdetails.Items.Count - 1
                    PackQty = CType(.Items(IntCbo).FindControl("txtPQty"), HtmlInputText).Value.Trim
                    LooseQty = CType(.Items(IntCbo).FindControl("txtPLQty"), HtmlInputText).Value.Trim


                    ' A row counts only if a field is non-blank and its Val is non-zero. For
                    ' example, "0" with "" counts nothing, "abc" gives Val 0 and counts nothing,
                    ' and "2x" gives Val 2 and counts.
                    If (CType(.Items(IntCbo).FindControl("txtPQty"), HtmlInputText).Value.Trim.Length) <> 0 Or (CType(.Items(IntCbo).FindControl("txtPLQty"), HtmlInputText).Value.Trim.Length) <> 0 Then
                        If (CDbl(Val(CType(.Items(IntCbo).FindControl("txtPQty"), HtmlInputText).Value.Trim)) <> 0) Or (CDbl(Val(CType(.Items(IntCbo).FindControl("txtPLQty"), HtmlInputText).Value.Trim)) <> 0) Then
                            RetVal = RetVal + 1
                        End If
                    End If
                Next

                ' If no row carries a quantity, the user is warned and nothing is copied or bound.
                If RetVal = 0 Then
                    _genfun.RunScript(Me, "ShowError('Warning','Adjustment quantity not entered');", False)
                    CType(.FindControl("txt_Item"), HtmlInputText).Focus()
                    Exit Sub
                End If

            End With
            With rptBatchdetails
                Dim rowDt As DataRow
                Dim IntCbo As Integer
                Dim ItmQty, ItmLQty As Double
                dtbScbFilter.Clear()
                Dim i As Integer = 0
                For IntCbo = 0 To rptBatchdetails.Items.Count - 1
                    rowDt = dtbScbFilter.NewRow()
                    ' SLNO is renumbered from 1 in display order each time, whatever numbers the
                    ' rows had before.
                    i = i + 1
                    rowDt("SLNO") = i
                    rowDt("IT_CODE") = CType(.Items(IntCbo).FindControl("hidItCode"), HtmlInputHidden).Value
                    rowDt("ITC_SLNO") = CType(.Items(IntCbo).FindControl("hidItcSlno"), HtmlInputHidden).Value
                    rowDt("BATCH") = CType(.Items(IntCbo).FindControl("txtBatch"), HtmlInputText).Value
                    rowDt("SU_CODE") = CType(.Items(IntCbo).FindControl("hidSuCode"), HtmlInputHidden).Value
                    rowDt("TX_CODE") = CType(.Items(IntCbo).FindControl("hidTxCode"), HtmlInputHidden).Value
                    rowDt("ST_CODE") = CType(.Items(IntCbo).FindControl("hidStCode"), HtmlInputHidden).Value
                    rowDt("ITN_QTY") = Val(CType(.Items(IntCbo).FindControl("txtQty"), HtmlInputText).Value)
                    rowDt("ITN_LOOSE") = Val(CType(.Items(IntCbo).FindControl("txtLQty"), HtmlInputText).Value)
                    rowDt("ITC_TYPE") = CType(.Items(IntCbo).FindControl("ddlAdjustType"), DropDownList).SelectedItem.Value
                    rowDt("ITC_NEW") = CType(.Items(IntCbo).FindControl("hidItcNew"), HtmlInputHidden).Value
                    rowDt("ITC_BREAKABLE") = CType(.Items(IntCbo).FindControl("hidBreakable"), HtmlInputHidden).Value
                    rowDt("ITN_BREAKQTY") = CType(.Items(IntCbo).FindControl("hidBreakableQty"), HtmlInputHidden).Value

                    ' The loose quantity may not exceed the pack's break quantity; with a break
                    ' qty of 10, a loose entry of 12 is rejected. A blank break quantity gives Val
                    ' 0, so any positive loose entry is then rejected.
                    If Val(CType(.Items(IntCbo).FindControl("txtPLQty"), HtmlInputText).Value) > 0 Then
                        If Val(CType(.Items(IntCbo).FindControl("txtPLQty"), HtmlInputText).Value) > Val(rowDt("ITN_BREAKQTY")) Then
                            _genfun.RunScript(Me, "ShowError('Warning','Item Loose Qty Cannot be greater than Breakable Qty');", False)
                            CType(.Items(IntCbo).FindControl("txtPLQty"), HtmlInputText).Focus()
                            Exit Sub
                        End If
                    End If

                    ' Rows whose two quantity fields are both blank, or both zero, are marked
                    ' ITC_NEW "OTHR" and skip every check below. PQTY and PLQTY stay unset for
                    ' them, but the row is still added to the table.
                    If (CType(.Items(IntCbo).FindControl("txtPQty"), HtmlInputText).Value.Length = 0 And CType(.Items(IntCbo).FindControl("txtPLQty"), HtmlInputText).Value.Length = 0) Then
                        rowDt("ITC_NEW") = "OTHR"
                    ElseIf (CDbl(Val(CType(.Items(IntCbo).FindControl("txtPQty"), HtmlInputText).Value.Trim)) = 0 And CDbl(Val(CType(.Items(IntCbo).FindControl("txtPLQty"), HtmlInputText).Value.Trim)) = 0) Then
                        rowDt("ITC_NEW") = "OTHR"
                    Else
                        rowDt("PQTY") = Val(CType(.Items(IntCbo).FindControl("txtPQty"), HtmlInputText).Value)
                        rowDt("PLQTY") = Val(CType(.Items(IntCbo).FindControl("txtPLQty"), HtmlInputText).Value)

                        ' Both totals are in loose units, with a break quantity of zero counted as
                        ' 1 so packs still count. Example: ITN_QTY 3, ITN_LOOSE 5, break qty 10,
                        ' PQTY 2 and PLQTY 4 give ItmLQty 3*10+5 = 35 and ItmQty 2*10+4 = 24.
                        ItmLQty = Val(rowDt("ITN_QTY")) * Val(IIf(rowDt("ITN_BREAKQTY") = 0, 1, rowDt("ITN_BREAKQTY"))) + Val(rowDt("ITN_LOOSE"))
                        ItmQty = Val(rowDt("PQTY")) * Val(IIf(rowDt("ITN_BREAKQTY") = 0, 1, rowDt("ITN_BREAKQTY"))) + Val(rowDt("PLQTY"))

                        ' For adjust type "S", the requested total may not exceed what is on hand.
                        ' With the numbers above, 24 against 35 passes, while PQTY 4 gives 4*10+4
                        ' = 44 and is rejected.
                        If rowDt("ITC_TYPE") = "S" And Val(ItmQty) > Val(ItmLQty) Then
                            _genfun.RunScript(Me, "ShowError('Warning','Qty Must be less than QOH,while adjusting to short');", False)
                            CType(.Items(IntCbo).FindControl("txtPQty"), HtmlInputText).Focus()
                            Exit Sub
                        End If

                        ' Supplier, tax and store codes are required only on rows that carry a
                        ' quantity; blank rows reach the table without them.
                        If rowDt("SU_CODE") = "" Then
                            _genfun.RunScript(Me, "ShowError('Warning','Supplier Cannot be Blank ');", False)
                            Exit Sub
                        End If

                        If rowDt("TX_CODE") = "" Then
                            ' The batch text is JavaScript-encoded so a quote inside it cannot end
                            ' the ShowError string literal.
                            _genfun.RunScript(Me, "ShowError('Warning','Tax Cannot be Blank for the Batch : " & HttpUtility.JavaScriptStringEncode(Convert.ToString(rowDt("BATCH"))) & " ');", False)
                            Exit Sub
                        End If

                        If rowDt("ST_CODE") = "" Then
                            _genfun.RunScript(Me, "ShowError('Warning','Store Cannot be Blank for the Batch : " & HttpUtility.JavaScriptStringEncode(Convert.ToString(rowDt("BATCH"))) & " ');", False)
                            Exit Sub
                        End If
                    End If

                    ' These fields are copied for every row, OTHR rows included, so the bound
                    ' table keeps the whole popup list. Rate and MRP pass through Val, so
                    ' non-numeric text becomes 0.
                    rowDt("ITC_DOCNO") = CType(.Items(IntCbo).FindControl("hidDocNo"), HtmlInputHidden).Value
                    rowDt("ITD_DOCDT") = CType(.Items(IntCbo).FindControl("hidDocDate"), HtmlInputHidden).Value
                    rowDt("ITC_DOCTYPE") = CType(.Items(IntCbo).FindControl("hidDocType"), HtmlInputHidden).Value
                    rowDt("ITN_STRIP") = CType(.Items(IntCbo).FindControl("hidStrip"), HtmlInputHidden).Value
                    rowDt("ITN_PACK") = CType(.Items(IntCbo).FindControl("hidPack"), HtmlInputHidden).Value
                    rowDt("ITC_MRPTYPE") = CType(.Items(IntCbo).FindControl("hidMrpType"), HtmlInputHidden).Value
                    rowDt("ITC_PURTYPE") = CType(.Items(IntCbo).FindControl("hidPurType"), HtmlInputHidden).Value
                    rowDt("ITN_ORIGINALMRP") = CType(.Items(IntCbo).FindControl("hidOrgMRP"), HtmlInputHidden).Value
                    rowDt("SUC_NAME") = CType(.Items(IntCbo).FindControl("txtSupplier"), HtmlInputText).Value
                    rowDt("ITD_EXPDATE") = CType(.Items(IntCbo).FindControl("txtExpDate"), HtmlInputText).Value
                    rowDt("ITN_PRATE") = Val(CType(.Items(IntCbo).FindControl("txtRate"), HtmlInputText).Value)
                    rowDt("ITN_MRP") = Val(CType(.Items(IntCbo).FindControl("txtMRP"), HtmlInputText).Value)
                    rowDt("TXC_DESC") = CType(.Items(IntCbo).FindControl("txtTax"), HtmlInputText).Value
                    rowDt("PSC_DESC") = CType(.Items(IntCbo).FindControl("txtStore"), HtmlInputText).Value
                    rowDt("REMARKS") = CType(.Items(IntCbo).FindControl("txtRemarks"), HtmlTextArea).Value
                    rowDt("SAVED") = CType(.Items(IntCbo).FindControl("hidSaved"), HtmlInputHidden).Value
                    rowDt("REMOVED") = CType(.Items(IntCbo).FindControl("hidRemoved"), HtmlInputHidden).Value
                    rowDt("ITC_FLAG") = CType(.Items(IntCbo).FindControl("hidItcFlag"), HtmlInputHidden).Value
                    dtbScbFilter.Rows.Add(rowDt)
                Next
            End With

            ' A set hdnTempItemCode picks an existing item row. The rows go to the RptrAdjBatch
            ' inside the first RptrAdjustItem row whose hdnItCode matches, and the loop stops
            ' there. If no row matches, nothing is bound but the popup is still closed below.
            If Me.hdnTempItemCode.Value.Trim.Length > 0 Then
                For Each dataitem As RepeaterItem In RptrAdjustItem.Items

                    Dim ItemID1 As String
                    Dim rptItemDetails As Repeater
                    ItemID1 = CType(dataitem.FindControl("hdnItCode"), HtmlInputHidden).Value.Trim

                    If Me.hdnTempItemCode.Value.Trim = CType(dataitem.FindControl("hdnItCode"), HtmlInputHidden).Value.Trim Then

                        If dtbScbFilter.Rows.Count > 0 Then
                            rptItemDetails = dataitem.FindControl("RptrAdjBatch")
                            rptItemDetails.DataSource = dtbScbFilter
                            rptItemDetails.DataBind()
                            Exit For
                        End If
                    End If
                Next
            Else
                If dtbScbFilter.Rows.Count > 0 Then
                    ' With no temp item code, the last child control of RptrAdjustItem is taken as
                    ' its footer item, and RptrFootAdjBatch is searched for under that item's
                    ' first child.
                    Dim rptItemDetails As Repeater = RptrAdjustItem.Controls(RptrAdjustItem.Controls.Count - 1).Controls(0).FindControl("RptrFootAdjBatch")
                    rptItemDetails.DataSource = dtbScbFilter
                    rptItemDetails.DataBind()
                End If
            End If

            'Clear Temp screen for Inner data adding 
            hdnTempBreakableQty.Value = ""
            hdnTempBreakable.Value = ""
            ' The temp fields are cleared only after the bind above. The next footer bind of
            ' rptBatchdetails then starts empty: rate and MRP show as 0 and tax is blank until
            ' they are set again.
            hdnTempItemCode.Value = ""
            hdnTempBreakableQty.Value = ""
            hdnTempBreakable.Value = ""
            hdnTempMRP.Value = ""
            hdnTempPRate.Value = ""
            hdnTempStrip.Value = ""
            hdnTempPack.Value = ""
            hdnTempMRPType.Value = ""
            hdnTempPurType.Value = ""
            hdnItCode.Value = ""
            hdnTempTaxCode.Value = ""
            hdnTempTaxDesc.Value = ""
            ' The popup is hidden on the server side and the overlay is hidden by script, just as
            ' the close button does.
            divBatchDetails.Visible = False
            _genfun.RunScript(Me, "hideOverLayDiv('btnAddBatchDetails');", True)

        Catch ex As Exception
            ' Exceptions are only logged. The user gets no message, and the popup stays as it was
            ' when the error was thrown.
            _genfun.AddToLogFile("Method : " + System.Reflection.MethodInfo.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ' The batch popup's close image hides the popup for good, as the confirm above does.
    Protected Sub btnBatchClose_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles btnBatchClose.Click
        divBatchDetails.Visible = False
        _genfun.RunScript(Me, "hideOverLayDiv('btnBatchClose');", True)
    End Sub

    ''' <summary>
    ''' Gives a display date as dd/MM/yyyy text. DBNull, an empty string or any other type give "".
    ''' A Date is formatted directly, and a string is parsed as dd/MM/yyyy and re-emitted in that
    ''' form. This local GenFunction hides the page's _genfun field within this function.
    ''' </summary>
    Protected Function DateNullCheck(ByVal ObjDate As Object) As String
        Dim _genfun As New GenFunction
        Dim ReturnDate As String
        Dim dtdate As Date
        If (IsDBNull(ObjDate)) Then
            ReturnDate = ""
        Else
            If TypeOf ObjDate Is Date Then
                ReturnDate = _genfun.GetDateString(ObjDate, "dd/MM/yyyy")
            ElseIf TypeOf ObjDate Is String Then
                If ObjDate <> "" Then
                    Dim strDate As String = ObjDate
                    ' A string that will not parse shows the expiry warning, and Exit Function
                    ' then returns Nothing rather than "".
                    If _genfun.ConvertToDate(strDate, dtdate, "dd/MM/yyyy") = False Then
                        _genfun.RunScript(Me, "ShowError('Warning','Error in Expiry Date..')", False)
                        Exit Function
                    Else
                        ReturnDate = _genfun.GetDateString(dtdate, "dd/MM/yyyy")
                    End If
                End If
            Else
                ReturnDate = ""
            End If
        End If

        Return ReturnDate
    End Function

    ''' <summary>
    ''' Binds the popup to a table with columns and no rows, so only the header and footer templates
    ''' render. The footer bind runs the Footer branch of rptBatchdetails_ItemDataBound, which
    ''' copies the hdnTemp fields. Those fields have to be filled before this call for the footer to
    ''' show the item's rate, tax and break settings.
    ''' </summary>
    Public Sub initializeInnerRepeater()
        Dim dtbScbFilter As New DataTable

        Try
            dtbScbFilter.Columns.Add("SLNO")
            dtbScbFilter.Columns.Add("IT_CODE")
            dtbScbFilter.Columns.Add("ITC_SLNO")
            dtbScbFilter.Columns.Add("SU_CODE")
            dtbScbFilter.Columns.Add("ITC_DOCNO")
            dtbScbFilter.Columns.Add("ITD_DOCDT")
            dtbScbFilter.Columns.Add("ITC_DOCTYPE")
            dtbScbFilter.Columns.Add("ITN_STRIP")
            dtbScbFilter.Columns.Add("ITN_PACK")
            dtbScbFilter.Columns.Add("TX_CODE")
            dtbScbFilter.Columns.Add("ST_CODE")
            dtbScbFilter.Columns.Add("ITC_MRPTYPE")
            dtbScbFilter.Columns.Add("ITC_PURTYPE")
            dtbScbFilter.Columns.Add("ITN_ORIGINALMRP")
            dtbScbFilter.Columns.Add("SUC_NAME")
            dtbScbFilter.Columns.Add("BATCH")
            dtbScbFilter.Columns.Add("ITD_EXPDATE")
            dtbScbFilter.Columns.Add("ITN_QTY")
            dtbScbFilter.Columns.Add("ITN_LOOSE")
            dtbScbFilter.Columns.Add("ITN_PRATE")
            dtbScbFilter.Columns.Add("ITN_MRP")
            dtbScbFilter.Columns.Add("PQTY")
            dtbScbFilter.Columns.Add("PLQTY")
            dtbScbFilter.Columns.Add("TXC_DESC")
            dtbScbFilter.Columns.Add("PSC_DESC")
            dtbScbFilter.Columns.Add("REMARKS")
            dtbScbFilter.Columns.Add("ITC_TYPE")
            dtbScbFilter.Columns.Add("ITC_NEW")
            dtbScbFilter.Columns.Add("SAVED")
            dtbScbFilter.Columns.Add("REMOVED")
            dtbScbFilter.Columns.Add("ITC_BREAKABLE")
            dtbScbFilter.Columns.Add("ITN_BREAKQTY")

            rptBatchdetails.DataSource = dtbScbFilter
            rptBatchdetails.DataBind()

        Catch ex As Exception
            _genfun.AddToLogFile("Method : " + System.Reflection.MethodInfo.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Protected Sub rptBatchdetails_ItemDataBound(sender As Object, e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptBatchdetails.ItemDataBound
        If e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem Then
            ' A row whose hidSaved is 1 loses its delete and edit buttons. Every other row keeps
            ' them but has its adjust type locked. The hidden fields read here are the values the
            ' item template bound from the data row.
            If Val(CType(e.Item.FindControl("hidSaved"), HtmlInputHidden).Value) = 1 Then
                CType(e.Item.FindControl("imgDelete"), ImageButton).Visible = False
                CType(e.Item.FindControl("imgEdit"), ImageButton).Visible = False
            Else
                CType(e.Item.FindControl("ddlAdjustType"), DropDownList).Enabled = False
            End If

            ' Loose entry stays enabled only when breakable is "Y" and the break quantity is not
            ' "0". So Y with 10 is enabled, Y with 0 is disabled, and N is disabled. A blank break
            ' quantity with "Y" leaves it enabled. The value read is a string, so the IsDBNull
            ' test does not change the outcome.
            If IIf(IsDBNull(CType(e.Item.FindControl("hidBreakable"), HtmlInputHidden).Value), "N", CType(e.Item.FindControl("hidBreakable"), HtmlInputHidden).Value) = "Y" Then
                If (IIf(IsDBNull(CType(e.Item.FindControl("hidBreakableQty"), HtmlInputHidden).Value), "0", CType(e.Item.FindControl("hidBreakableQty"), HtmlInputHidden).Value) = "0") Then
                    CType(e.Item.FindControl("txtPLQty"), HtmlInputText).Disabled = True
                End If
            Else

                CType(e.Item.FindControl("txtPLQty"), HtmlInputText).Disabled = True
            End If

            ' Restores the row's adjust type and its MRP and purchase type selects from the hidden
            ' values the template bound.
            CType(e.Item.FindControl("ddlAdjustType"), DropDownList).SelectedValue = CType(e.Item.FindControl("hidItcType"), HtmlInputHidden).Value
            CType(e.Item.FindControl("cmbMrpType"), HtmlSelect).Value = CType(e.Item.FindControl("hidMrpType"), HtmlInputHidden).Value
            CType(e.Item.FindControl("cmbPurType"), HtmlSelect).Value = CType(e.Item.FindControl("hidPurType"), HtmlInputHidden).Value

        End If

        If e.Item.ItemType = ListItemType.Footer Then
            ' Rate and MRP take their decimal places from hidRateRound, with no digit grouping.
            ' For example, a rate of "1234.5" with a rounding of 2 shows "1234.50". CInt of a
            ' blank hidRateRound throws here, and this handler has no Try.
            CType(e.Item.FindControl("txtFootRate"), HtmlInputText).Value = FormatNumber(CType(Val(Me.hdnTempPRate.Value), Double), CInt(Me.hidRateRound.Value.Trim), TriState.UseDefault, TriState.UseDefault, TriState.False)
            CType(e.Item.FindControl("txtFootMrp"), HtmlInputText).Value = FormatNumber(CType(Val(Me.hdnTempMRP.Value), Double), CInt(Me.hidRateRound.Value.Trim), TriState.UseDefault, TriState.UseDefault, TriState.False)
            ' The new-batch expiry date defaults to the day after today, in dd/MM/yyyy.
            CType(e.Item.FindControl("txtFootExpDate"), HtmlInputText).Value = New GenFunction().GetDateString(Date.Now.AddDays(1), "dd/MM/yyyy")
            CType(e.Item.FindControl("txtFootTax"), HtmlInputText).Value = Me.hdnTempTaxDesc.Value
            CType(e.Item.FindControl("hdnTxCode"), HtmlInputHidden).Value = Me.hdnTempTaxCode.Value
            CType(e.Item.FindControl("hdnBreakableQty"), HtmlInputHidden).Value = Me.hdnTempBreakableQty.Value
            CType(e.Item.FindControl("hdnBreakable"), HtmlInputHidden).Value = Me.hdnTempBreakable.Value
            CType(e.Item.FindControl("hdnPurType"), HtmlInputHidden).Value = Me.hdnTempPurType.Value
            CType(e.Item.FindControl("hdnMrpType"), HtmlInputHidden).Value = Me.hdnTempMRPType.Value
            CType(e.Item.FindControl("hdnStrip"), HtmlInputHidden).Value = Me.hdnTempStrip.Value
            CType(e.Item.FindControl("hdnPack"), HtmlInputHidden).Value = Me.hdnTempPack.Value
            CType(e.Item.FindControl("hdnItCode"), HtmlInputHidden).Value = Me.hdnItCode.Value
            CType(e.Item.FindControl("hdnTxSaleTaxPer"), HtmlInputHidden).Value = Me.hdnTempTaxSalPer.Value

            ' Applies the same loose-entry rule as the item rows to the footer's loose field,
            ' using the temp breakable values.
            If IIf(IsDBNull(Me.hdnTempBreakable.Value), "N", Me.hdnTempBreakable.Value) = "Y" Then
                If (IIf(IsDBNull(Me.hdnTempBreakableQty.Value), "0", Me.hdnTempBreakableQty.Value) = "0") Then
                    CType(e.Item.FindControl("txtFootPLQty"), HtmlInputText).Disabled = True
                End If
            Else
                CType(e.Item.FindControl("txtFootPLQty"), HtmlInputText).Disabled = True
            End If

        End If
    End Sub
#End Region

End Class
