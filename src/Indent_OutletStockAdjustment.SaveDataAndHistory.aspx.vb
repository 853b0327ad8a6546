' Builds the stock-adjustment save request from the nested batch repeaters, binds and cancels
' adjustment history, and checks an item's MRP against its purchase price. SaveData walks each
' item row and its batch rows, converts entered rates and quantities to per-unit values through
' QtyAndRateTypeConvertion, and hands the whole list to IndentBLL in one call. The history
' handlers share the date and item filter boxes, and each one rebinds rptStockAdjustmentHistory.
' Client behaviour is driven by scripts registered through _genfun.RunScript, which show, hide or
' remove panels after the server work.
Imports System.Data
Imports Cylaza.Sysatro.CAS.Domain
Imports Cylaza.Sysatro.CAS.Core
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.HttpContext
Imports System.Reflection.MethodBase

Partial Class Indent_OutletStockAdjustment
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns whatever SaveOutletStockAdj returns, or False if any row fails. Nothing is saved
    ''' unless every batch row converts cleanly, because the business call runs only after both
    ''' loops finish.
    ''' </summary>
    Public Function SaveData()
        Dim objBLL As IndentBLL = New IndentBLL()
        Dim objData As StockAdjustmentDto = New StockAdjustmentDto
        Dim Remarks As String = ""
        Dim Result As Object
        Dim RptrAdjBatch As Repeater
        Dim RptrItemAdjBatch As RepeaterItem
        Dim SaveEntry As StockAdjItemList
        Try
            ' Each outer item row holds its own batch repeater, so rows are gathered batch by
            ' batch across all items into one list on objData.
            For Each RptrItemAdjustItem As RepeaterItem In RptrAdjustItem.Items
                RptrAdjBatch = RptrItemAdjustItem.FindControl("RptrAdjBatch")
                For Each RptrItemAdjBatch In RptrAdjBatch.Items
                    SaveEntry = New StockAdjItemList
                    SaveEntry.ItcNew = CType(RptrItemAdjBatch.FindControl("hidItcNew"), HtmlInputHidden).Value
                    ' Batch rows flagged "OTHR" are skipped entirely and are never sent for
                    ' saving.
                    If SaveEntry.ItcNew <> "OTHR" Then
                        SaveEntry.PhyQty = CType(RptrItemAdjBatch.FindControl("txtPQty"), HtmlInputText).Value
                        SaveEntry.LooseQty = CType(RptrItemAdjBatch.FindControl("txtPLQty"), HtmlInputText).Value
                        SaveEntry.ItemCode = CType(RptrItemAdjBatch.FindControl("hidItCode"), HtmlInputHidden).Value
                        SaveEntry.SuppCode = CType(RptrItemAdjBatch.FindControl("hidSuCode"), HtmlInputHidden).Value
                        SaveEntry.ItcType = CType(RptrItemAdjBatch.FindControl("hidItcType"), HtmlInputHidden).Value
                        ' Rows flagged "O" carry their own document date, type, number and serial
                        ' from hidden fields. All other rows are stamped with today's date,
                        ' document type "A" and serial "001".
                        If SaveEntry.ItcNew = "O" Then
                            Remarks = CType(RptrItemAdjBatch.FindControl("hidDocDate"), HtmlInputHidden).Value.Trim()
                            If Remarks <> "" Then
                                ' A non-empty document date that does not parse as dd/MM/yyyy
                                ' shows a warning and throws, so the catch block returns False for
                                ' the whole save.
                                If _genfun.ConvertToDate(Remarks, SaveEntry.Docdt, "dd/MM/yyyy") = False Then
                                    _genfun.RunScript(Me, "ShowError('Warning','Error in Doc Date..')", True)
                                    Throw New Exception("Error in Doc Date.")
                                End If
                            End If
                            SaveEntry.Doctype = CType(RptrItemAdjBatch.FindControl("hidDocType"), HtmlInputHidden).Value
                            SaveEntry.Docno = CType(RptrItemAdjBatch.FindControl("hidDocNo"), HtmlInputHidden).Value
                            SaveEntry.ItcSlno = CType(RptrItemAdjBatch.FindControl("hidItcSlno"), HtmlInputHidden).Value
                        Else
                            ' Today's date is formatted and then parsed back to fill Docdt, so it
                            ' goes through the same dd/MM/yyyy conversion as user-entered dates.
                            If _genfun.ConvertToDate(Format(Date.Today.Date, "dd/MM/yyyy"), SaveEntry.Docdt, "dd/MM/yyyy") = False Then
                                Throw New Exception("Error in Conversion of Doc Date.")
                            End If
                            SaveEntry.Doctype = "A"
                            SaveEntry.ItcSlno = "001"
                        End If
                        SaveEntry.ItnStrip = CType(RptrItemAdjBatch.FindControl("hidStrip"), HtmlInputHidden).Value
                        SaveEntry.ItnPack = CType(RptrItemAdjBatch.FindControl("hidPack"), HtmlInputHidden).Value
                        SaveEntry.StoreCode = CType(RptrItemAdjBatch.FindControl("hidStCode"), HtmlInputHidden).Value
                        SaveEntry.TxCode = CType(RptrItemAdjBatch.FindControl("hidTxCode"), HtmlInputHidden).Value
                        ' Rate, MRP and original MRP are converted to per-unit values using the
                        ' row's pack and strip sizes. The strings are converted implicitly to the
                        ' Double and Integer parameters, so non-numeric text throws and the save
                        ' returns False.
                        SaveEntry.PurRate = QtyAndRateTypeConvertion(CType(RptrItemAdjBatch.FindControl("txtRate"), HtmlInputText).Value, CType(RptrItemAdjBatch.FindControl("hidPurType"), HtmlInputHidden).Value, CType(RptrItemAdjBatch.FindControl("hidPack"), HtmlInputHidden).Value, CType(RptrItemAdjBatch.FindControl("hidStrip"), HtmlInputHidden).Value, "RATE")
                        SaveEntry.ItemMrp = QtyAndRateTypeConvertion(CType(RptrItemAdjBatch.FindControl("txtMRP"), HtmlInputText).Value, CType(RptrItemAdjBatch.FindControl("hidMrpType"), HtmlInputHidden).Value, CType(RptrItemAdjBatch.FindControl("hidPack"), HtmlInputHidden).Value, CType(RptrItemAdjBatch.FindControl("hidStrip"), HtmlInputHidden).Value, "RATE")
                        SaveEntry.OrgMRP = QtyAndRateTypeConvertion(CType(RptrItemAdjBatch.FindControl("hidOrgMRP"), HtmlInputHidden).Value, CType(RptrItemAdjBatch.FindControl("hidMrpType"), HtmlInputHidden).Value, CType(RptrItemAdjBatch.FindControl("hidPack"), HtmlInputHidden).Value, CType(RptrItemAdjBatch.FindControl("hidStrip"), HtmlInputHidden).Value, "RATE")
                        ' Both type codes are set to "N" because the rates above have already been
                        ' converted to per-unit values.
                        SaveEntry.MrpType = "N"
                        SaveEntry.Purtype = "N"
                        SaveEntry.Breakable = CType(RptrItemAdjBatch.FindControl("hidBreakable"), HtmlInputHidden).Value
                        SaveEntry.BreakQty = CType(RptrItemAdjBatch.FindControl("hidBreakableQty"), HtmlInputHidden).Value
                        SaveEntry.Batch = CType(RptrItemAdjBatch.FindControl("txtBatch"), HtmlInputText).Value
                        ' Remarks is reused as a scratch variable for the expiry date text. A
                        ' blank expiry leaves ExpiryDate unset.
                        Remarks = CType(RptrItemAdjBatch.FindControl("txtExpDate"), HtmlInputText).Value
                        If Remarks <> "" Then
                            If _genfun.ConvertToDate(Remarks, SaveEntry.ExpiryDate, "dd/MM/yyyy") = False Then
                                _genfun.RunScript(Me, "ShowError('Warning','Error in Expiry Date..')", True)
                                Throw New Exception("Error in Expiry Date.")
                            End If
                        End If
                        ' PhyQty is reassigned here with the quantity converted by purchase type,
                        ' replacing the raw entry set earlier. For example, 2 boxes with pack 10
                        ' and strip 5 become 100.
                        SaveEntry.PhyQty = QtyAndRateTypeConvertion(CType(RptrItemAdjBatch.FindControl("txtPQty"), HtmlInputText).Value, CType(RptrItemAdjBatch.FindControl("hidPurType"), HtmlInputHidden).Value, CType(RptrItemAdjBatch.FindControl("hidPack"), HtmlInputHidden).Value, CType(RptrItemAdjBatch.FindControl("hidStrip"), HtmlInputHidden).Value, "QTY")
                        SaveEntry.RemLooseQty = CType(RptrItemAdjBatch.FindControl("txtPLQty"), HtmlInputText).Value
                        ' Each apostrophe in the remark is doubled before the text is added to the
                        ' request.
                        SaveEntry.StcDesc = CType(RptrItemAdjBatch.FindControl("txtRemarks"), HtmlInputText).Value.Replace("'", "''")
                        objData.stockAdj.Add(SaveEntry)
                    End If
                Next
            Next
            Result = objBLL.SaveOutletStockAdj(objData)
        Catch ex As Exception
            ' The method name, message and request URL are logged, and the failure is reported to
            ' the caller as False instead of being rethrown.
            _genfun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Header and footer rows are ignored. On item rows, the loose-quantity box stays enabled only
    ''' when hidBreakable is "Y" and hidBreakableQty is not "0". The adjustment-type dropdown is
    ''' then preset from hidItcType.
    ''' </summary>
    Protected Sub rptNillBatchdetails_ItemDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptNillBatchdetails.ItemDataBound
        If e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem Then
            If IIf(IsDBNull(CType(e.Item.FindControl("hidBreakable"), HtmlInputHidden).Value) = True, "N", CType(e.Item.FindControl("hidBreakable"), HtmlInputHidden).Value) = "Y" Then
                If IIf(IsDBNull(CType(e.Item.FindControl("hidBreakableQty"), HtmlInputHidden).Value) = True, "0", CType(e.Item.FindControl("hidBreakableQty"), HtmlInputHidden).Value) = "0" Then
                    CType(e.Item.FindControl("txtPLQty"), HtmlInputText).Disabled = True
                End If
            Else
                CType(e.Item.FindControl("txtPLQty"), HtmlInputText).Disabled = True
            End If
            CType(e.Item.FindControl("ddlAdjustType"), DropDownList).SelectedValue = CType(e.Item.FindControl("hidItcType"), HtmlInputHidden).Value
        End If

    End Sub
    ''' <summary>
    ''' A non-empty CalFrom marks a user-driven search, and only then is "No Data Found" shown.
    ''' Passing "" reloads silently.
    ''' </summary>
    Public Sub GetStockAdjHistory(Optional ByVal CalFrom As String = "")
        Dim indentBLL As IndentBLL = New IndentBLL()
        Dim dtResult As DataTable
        Dim dtDetailDataFill As DataTable = New DataTable
        Dim StartDate As Date
        Dim EndDate As Date
        Dim FromDate As String
        Dim ToDate As String
        Try

            FromDate = txtFrmDate.Value
            ToDate = txtToDate.Value

            ' If either date box is blank, both dates fall back to today, not just the blank one.
            If (FromDate.Trim.Length = 0 Or ToDate.Trim.Length = 0) Then
                FromDate = Format(Date.Today.Date, "dd/MM/yyyy")
                ToDate = Format(Date.Today.Date, "dd/MM/yyyy")
            End If


            If FromDate <> "" Then
                ' Unparseable dates show a warning and leave the method before the grid is
                ' rebound, so the previous rows stay on screen.
                If _genfun.ConvertToDate(FromDate, StartDate, "dd/MM/yyyy") = False Then
                    _genfun.RunScript(Me, "ShowError('Warning','Error in From Date')", False)
                    Exit Sub
                End If
            End If
            If ToDate <> "" Then
                If _genfun.ConvertToDate(ToDate, EndDate, "dd/MM/yyyy") = False Then
                    _genfun.RunScript(Me, "ShowError('Warning','Error in To Date')", False)
                    Exit Sub
                End If
            End If

            If Date.Compare(StartDate, EndDate) > 0 Then
                _genfun.RunScript(Me, "ShowError('Warning','From Date should be greater than To Date');", False)
            End If

            ' "QTYBASED" is passed as a fixed mode, together with the trimmed alias and
            ' description filters.
            dtResult = indentBLL.GetStockAdjHistory(StartDate, EndDate, txtItemAlias.Value.Trim(), txtItemDesc.Value.Trim(), "QTYBASED")

            If Not IsNothing(dtResult) AndAlso dtResult.Rows.Count > 0 Then
                rptStockAdjustmentHistory.DataSource = dtResult
                rptStockAdjustmentHistory.DataBind()
            Else
                If CalFrom.Trim.Length > 0 Then
                    _genfun.RunScript(Me, "ShowError('Warning','No Data Found ');", False)
                End If
                ' An empty DataTable is bound so that rows from an earlier search are cleared.
                rptStockAdjustmentHistory.DataSource = New DataTable
                rptStockAdjustmentHistory.DataBind()
            End If

        Catch ex As Exception
            _genfun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")

        End Try

    End Sub
    ''' <summary>
    ''' Acts only when the hidden action state is "CancelMasterEntry", and cancels the adjustment
    ''' whose serial is held in hdnSerial.
    ''' </summary>
    Protected Sub MsgButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MsgButton.Click
        Try
            If hdnActionState.Value = "CancelMasterEntry" Then
                Dim indentBLL As IndentBLL = New IndentBLL()
                Dim Result As Object = indentBLL.CancelStockAdj(hdnSerial.Value, "")
                ' CancelStockAdj can return a Boolean for success or failure, or a status string.
                ' The strings "CANCEL" and "NOSTOCK" get their own messages, and any other string
                ' shows nothing.
                If TypeOf Result Is Boolean Then
                    If Result Then
                        _genfun.RunScript(Me, "ShowError('Info','Cancelled Successfully')", False)
                        ' After a successful cancel the history is reloaded as a search, so the
                        ' cancelled entry's new state is shown.
                        GetStockAdjHistory("SEARCH")
                    Else
                        _genfun.RunScript(Me, "ShowError('Error','There is an Error')", False)
                    End If
                ElseIf TypeOf Result Is String Then
                    If Result = "CANCEL" Then
                        _genfun.RunScript(Me, "ShowError('Info','Already Cancelled')", False)
                    ElseIf Result = "NOSTOCK" Then
                        _genfun.RunScript(Me, "ShowError('Info','Stock Not Found')", False)
                    End If
                End If

            End If
        Catch ex As Exception
            _genfun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        Finally
            ' Placed in Finally so the history panel is redisplayed and the toolbar hidden even
            ' when the cancel throws.
            _genfun.RunScript(Me, "$('#divAdjHistory').css('display', '');$('.ToolDiv').hide();", True)
        End Try
    End Sub
    Protected Sub btnSearchHistory_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchHistory.ServerClick
        ' The batch-detail panels are removed on the client before the history is shown, so only
        ' the history view remains.
        _genfun.RunScript(Me, "$('#divBatchDetails').remove();$('#divNillBatchDetails').remove();", True)
        GetStockAdjHistory("SEARCH")
        _genfun.RunScript(Me, "$('#divAdjHistory').css('display', '');$('.ToolDiv').hide();", True)
    End Sub

    ''' <summary>
    ''' Resets the filters to today with blank item text. It reloads with "" so no empty-result
    ''' warning appears, then raises btnHistory's click on the client.
    ''' </summary>
    Protected Sub btnSearchClear_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClear.ServerClick
        txtFrmDate.Value = Format(Date.Today.Date, "dd/MM/yyyy")
        txtToDate.Value = Format(Date.Today.Date, "dd/MM/yyyy")
        txtItemAlias.Value = ""
        txtItemDesc.Value = ""
        GetStockAdjHistory("")
        _genfun.RunScript(Me, "$('#btnHistory').trigger('click');", True)
    End Sub
    ''' <summary>
    ''' Does the same filter reset as the clear button, and also reinitialises the page data and the
    ''' entry repeater.
    ''' </summary>
    Protected Sub btnReset_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.ServerClick
        _genfun.RunScript(Me, "$('#divBatchDetails').remove();$('#divNillBatchDetails').remove();", True)
        txtFrmDate.Value = Format(Date.Today.Date, "dd/MM/yyyy")
        txtToDate.Value = Format(Date.Today.Date, "dd/MM/yyyy")
        txtItemAlias.Value = ""
        txtItemDesc.Value = ""
        GetStockAdjHistory("")
        LoadPageInitData()
        initializeRepeater()
    End Sub
    ''' <summary>
    ''' Unlike GetStockAdjHistory, this handler replaces only a blank date with today and writes it
    ''' back to its box. It also ignores conversion failures, and it always warns when no rows come
    ''' back.
    ''' </summary>
    Protected Sub btnHistory_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHistory.ServerClick
        _genfun.RunScript(Me, "$('#divBatchDetails').remove();$('#divNillBatchDetails').remove();showOverLayDiv('btnHistory');", True)
        txtItemAlias.Value = ""
        txtItemDesc.Value = ""
        LoadPageInitData()
        initializeRepeater()
        _genfun.RunScript(Me, "History();", True)
        Dim indentBLL As IndentBLL = New IndentBLL()
        Dim dtResult As DataTable
        Dim dtDetailDataFill As DataTable = New DataTable
        Dim StartDate As Date
        Dim EndDate As Date
        Dim FromDate As String
        Dim ToDate As String
        Try

            FromDate = txtFrmDate.Value
            ToDate = txtToDate.Value

            If FromDate <> "" Then
                ' The parse result is not checked, so a bad date leaves StartDate at its default
                ' value.
                _genfun.ConvertToDate(FromDate, StartDate, "dd/MM/yyyy")
            Else
                FromDate = Format(Date.Today.Date, "dd/MM/yyyy")
                txtFrmDate.Value = FromDate
                _genfun.ConvertToDate(FromDate, StartDate, "dd/MM/yyyy")
            End If
            If ToDate <> "" Then
                _genfun.ConvertToDate(ToDate, EndDate, "dd/MM/yyyy")
            Else
                ToDate = Format(Date.Today.Date, "dd/MM/yyyy")
                txtToDate.Value = ToDate
                _genfun.ConvertToDate(ToDate, EndDate, "dd/MM/yyyy")
            End If

            If Date.Compare(StartDate, EndDate) > 0 Then
                _genfun.RunScript(Me, "ShowError('Warning','From Date should be greater than To Date');", False)
            End If

            dtResult = indentBLL.GetStockAdjHistory(StartDate, EndDate, txtItemAlias.Value.Trim(), txtItemDesc.Value.Trim(), "QTYBASED")

            If Not IsNothing(dtResult) AndAlso dtResult.Rows.Count > 0 Then
                rptStockAdjustmentHistory.DataSource = dtResult
                rptStockAdjustmentHistory.DataBind()

            Else
                _genfun.RunScript(Me, "ShowError('Warning','No Data Found ');", False)
                rptStockAdjustmentHistory.DataSource = New DataTable
                rptStockAdjustmentHistory.DataBind()

            End If
            _genfun.RunScript(Me, " $('#divAdjHistory').css('display', '');$('.ToolDiv').hide();", True)
        Catch ex As Exception
            _genfun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            ' Failures are logged and also reported on screen, unlike the other history paths,
            ' which only log.
            _genfun.RunScript(Me, "ShowError('Error','Error While Retreving Adjustment History');", True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns "Y" when the per-unit MRP, including any tax and cess, is below the per-unit
    ''' purchase price, and "N" otherwise. Pack and strip sizes come from the item master and
    ''' default to 1 when missing.
    ''' </summary>
    Public Function IsMrpLesserPurchaseAmt(ByVal _Item As String, ByVal _Qty As Double, ByVal _Pvalue As Double, ByVal _Mvalue As Double, ByVal _PurType As String, ByVal _MRPType As String, ByVal _SaleTax As Double, ByVal _Cess As Double) As String

        Dim pharmacyBLL As PharmacyStoreBLL = New PharmacyStoreBLL()
        Dim dtPack As DataTable
        dtPack = pharmacyBLL.GetPackStripQty(_Item)
        Dim pack As Integer
        Dim strip As Integer
        If Not IsNothing(dtPack) AndAlso dtPack.Rows.Count > 0 Then
            If Not IsDBNull(dtPack.Rows.Item(0)("itn_pack")) Then
                ' The stored sizes are read as Double and then rounded to Integer by CInt.
                pack = CInt(CDbl(dtPack.Rows.Item(0)("itn_pack")))
            Else
                pack = 1
            End If
            If Not IsDBNull(dtPack.Rows.Item(0)("itn_strip")) Then
                strip = CInt(CDbl(dtPack.Rows.Item(0)("itn_strip")))
            Else
                strip = 1
            End If
        Else
            pack = 1
            strip = 1
        End If

        Dim IsLesser As String
        Dim Distaxamt As Double
        Dim cessamt As Double

        ' The purchase value is a total, so it is divided by _Qty and then down to units. For
        ' example, 600 for 10 boxes with strip 2 and pack 10 gives 600/10/2/10 = 3. With a
        ' positive value and _Qty 0, the Double division gives infinity, so the result is "Y".
        Select Case _PurType
            Case "B"
                _Pvalue = _Pvalue / _Qty / strip / pack
            Case "P"
                _Pvalue = _Pvalue / _Qty / strip
            Case Else
                _Pvalue = _Pvalue / _Qty
        End Select

        ' The MRP is a single price and is not divided by quantity. Type "P" divides by strip
        ' only, and "B" divides by strip and pack.
        Select Case _MRPType
            Case "B"
                _Mvalue = _Mvalue / strip / pack
            Case "P"
                _Mvalue = _Mvalue / strip
        End Select
        ' Tax is added on the MRP and cess is added on the tax, each rounded to 4 places. For
        ' example, MRP 20 with 5% tax and 10% cess gives 20 + 1 + 0.1 = 21.1.
        If _SaleTax > 0 Then
            cessamt = 0
            Distaxamt = Math.Round(_Mvalue * _SaleTax / 100, 4)
            If _Cess > 0 Then
                cessamt = Math.Round(Distaxamt * _Cess / 100, 4)
            End If
            _Mvalue = _Mvalue + Distaxamt + cessamt
        End If
        If _Mvalue < _Pvalue Then
            IsLesser = "Y"
        Else
            IsLesser = "N"
        End If

        Return IsLesser

    End Function
    ''' <summary>
    ''' Converts a value entered per box ("B"), per pack ("P") or per unit ("N") to per unit.
    ''' Quantities multiply: 3 boxes with pack 10 and strip 2 give 60 units. Rates divide: 120 per
    ''' box gives 120 / 10 / 2 = 6 per unit. Any other type code returns 0.
    ''' </summary>
    Private Function QtyAndRateTypeConvertion(ByVal value As Double, ByVal valType As String, ByVal PackQty As Integer, ByVal StripQty As Integer, ByVal ConvertionFor As String) As Double
        Dim convertedValue As Double = 0
        ' The mode is compared case-insensitively. Any mode other than QTY or RATE returns 0.
        If ConvertionFor.ToUpper = "QTY" Then
            Select Case valType
                Case "B"
                    convertedValue = value * PackQty * StripQty
                Case "P"
                    convertedValue = value * PackQty
                Case "N"
                    convertedValue = value
            End Select
        ElseIf ConvertionFor.ToUpper = "RATE" Then
            Select Case valType
                Case "B"
                    ' Rates are rounded to the number of digits in hidQtyRound, and Val treats
                    ' non-numeric text as 0 digits. FormatNumber returns text without digit
                    ' grouping, which converts back to Double. For example, 10/3 with 2 digits
                    ' becomes 3.33.
                    convertedValue = FormatNumber((value / PackQty) / StripQty, Val(hidQtyRound.Value), TriState.True, TriState.False, TriState.False)
                Case "P"
                    convertedValue = FormatNumber(value / PackQty, Val(hidQtyRound.Value), TriState.True, TriState.False, TriState.False)
                Case "N"
                    convertedValue = FormatNumber(value, Val(hidQtyRound.Value), TriState.True, TriState.False, TriState.False)
            End Select
        End If
        Return convertedValue
    End Function

End Class
