' Handles the nil-batch part of the outlet stock adjustment page and its final save. The nil
' button fetches zero-stock batches for the item code in hdnItCode and the session outlet. It
' gives them editable default columns and binds them to a popup repeater under an item header.
' Adding from that popup merges the batch repeater's non-NILL rows with the nil rows that carry a
' quantity into one table, then rebinds the batch repeater. Every check stops at the first
' failure, shows a client-side warning and calls RemNill(). Save delegates to SaveData, and the
' type of its result picks the message; the popups are switched by server Visible flags plus
' registered jQuery scripts.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Domain

Partial Class Indent_OutletStockAdjustment
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Loads the nil-batch popup for the item code held in hdnItCode and does nothing when that
    ''' code is blank. The rows come from _IndentBLL.GetNillStockBatchList, which gets the session
    ''' outlet code and the literal 365 as passed. Extra string columns are added so the repeater,
    ''' and later btnAddNillBatchDetails_ServerClick, can read quantities, flags and remarks from
    ''' every row.
    ''' </summary>
    Protected Sub btnNillBatch_ServerClick(sender As Object, e As EventArgs) Handles btnNillBatch.ServerClick
        Dim _DtNillBatch As New DataTable
        Dim _Html As String
        Try
            If hdnItCode.Value.Trim.Length > 0 Then
                _DtNillBatch = _IndentBLL.GetNillStockBatchList(hdnItCode.Value, HttpContext.Current.Session("IndentOutletCode"), 365)

                ' An empty result gives the 'Nill Batch Not Found' warning and leaves both popups
                ' as they were.
                If _DtNillBatch.Rows.Count > 0 Then
                    Dim SLNO As New DataColumn("SLNO", GetType(System.String))
                    Dim ITCTYPE As New DataColumn("ITC_TYPE", GetType(System.String))
                    Dim PQty As New DataColumn("PQTY", GetType(System.String))
                    Dim PLqty As New DataColumn("PLQTY", GetType(System.String))
                    Dim SAVED As New DataColumn("SAVED", GetType(System.String))
                    Dim REMOVED As New DataColumn("REMOVED", GetType(System.String))
                    Dim ITCNEW As New DataColumn("ITC_NEW", GetType(System.String))
                    Dim REMARKS As New DataColumn("REMARKS", GetType(System.String))
                    Dim ITC_FLAG As New DataColumn("ITC_FLAG", GetType(System.String))

                    ' A column added with a DefaultValue fills that value into the rows already in
                    ' the table. So every fetched row starts with type 'E', zero purchase and
                    ' loose quantities, not saved, not removed, not new ('N'), and flag 'NILL'.
                    ' The add handler uses that flag to tell nil rows apart.
                    SLNO.DefaultValue = ""
                    ITCTYPE.DefaultValue = "E"
                    PQty.DefaultValue = "0"
                    PLqty.DefaultValue = "0"
                    SAVED.DefaultValue = "0"
                    REMOVED.DefaultValue = "0"
                    ITCNEW.DefaultValue = "N"
                    REMARKS.DefaultValue = ""
                    ITC_FLAG.DefaultValue = "NILL"

                    _DtNillBatch.Columns.Add(ITCTYPE)
                    _DtNillBatch.Columns.Add(PQty)
                    _DtNillBatch.Columns.Add(PLqty)
                    _DtNillBatch.Columns.Add(SAVED)
                    _DtNillBatch.Columns.Add(REMOVED)
                    _DtNillBatch.Columns.Add(ITCNEW)
                    _DtNillBatch.Columns.Add(REMARKS)
                    _DtNillBatch.Columns.Add(ITC_FLAG)
                    ' SLNO must stay the last column added, because the numbering loop below
                    ' writes to Columns.Count - 1. Adding another column after it would send the
                    ' serials into that column instead.
                    _DtNillBatch.Columns.Add(SLNO)

                    For count As Integer = 0 To _DtNillBatch.Rows.Count - 1
                        ' Writes 1-based serials, so three rows get 1, 2 and 3. The Integer is
                        ' stored as text because the column is typed String.
                        _DtNillBatch.Rows(count)(_DtNillBatch.Columns.Count - 1) = count + 1
                    Next

                    _Html = "<table width='50%'>"
                    _Html += "<tr>"
                    ' Header values are taken from the first row only. DBNull becomes empty text,
                    ' and each value is HTML-encoded before it is put into the markup assigned to
                    ' InnerHtml.
                    _Html += "<td style='color:black;'>Item</td><td style='color:black;'>:</td><td>" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(_DtNillBatch.Rows(0)("ITC_DESC")), "", _DtNillBatch.Rows(0)("ITC_DESC")))) & "</td>"
                    _Html += "<td style='color:black;'>Alias</td><td style='color:black;'>:</td><td>" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(_DtNillBatch.Rows(0)("ITC_ALIAS")), "", _DtNillBatch.Rows(0)("ITC_ALIAS")))) & "</td>"
                    _Html += "</tr>"
                    _Html += "<tr>"
                    _Html += "<td style='color:black;'>Category :</td><td style='color:black;'>:</td><td>" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(_DtNillBatch.Rows(0)("MCC_DESC")), "", _DtNillBatch.Rows(0)("MCC_DESC")))) & "</td>"
                    ' The breakable quantity is shown only when hdnTempBreakable is exactly "Y";
                    ' any other value renders empty cells in its place.
                    If hdnTempBreakable.Value = "Y" Then
                        _Html += "<td style='color:black;'>Breakable</td><td style='color:black;'>:</td><td>" & HttpUtility.HtmlEncode(Convert.ToString(IIf(IsDBNull(_DtNillBatch.Rows(0)("ITN_BREAKQTY")), "", _DtNillBatch.Rows(0)("ITN_BREAKQTY")))) & "</td>"
                    Else
                        _Html += "<td></td><td></td>"
                    End If
                    _Html += "</tr>"
                    _Html += "</table>"

                    divNillDetails.InnerHtml = _Html
                    ' Commits the added defaults and serials so every row is in the Unchanged
                    ' state before it is bound.
                    _DtNillBatch.AcceptChanges()

                    rptNillBatchdetails.DataSource = _DtNillBatch
                    rptNillBatchdetails.DataBind()
                    divNillBatchDetails.Visible = True
                    ' The server-side Visible flag makes the nil popup render at all. The script
                    ' then hides the batch popup and shows the nil popup on the client once the
                    ' page loads.
                    _genfun.RunScript(Me, "$('#divBatchDetails').css('display','none');$('#divNillBatchDetails').show();", True)
                Else
                    _genfun.RunScript(Me, "ShowError('Warning','Nill Batch Not Found.');", True)
                End If
            End If
        Catch ex As Exception

            ' The log entry carries the method name, the message and the raw URL. The user only
            ' sees a generic error, and the popup visibility is not changed.
            _genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genfun.RunScript(Me, "ShowError('Error','Error While Retreving Nill Batch Details');", True)
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the batch repeater from its posted rows plus the nil rows given a positive
    ''' quantity. The first pass only validates the nil popup. The second copies the batch
    ''' repeater's non-NILL rows, the third appends the qualifying nil rows, and then the table is
    ''' bound. Any failed check shows a warning, calls RemNill() on the client and exits before any
    ''' rebinding.
    ''' </summary>
    Protected Sub btnAddNillBatchDetails_ServerClick(sender As Object, e As EventArgs) Handles btnAddNillBatchDetails.ServerClick
        Dim _Dt As New DataTable
        Dim _ExpDt As String
        Dim _DocDt As String
        Dim Dr As DataRow
        Dim dtExpDt As Date
        Dim dtDocDt As Date
        Dim _ItCount As Integer = 0
        ' Counts the nil rows accepted in the third pass; a final value of zero means nothing was
        ' entered in the popup, which triggers the 'Enter any Qty' warning.
        Dim _ItmBtcTotPLqty As Integer = 0
        Try
            ' Columns are added without a type, so they are String. Val results and posted text
            ' are therefore stored as text.
            _Dt.Columns.Add("SLNO")
            _Dt.Columns.Add("IT_CODE")
            _Dt.Columns.Add("ITC_SLNO")
            _Dt.Columns.Add("SU_CODE")
            _Dt.Columns.Add("ITC_DOCNO")
            _Dt.Columns.Add("ITD_DOCDT")
            _Dt.Columns.Add("ITC_DOCTYPE")
            _Dt.Columns.Add("ITN_STRIP")
            _Dt.Columns.Add("ITN_PACK")
            _Dt.Columns.Add("TX_CODE")
            _Dt.Columns.Add("ST_CODE")
            _Dt.Columns.Add("ITC_MRPTYPE")
            _Dt.Columns.Add("ITC_PURTYPE")
            _Dt.Columns.Add("ITN_ORIGINALMRP")
            _Dt.Columns.Add("SUC_NAME")
            _Dt.Columns.Add("BATCH")
            _Dt.Columns.Add("ITD_EXPDATE")
            _Dt.Columns.Add("ITN_QTY")
            _Dt.Columns.Add("ITN_LOOSE")
            _Dt.Columns.Add("ITN_PRATE")
            _Dt.Columns.Add("ITN_MRP")
            _Dt.Columns.Add("PQTY")
            _Dt.Columns.Add("PLQTY")
            _Dt.Columns.Add("TXC_DESC")
            _Dt.Columns.Add("PSC_DESC")
            _Dt.Columns.Add("REMARKS")
            _Dt.Columns.Add("ITC_TYPE")
            _Dt.Columns.Add("ITC_NEW")
            _Dt.Columns.Add("SAVED")
            _Dt.Columns.Add("REMOVED")
            _Dt.Columns.Add("ITC_BREAKABLE")
            _Dt.Columns.Add("ITN_BREAKQTY")
            _Dt.Columns.Add("ITC_FLAG")

            With rptNillBatchdetails
                For count As Integer = 0 To rptNillBatchdetails.Items.Count - 1
                    ' Only rows with either quantity not equal to zero are validated. Val reads
                    ' the leading number and gives 0 for blank or non-numeric text, so such rows
                    ' skip these checks. A negative entry is validated here but is not taken by
                    ' the > 0 test in the third pass.
                    If Val(CType(.Items(count).FindControl("txtPQty"), HtmlControls.HtmlInputText).Value) <> 0 Or Val(CType(.Items(count).FindControl("txtPLQty"), HtmlControls.HtmlInputText).Value) <> 0 Then
                        If Val(CType(.Items(count).FindControl("txtPLQty"), HtmlControls.HtmlInputText).Value) > 0 Then
                            ' The loose quantity may not exceed the row's breakable quantity. For
                            ' example, loose 12 against breakable 10 is rejected, and a blank
                            ' breakable value reads as 0, so any positive loose quantity is then
                            ' rejected.
                            If Val(CType(.Items(count).FindControl("txtPLQty"), HtmlControls.HtmlInputText).Value) > Val(CType(.Items(count).FindControl("hidBreakableQty"), HtmlControls.HtmlInputHidden).Value) Then
                                _genfun.RunScript(Me, "ShowError('Warning','Item Loose Qty Cannot be greater than Breakable Qty');", True)
                                _genfun.RunScript(Me, "RemNill();", True)
                                Exit Sub
                            End If
                        End If

                        ' Supplier, tax and store codes are checked in that order, and only the
                        ' first missing one is reported.
                        If CType(.Items(count).FindControl("hidSuCode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value.Trim.Length = 0 Then
                            _genfun.RunScript(Me, "ShowError('Warning','Supplier Cannot be Blank');", True)
                            _genfun.RunScript(Me, "RemNill();", True)
                            Exit Sub
                        End If

                        If CType(.Items(count).FindControl("hidTxCode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value.Trim.Length = 0 Then
                            _genfun.RunScript(Me, "ShowError('Warning','Tax Cannot be Blank');", True)
                            _genfun.RunScript(Me, "RemNill();", True)
                            Exit Sub
                        End If

                        If CType(.Items(count).FindControl("hidStCode"), System.Web.UI.HtmlControls.HtmlInputHidden).Value.Trim.Length = 0 Then
                            _genfun.RunScript(Me, "ShowError('Warning','Store Cannot be Blank');", False)
                            _genfun.RunScript(Me, "RemNill();", True)
                            Exit Sub
                        End If
                    End If
                Next
            End With

            With rptBatchdetails
                For Count As Integer = 0 To rptBatchdetails.Items.Count - 1
                    ' Rows flagged NILL are not copied. Nil rows from an earlier add are therefore
                    ' dropped and replaced by the rows currently selected in the popup, which
                    ' keeps repeated adds from duplicating them.
                    If CType(.Items(Count).FindControl("hidItcFlag"), HtmlInputHidden).Value <> "NILL" Then
                        Dr = _Dt.NewRow()

                        ' These raw text values are overwritten further down by their Val results,
                        ' so the stored quantities end up numeric.
                        Dr("PQTY") = CType(.Items(Count).FindControl("txtPQty"), HtmlControls.HtmlInputText).Value
                        Dr("PLQTY") = CType(.Items(Count).FindControl("txtPLQty"), HtmlControls.HtmlInputText).Value

                        ' _ItCount is shared with the nil pass, so serials run on without gaps.
                        ' For example, two batch rows get 1 and 2, and the first accepted nil row
                        ' gets 3.
                        _ItCount += 1
                        Dr("SLNO") = _ItCount

                        Dr("IT_CODE") = CType(.Items(Count).FindControl("hidItCode"), HtmlControls.HtmlInputHidden).Value
                        Dr("ITC_SLNO") = CType(.Items(Count).FindControl("hidItcSlno"), HtmlControls.HtmlInputHidden).Value


                        Dr("SU_CODE") = CType(.Items(Count).FindControl("hidSuCode"), HtmlControls.HtmlInputHidden).Value
                        Dr("TX_CODE") = CType(.Items(Count).FindControl("hidTxCode"), HtmlControls.HtmlInputHidden).Value
                        Dr("ST_CODE") = CType(.Items(Count).FindControl("hidStCode"), HtmlControls.HtmlInputHidden).Value

                        Dr("ITC_DOCNO") = CType(.Items(Count).FindControl("hidDocNo"), HtmlControls.HtmlInputHidden).Value

                        ' A document date must parse as dd/MM/yyyy through ConvertToDate. A blank
                        ' date is allowed and leaves the column empty, while an unparsable one
                        ' aborts the whole add.
                        _DocDt = CType(.Items(Count).FindControl("hidDocDate"), HtmlControls.HtmlInputHidden).Value.Trim
                        If _DocDt <> "" Then
                            If _genfun.ConvertToDate(_DocDt, dtDocDt, "dd/MM/yyyy") = False Then
                                _genfun.RunScript(Me, "ShowError('Warning','Error in Doc Date..')", True)
                                _genfun.RunScript(Me, "RemNill();", True)
                                Exit Sub
                            Else
                                ' The parsed date is formatted back with the same pattern, so
                                ' every stored date has one layout.
                                Dr("ITD_DOCDT") = New GenFunction().GetDateString(dtDocDt, "dd/MM/yyyy")
                            End If
                        End If


                        Dr("ITC_DOCTYPE") = CType(.Items(Count).FindControl("hidDocType"), HtmlControls.HtmlInputHidden).Value

                        Dr("ITN_STRIP") = CType(.Items(Count).FindControl("hidStrip"), HtmlControls.HtmlInputHidden).Value
                        Dr("ITN_PACK") = CType(.Items(Count).FindControl("hidPack"), HtmlControls.HtmlInputHidden).Value

                        Dr("ITC_MRPTYPE") = CType(.Items(Count).FindControl("hidMrpType"), HtmlControls.HtmlInputHidden).Value
                        Dr("ITC_PURTYPE") = CType(.Items(Count).FindControl("hidPurType"), HtmlControls.HtmlInputHidden).Value
                        Dr("ITN_ORIGINALMRP") = CType(.Items(Count).FindControl("hidOrgMRP"), HtmlControls.HtmlInputHidden).Value

                        Dr("SUC_NAME") = CType(.Items(Count).FindControl("txtSupplier"), HtmlControls.HtmlInputText).Value

                        Dr("BATCH") = CType(.Items(Count).FindControl("txtBatch"), HtmlControls.HtmlInputText).Value
                        ' The expiry date follows the same rule as the document date: blank is
                        ' allowed, and an unparsable value stops the add.
                        _ExpDt = CType(.Items(Count).FindControl("txtExpDate"), HtmlControls.HtmlInputText).Value.Trim
                        If _ExpDt <> "" Then
                            If _genfun.ConvertToDate(_ExpDt, dtExpDt, "dd/MM/yyyy") = False Then
                                _genfun.RunScript(Me, "ShowError('Warning','Error in Expiry Date..')", True)
                                _genfun.RunScript(Me, "RemNill();", True)
                                Exit Sub
                            Else
                                Dr("ITD_EXPDATE") = New GenFunction().GetDateString(dtExpDt, "dd/MM/yyyy")
                            End If
                        End If


                        ' Numeric inputs go through Val, so blank text becomes 0 and text such as
                        ' '12abc' becomes 12 instead of raising an error.
                        Dr("ITN_QTY") = Val(CType(.Items(Count).FindControl("txtQty"), HtmlControls.HtmlInputText).Value)
                        Dr("ITN_LOOSE") = Val(CType(.Items(Count).FindControl("txtLQty"), HtmlControls.HtmlInputText).Value)
                        Dr("ITN_PRATE") = Val(CType(.Items(Count).FindControl("txtRate"), HtmlControls.HtmlInputText).Value)
                        Dr("ITN_MRP") = Val(CType(.Items(Count).FindControl("txtMRP"), HtmlControls.HtmlInputText).Value)

                        Dr("TXC_DESC") = CType(.Items(Count).FindControl("txtTax"), HtmlControls.HtmlInputText).Value

                        Dr("PSC_DESC") = CType(.Items(Count).FindControl("txtStore"), HtmlControls.HtmlInputText).Value

                        Dr("REMARKS") = CType(.Items(Count).FindControl("txtRemarks"), HtmlControls.HtmlTextArea).Value


                        Dr("PQTY") = Val(CType(.Items(Count).FindControl("txtPQty"), HtmlControls.HtmlInputText).Value)
                        Dr("PLQTY") = Val(CType(.Items(Count).FindControl("txtPLQty"), HtmlControls.HtmlInputText).Value)

                        ' ITC_TYPE takes the value of the adjustment type chosen in the row's
                        ' ddlAdjustType dropdown.
                        Dr("ITC_TYPE") = CType(.Items(Count).FindControl("ddlAdjustType"), DropDownList).SelectedItem.Value

                        ' The new, saved and removed markers are carried through as posted, so the
                        ' row keeps its state across the rebind.
                        Dr("ITC_NEW") = CType(.Items(Count).FindControl("hidItcNew"), HtmlControls.HtmlInputHidden).Value
                        Dr("SAVED") = CType(.Items(Count).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value
                        Dr("REMOVED") = CType(.Items(Count).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value

                        Dr("ITC_BREAKABLE") = CType(.Items(Count).FindControl("hidBreakable"), HtmlControls.HtmlInputHidden).Value
                        Dr("ITN_BREAKQTY") = CType(.Items(Count).FindControl("hidBreakableQty"), HtmlControls.HtmlInputHidden).Value

                        _Dt.Rows.Add(Dr)
                    End If
                Next
            End With

            With rptNillBatchdetails
                For count As Integer = 0 To rptNillBatchdetails.Items.Count - 1

                    ' A row is created for every nil item, but only rows that pass the quantity
                    ' test are added to the table; the rest are discarded.
                    Dr = _Dt.NewRow()
                    Dr("PQTY") = CType(.Items(count).FindControl("txtPQty"), HtmlControls.HtmlInputText).Value
                    Dr("PLQTY") = CType(.Items(count).FindControl("txtPLQty"), HtmlControls.HtmlInputText).Value


                    ' A row qualifies with a positive purchase or loose quantity. For example,
                    ' PQTY '0' with PLQTY '3' qualifies, while '0' and '0' do not.
                    If Val(Dr("PQTY")) > 0 Or Val(Dr("PLQTY")) > 0 Then
                        _ItmBtcTotPLqty += 1
                        _ItCount += 1
                        Dr("SLNO") = _ItCount



                        Dr("IT_CODE") = CType(.Items(count).FindControl("hidItCode"), HtmlControls.HtmlInputHidden).Value
                        Dr("ITC_SLNO") = CType(.Items(count).FindControl("hidItcSlno"), HtmlControls.HtmlInputHidden).Value


                        Dr("SU_CODE") = CType(.Items(count).FindControl("hidSuCode"), HtmlControls.HtmlInputHidden).Value
                        Dr("TX_CODE") = CType(.Items(count).FindControl("hidTxCode"), HtmlControls.HtmlInputHidden).Value
                        Dr("ST_CODE") = CType(.Items(count).FindControl("hidStCode"), HtmlControls.HtmlInputHidden).Value

                        ' These codes are checked again on the copied values, this time only for
                        ' rows that passed the quantity test.
                        If Dr("SU_CODE") = "" Then
                            _genfun.RunScript(Me, "ShowError('Warning','Supplier Cannot be Blank');", True)
                            _genfun.RunScript(Me, "RemNill();", True)
                            Exit Sub
                        End If

                        If Dr("TX_CODE") = "" Then
                            _genfun.RunScript(Me, "ShowError('Warning','Tax Cannot be Blank');", True)
                            _genfun.RunScript(Me, "RemNill();", True)
                            Exit Sub
                        End If

                        If Dr("ST_CODE") = "" Then
                            _genfun.RunScript(Me, "ShowError('Warning','Store Cannot be Blank');", False)
                            _genfun.RunScript(Me, "RemNill();", True)
                            Exit Sub
                        End If

                        Dr("ITC_DOCNO") = CType(.Items(count).FindControl("hidDocNo"), HtmlControls.HtmlInputHidden).Value

                        ' The document date is handled the same way as in the batch pass: blank is
                        ' kept empty, and an unparsable value aborts the add.
                        _DocDt = CType(.Items(count).FindControl("hidDocDate"), HtmlControls.HtmlInputHidden).Value.Trim
                        If _DocDt <> "" Then
                            If _genfun.ConvertToDate(_DocDt, dtDocDt, "dd/MM/yyyy") = False Then
                                _genfun.RunScript(Me, "ShowError('Warning','Error in Doc Date..');", True)
                                _genfun.RunScript(Me, "RemNill();", True)
                                Exit Sub
                            Else
                                Dr("ITD_DOCDT") = New GenFunction().GetDateString(dtDocDt, "dd/MM/yyyy")
                            End If
                        End If


                        Dr("ITC_DOCTYPE") = CType(.Items(count).FindControl("hidDocType"), HtmlControls.HtmlInputHidden).Value

                        Dr("ITN_STRIP") = CType(.Items(count).FindControl("hidStrip"), HtmlControls.HtmlInputHidden).Value
                        Dr("ITN_PACK") = CType(.Items(count).FindControl("hidPack"), HtmlControls.HtmlInputHidden).Value

                        Dr("ITC_MRPTYPE") = CType(.Items(count).FindControl("hidMrpType"), HtmlControls.HtmlInputHidden).Value
                        Dr("ITC_PURTYPE") = CType(.Items(count).FindControl("hidPurType"), HtmlControls.HtmlInputHidden).Value
                        Dr("ITN_ORIGINALMRP") = CType(.Items(count).FindControl("hidOrgMRP"), HtmlControls.HtmlInputHidden).Value

                        Dr("SUC_NAME") = CType(.Items(count).FindControl("txtSupplier"), HtmlControls.HtmlInputText).Value

                        Dr("BATCH") = CType(.Items(count).FindControl("txtBatch"), HtmlControls.HtmlInputText).Value
                        ' This expiry text is passed to ConvertToDate without Trim, unlike the
                        ' batch pass.
                        _ExpDt = CType(.Items(count).FindControl("txtExpDate"), HtmlControls.HtmlInputText).Value
                        If _ExpDt <> "" Then
                            If _genfun.ConvertToDate(_ExpDt, dtExpDt, "dd/MM/yyyy") = False Then
                                _genfun.RunScript(Me, "ShowError('Warning','Error in Expiry Date..');", True)
                                _genfun.RunScript(Me, "RemNill();", True)
                                Exit Sub
                            Else
                                Dr("ITD_EXPDATE") = New GenFunction().GetDateString(dtExpDt, "dd/MM/yyyy")
                            End If
                        End If


                        Dr("ITN_QTY") = Val(CType(.Items(count).FindControl("txtQty"), HtmlControls.HtmlInputText).Value)
                        Dr("ITN_LOOSE") = Val(CType(.Items(count).FindControl("txtLQty"), HtmlControls.HtmlInputText).Value)
                        Dr("ITN_PRATE") = Val(CType(.Items(count).FindControl("txtRate"), HtmlControls.HtmlInputText).Value)
                        Dr("ITN_MRP") = Val(CType(.Items(count).FindControl("txtMRP"), HtmlControls.HtmlInputText).Value)

                        Dr("TXC_DESC") = CType(.Items(count).FindControl("txtTax"), HtmlControls.HtmlInputText).Value

                        Dr("PSC_DESC") = CType(.Items(count).FindControl("txtStore"), HtmlControls.HtmlInputText).Value

                        Dr("REMARKS") = CType(.Items(count).FindControl("txtRemarks"), HtmlControls.HtmlTextArea).Value


                        ' The quantities are stored as their Val results, replacing the raw text
                        ' set when the row was created.
                        Dr("PQTY") = Val(CType(.Items(count).FindControl("txtPQty"), HtmlControls.HtmlInputText).Value)
                        Dr("PLQTY") = Val(CType(.Items(count).FindControl("txtPLQty"), HtmlControls.HtmlInputText).Value)

                        Dr("ITC_TYPE") = CType(.Items(count).FindControl("ddlAdjustType"), DropDownList).SelectedItem.Value

                        Dr("ITC_NEW") = CType(.Items(count).FindControl("hidItcNew"), HtmlControls.HtmlInputHidden).Value
                        Dr("SAVED") = CType(.Items(count).FindControl("hidSaved"), HtmlControls.HtmlInputHidden).Value
                        Dr("REMOVED") = CType(.Items(count).FindControl("hidRemoved"), HtmlControls.HtmlInputHidden).Value

                        Dr("ITC_BREAKABLE") = CType(.Items(count).FindControl("hidBreakable"), HtmlControls.HtmlInputHidden).Value
                        Dr("ITN_BREAKQTY") = CType(.Items(count).FindControl("hidBreakableQty"), HtmlControls.HtmlInputHidden).Value

                        ' Set explicitly so that the next add recognises these rows in the batch
                        ' repeater and leaves them out of the second pass.
                        Dr("ITC_FLAG") = "NILL"
                        _Dt.Rows.Add(Dr)

                    End If

                Next
            End With


            ' When no nil row qualified, the warning is shown but the batch repeater is still
            ' rebound from the copied rows. Otherwise the rows are bound the same way, and an
            ' empty table in either branch gives 'Add any Item' instead.
            If _ItmBtcTotPLqty = 0 Then
                _genfun.RunScript(Me, "ShowError('Warning','Enter any Qty to Nill Batch');", True)
                _genfun.RunScript(Me, "RemNill();", True)
                If _Dt.Rows.Count > 0 Then
                    rptBatchdetails.DataSource = _Dt
                    rptBatchdetails.DataBind()
                Else
                    _genfun.RunScript(Me, "ShowError('Warning','Add any Item');", True)
                    _genfun.RunScript(Me, "RemNill();", True)
                End If
            Else

                If _Dt.Rows.Count > 0 Then
                    rptBatchdetails.DataSource = _Dt
                    rptBatchdetails.DataBind()
                Else
                    _genfun.RunScript(Me, "ShowError('Warning','Add any Item');", True)
                    _genfun.RunScript(Me, "RemNill();", True)

                End If
            End If


            ' This runs after every branch above that does not exit. So the batch popup reappears
            ' and the nil popup stops rendering even after those warnings.
            _genfun.RunScript(Me, "$('#divBatchDetails').show();", True)
            divNillBatchDetails.Visible = False

        Catch ex As Exception
            ' On an exception the nil popup is left rendered, but the script removes it from the
            ' page and shows the batch popup. The error is logged and no message is shown to the
            ' user.
            divNillBatchDetails.Visible = True
            _genfun.RunScript(Me, "$('#divNillBatchDetails').remove();$('#divBatchDetails').css('display','block');", False)

            _genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")

        Finally


        End Try
    End Sub

    ' The nill popup's close image hides the nill popup and shows the batch popup again.
    Protected Sub btnNillBatchClose_Click(sender As Object, e As ImageClickEventArgs) Handles btnNillBatchClose.Click
        divNillBatchDetails.Visible = False
        _genfun.RunScript(Me, "$('#divBatchDetails').show();", True)
    End Sub


    ''' <summary>
    ''' Refuses to save when RptrAdjustItem has no rows. SaveData returns an Object: a Boolean
    ''' reports success or failure, a String is a warning text for the user, and any other type
    ''' shows nothing.
    ''' </summary>
    Protected Sub btSave_ServerClick(sender As Object, e As EventArgs) Handles btSave.ServerClick
        If RptrAdjustItem.Items.Count = 0 Then
            _genfun.RunScript(Me, "ShowError('Warning','Add Any Item');", False)
            Exit Sub
        End If
        Dim result As Object = SaveData()
        If TypeOf result Is Boolean Then

            If result Then

                _genfun.RunScript(Me, "ShowError('Info','Data Saved Successfully')", False)
                ' After a successful save, the page data, the item repeater and the adjustment
                ' history are reloaded; the history call gets an empty string.
                LoadPageInitData()
                initializeRepeater()
                GetStockAdjHistory("")
            Else
                _genfun.RunScript(Me, "ShowError('Error','There is an Error')", False)
            End If

        ElseIf TypeOf result Is String Then

            ' The returned text is placed inside the warning message, with one space added on each
            ' side.
            _genfun.RunScript(Me, "ShowError('Warning',' " & result & " ')", False)


        End If


    End Sub

End Class
