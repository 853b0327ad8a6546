' Maintains an editable grid of stock batch lines that exists only in the posted-back repeater
' controls, with the repeater footer acting as the entry form. AddRow checks the footer fields,
' rebuilds a DataTable from every grid row, and then either overwrites the row named by the
' footer's hidden serial number and batch or appends a new row, before binding the table back.
' EditRow copies one row into the footer without rebinding, so a later AddRow writes the changes
' back to that row. DeleteRow rebuilds the table without the chosen row and renumbers the rest.
' ClearTxt resets the footer. Input problems are shown through a client ShowError script, and
' exceptions are written to the log.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports DatamateFx40.Mediware.CAS.Domain
Imports DatamateFx40.Mediware.CAS.Core

Partial Class Indent_OutletStockAdjustment
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Dispatches the repeater's item commands. AddRow and DeleteRow rebuild tblRepeater from the
    ''' values posted back in each repeater item and then rebind, so whatever a user typed into the
    ''' rows survives the round trip. Each validation failure shows a warning through ShowError,
    ''' usually moves focus to the field, and leaves the method before any binding, so the grid
    ''' stays as it was posted.
    ''' </summary>
    Protected Sub rptBatchdetails_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptBatchdetails.ItemCommand
        ' slno is a single running counter. The rebuild loops number rows 1..n with it, and
        ' AddRow's new row takes the next value, so a fresh row appended after n existing rows
        ' gets n+1.
        Dim dtrow As DataRow : Dim tblRepeater As New DataTable
        Dim dtDocDate As Date : Dim dtExpDate As Date : Dim slno As Integer = 0
        Dim docdate As String = "" : Dim expdate As String = "" : Dim TextBatchVal As String : Dim hdnSlnoVal As String
        Dim i As Integer
        Try
            ' Each column is added by name only, so each is a String column. Numbers written
            ' through Val are stored as text: Val("12.50") gives 12.5, which is kept as "12.5".
            ' This is also why the SLNO filters later compare against quoted values.
            tblRepeater.Columns.Add("SLNO")
            tblRepeater.Columns.Add("IT_CODE")
            tblRepeater.Columns.Add("ITC_SLNO")
            tblRepeater.Columns.Add("SU_CODE")
            tblRepeater.Columns.Add("ITC_DOCNO")
            tblRepeater.Columns.Add("ITD_DOCDT")
            tblRepeater.Columns.Add("ITC_DOCTYPE")
            tblRepeater.Columns.Add("ITN_STRIP")
            tblRepeater.Columns.Add("ITN_PACK")
            tblRepeater.Columns.Add("TX_CODE")
            tblRepeater.Columns.Add("ST_CODE")
            tblRepeater.Columns.Add("ITC_MRPTYPE")
            tblRepeater.Columns.Add("ITC_PURTYPE")
            tblRepeater.Columns.Add("ITN_ORIGINALMRP")
            tblRepeater.Columns.Add("SUC_NAME")
            tblRepeater.Columns.Add("BATCH")
            tblRepeater.Columns.Add("ITD_EXPDATE")
            tblRepeater.Columns.Add("ITN_QTY")
            tblRepeater.Columns.Add("ITN_LOOSE")
            tblRepeater.Columns.Add("ITN_PRATE")
            tblRepeater.Columns.Add("ITN_MRP")
            tblRepeater.Columns.Add("PQTY")
            tblRepeater.Columns.Add("PLQTY")
            tblRepeater.Columns.Add("TXC_DESC")
            tblRepeater.Columns.Add("PSC_DESC")
            tblRepeater.Columns.Add("REMARKS")
            tblRepeater.Columns.Add("ITC_TYPE")
            tblRepeater.Columns.Add("ITC_NEW")
            tblRepeater.Columns.Add("SAVED")
            tblRepeater.Columns.Add("REMOVED")
            tblRepeater.Columns.Add("ITC_BREAKABLE")
            tblRepeater.Columns.Add("ITN_BREAKQTY")
            tblRepeater.Columns.Add("ITC_FLAG")
            ' Only these four command names do anything; any other command name passes through
            ' with the grid unchanged.
            Select Case e.CommandName
                Case "AddRow"
                    Dim FooterCtrl As Control
                    ' The code takes the repeater's last child control as the footer item.
                    ' FindControl on its first child resolves ids within that footer's naming
                    ' container, which holds the entry fields.
                    FooterCtrl = rptBatchdetails.Controls(rptBatchdetails.Controls.Count - 1).Controls(0)

                    ' The footer is checked field by field in a fixed order, and the first failure
                    ' ends the command, so the user sees one message at a time. No grid row has
                    ' been read yet at this point.
                    If CType(FooterCtrl.FindControl("txtFootBatch"), HtmlInputText).Value.Trim.Length = 0 Then
                        _genfun.RunScript(Me, "ShowError('Warning','Batch Cannot be Empty');", False)
                        CType(FooterCtrl.FindControl("txtFootBatch"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    ' Supplier needs both the hidden code and the visible name: a visible name
                    ' with an empty hdnSuCode is rejected, and so is a code with a blank name. Tax
                    ' and store are checked the same way further down.
                    If CType(FooterCtrl.FindControl("hdnSuCode"), HtmlInputHidden).Value = "" Or CType(FooterCtrl.FindControl("txtFootSupplier"), HtmlInputText).Value.Trim.Length = 0 Then
                        _genfun.RunScript(Me, "ShowError('Warning','Supplier name Cannot be Blank');", False)
                        CType(FooterCtrl.FindControl("txtFootSupplier"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If CType(FooterCtrl.FindControl("txtFootExpDate"), HtmlInputText).Value.Trim.Length = 0 Then
                        _genfun.RunScript(Me, "ShowError('Warning','Expiry Date Cannot be Empty');", False)
                        CType(FooterCtrl.FindControl("txtFootExpDate"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    ' The expiry must parse as dd/MM/yyyy and must then be later than the current
                    ' date and time, so yesterday's date is rejected with the second message. A
                    ' parse failure shows its own message without moving focus.
                    If CType(FooterCtrl.FindControl("txtFootExpDate"), HtmlInputText).Value.Trim.Length > 0 Then
                        expdate = CType(FooterCtrl.FindControl("txtFootExpDate"), HtmlInputText).Value.Trim()
                        If _genfun.ConvertToDate(expdate, dtExpDate, "dd/MM/yyyy") = False Then
                            _genfun.RunScript(Me, "ShowError('Warning','Error in Expiry Date')", False)
                            Exit Sub
                        End If
                        If dtExpDate < System.DateTime.Now Then
                            _genfun.RunScript(Me, "ShowError('Warning','Expiry Date should be greater than Current ')", False)
                            CType(FooterCtrl.FindControl("txtFootExpDate"), HtmlInputText).Focus()
                            Exit Sub
                        End If
                    End If
                    ' The blank test fails only when both quantity boxes are empty, so one filled
                    ' box is enough. The zero test below uses Val, which reads only the leading
                    ' number: "abc" counts as 0 and fails, while "5abc" counts as 5 and passes.
                    If CType(FooterCtrl.FindControl("txtFootPQty"), HtmlInputText).Value.Trim.Length = 0 And CType(FooterCtrl.FindControl("txtFootPLQty"), HtmlInputText).Value.Trim.Length = 0 Then
                        _genfun.RunScript(Me, "ShowError('Warning','Item Qty or Loose Qty Cannot be Blank');", False)
                        CType(FooterCtrl.FindControl("txtFootPQty"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If Val(CType(FooterCtrl.FindControl("txtFootPQty"), HtmlInputText).Value.Trim()) = 0 And Val(CType(FooterCtrl.FindControl("txtFootPLQty"), HtmlInputText).Value.Trim()) = 0 Then
                        _genfun.RunScript(Me, "ShowError('Warning','Item Qty or Loose Qty Cannot be Zero');", False)
                        CType(FooterCtrl.FindControl("txtFootPQty"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    ' Loose quantity is limited only when it is positive, and the limit is the
                    ' item's breakable quantity in hdnBreakableQty. With a breakable quantity of
                    ' 10, a loose quantity of 12 is rejected and 10 passes. An empty
                    ' hdnBreakableQty reads as 0, so it rejects any positive loose quantity.
                    If Val(CType(FooterCtrl.FindControl("txtFootPLQty"), HtmlInputText).Value) > 0 Then
                        If Val(CType(FooterCtrl.FindControl("txtFootPLQty"), HtmlInputText).Value) > Val(CType(FooterCtrl.FindControl("hdnBreakableQty"), HtmlInputHidden).Value) Then
                            _genfun.RunScript(Me, "ShowError('Warning','Item Loose Qty Cannot be greater than Breakable Qty');", False)
                            CType(FooterCtrl.FindControl("txtFootPLQty"), HtmlInputText).Focus()
                            Exit Sub
                        End If
                    End If
                    ' Rate and MRP each get a blank check and then a zero check. Because Val
                    ' returns 0 for text with no leading number, the zero check also rejects
                    ' non-numeric text.
                    If CType(FooterCtrl.FindControl("txtFootRate"), HtmlInputText).Value.Trim.Length = 0 Then
                        _genfun.RunScript(Me, "ShowError('Warning','Item Purchase Rate cannot be Blank');", False)
                        CType(FooterCtrl.FindControl("txtFootRate"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If Val(CType(FooterCtrl.FindControl("txtFootRate"), HtmlInputText).Value) = 0 Then
                        _genfun.RunScript(Me, "ShowError('Warning','Item Purchase Rate should be greater than Zero ');", False)
                        CType(FooterCtrl.FindControl("txtFootRate"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If CType(FooterCtrl.FindControl("txtFootMrp"), HtmlInputText).Value.Trim.Length = 0 Then
                        _genfun.RunScript(Me, "ShowError('Warning','Item MRP cannot be Blank');", False)
                        CType(FooterCtrl.FindControl("txtFootMrp"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If Val(CType(FooterCtrl.FindControl("txtFootMrp"), HtmlInputText).Value) = 0 Then
                        _genfun.RunScript(Me, "ShowError('Warning','Item MRP should be greater than Zero ');", False)
                        CType(FooterCtrl.FindControl("txtFootMrp"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    ' Tax and store, like supplier, need both a hidden code and visible text. The
                    ' visible text is not trimmed here, so a box holding only spaces counts as
                    ' filled.
                    If CType(FooterCtrl.FindControl("hdnTxCode"), HtmlInputHidden).Value = "" Or CType(FooterCtrl.FindControl("txtFootTax"), HtmlInputText).Value.Length = 0 Then
                        _genfun.RunScript(Me, "ShowError('Warning','Tax Cannot be Blank.');", False)
                        CType(FooterCtrl.FindControl("txtFootTax"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If CType(FooterCtrl.FindControl("hdnStCode"), HtmlInputHidden).Value = "" Or CType(FooterCtrl.FindControl("txtFootStore"), HtmlInputText).Value.Length = 0 Then
                        _genfun.RunScript(Me, "ShowError('Warning','Store Cannot be Blank.');", False)
                        CType(FooterCtrl.FindControl("txtFootStore"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    FooterCtrl = Nothing

                    With rptBatchdetails

                        ' The current grid rows are rebuilt from the posted controls rather than
                        ' from any stored table. SLNO is renumbered from 1 in display order, so
                        ' after this command each row's SLNO matches its position.
                        For i = 0 To rptBatchdetails.Items.Count - 1
                            dtrow = tblRepeater.NewRow
                            ' PQTY and PLQTY are first copied as raw text so the check below can
                            ' read them. They are overwritten with Val-converted numbers further
                            ' down.
                            dtrow("PQTY") = CType(.Items(i).FindControl("txtPQty"), HtmlInputText).Value
                            dtrow("PLQTY") = CType(.Items(i).FindControl("txtPLQty"), HtmlInputText).Value
                            slno += 1
                            dtrow("SLNO") = slno
                            dtrow("IT_CODE") = CType(.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value
                            dtrow("ITC_SLNO") = CType(.Items(i).FindControl("hidItcSlno"), HtmlInputHidden).Value
                            dtrow("SU_CODE") = CType(.Items(i).FindControl("hidSuCode"), HtmlInputHidden).Value
                            dtrow("TX_CODE") = CType(.Items(i).FindControl("hidTxCode"), HtmlInputHidden).Value
                            dtrow("ST_CODE") = CType(.Items(i).FindControl("hidStCode"), HtmlInputHidden).Value
                            ' A grid row with either quantity above zero must carry supplier, tax
                            ' and store codes; a row with both quantities at zero skips these
                            ' checks. Any failure abandons the whole command, including the footer
                            ' entry that already passed validation.
                            If Val(dtrow("PQTY")) > 0 Or Val(dtrow("PLQTY")) > 0 Then
                                If dtrow("SU_CODE") = "" Then
                                    _genfun.RunScript(Me, "ShowError('Warning','Supplier Cannot be Blank');", False)
                                    Exit Sub
                                ElseIf dtrow("TX_CODE") = "" Then
                                    _genfun.RunScript(Me, "ShowError('Warning','Tax Cannot be Blank');", False)
                                    Exit Sub
                                ElseIf dtrow("ST_CODE") = "" Then
                                    _genfun.RunScript(Me, "ShowError('Warning','Store Cannot be Blank');", False)
                                    Exit Sub
                                End If
                            End If
                            dtrow("ITC_DOCNO") = CType(.Items(i).FindControl("hidDocNo"), HtmlInputHidden).Value
                            docdate = CType(.Items(i).FindControl("hidDocDate"), HtmlInputHidden).Value
                            ' An empty doc date leaves ITD_DOCDT unset (DBNull). A non-empty one
                            ' is parsed and written back as dd/MM/yyyy, so text that does not
                            ' parse stops the command instead of being carried forward.
                            If docdate <> "" Then
                                If _genfun.ConvertToDate(docdate, dtDocDate, "dd/MM/yyyy") = False Then
                                    _genfun.RunScript(Me, "ShowError('Warning','Error in Doc Date..')", False)
                                    Exit Sub
                                Else
                                    dtrow("ITD_DOCDT") = New GenFunction().GetDateString(dtDocDate, "dd/MM/yyyy")
                                End If
                            End If
                            dtrow("ITC_DOCTYPE") = CType(.Items(i).FindControl("hidDocType"), HtmlInputHidden).Value
                            dtrow("ITN_STRIP") = CType(.Items(i).FindControl("hidStrip"), HtmlInputHidden).Value
                            dtrow("ITN_PACK") = CType(.Items(i).FindControl("hidPack"), HtmlInputHidden).Value
                            dtrow("ITC_MRPTYPE") = CType(.Items(i).FindControl("hidMrpType"), HtmlInputHidden).Value
                            dtrow("ITC_PURTYPE") = CType(.Items(i).FindControl("hidPurType"), HtmlInputHidden).Value
                            dtrow("ITN_ORIGINALMRP") = CType(.Items(i).FindControl("hidOrgMRP"), HtmlInputHidden).Value
                            dtrow("SUC_NAME") = CType(.Items(i).FindControl("txtSupplier"), HtmlInputText).Value
                            ' Batch is trimmed when read from grid rows, but the footer batch is
                            ' stored as typed, and the match test uses the trimmed footer value. A
                            ' footer "B1 " therefore matches a row batch "B1"; the row then stores
                            ' "B1 " until the next rebuild trims it back.
                            dtrow("BATCH") = CType(.Items(i).FindControl("txtBatch"), HtmlInputText).Value.Trim()
                            expdate = CType(.Items(i).FindControl("txtExpDate"), HtmlInputText).Value
                            ' The expiry gets the same parse-and-reformat as the doc date: empty
                            ' leaves ITD_EXPDATE unset, and text that does not parse stops the
                            ' command. The later-than-now rule applies only to the footer, not to
                            ' existing rows.
                            If expdate <> "" Then
                                If _genfun.ConvertToDate(expdate, dtExpDate, "dd/MM/yyyy") = False Then
                                    _genfun.RunScript(Me, "ShowError('Warning','Error in Expiry Date..')", False)
                                    Exit Sub
                                Else
                                    dtrow("ITD_EXPDATE") = New GenFunction().GetDateString(dtExpDate, "dd/MM/yyyy")
                                End If
                            End If
                            ' Numeric fields pass through Val, so blank or non-numeric input
                            ' becomes 0 rather than an error.
                            dtrow("ITN_QTY") = Val(CType(.Items(i).FindControl("txtQty"), HtmlInputText).Value)
                            dtrow("ITN_LOOSE") = Val(CType(.Items(i).FindControl("txtLQty"), HtmlInputText).Value)
                            dtrow("ITN_PRATE") = Val(CType(.Items(i).FindControl("txtRate"), HtmlInputText).Value)
                            dtrow("ITN_MRP") = Val(CType(.Items(i).FindControl("txtMRP"), HtmlInputText).Value)
                            dtrow("TXC_DESC") = CType(.Items(i).FindControl("txtTax"), HtmlInputText).Value
                            dtrow("PSC_DESC") = CType(.Items(i).FindControl("txtStore"), HtmlInputText).Value
                            dtrow("REMARKS") = CType(.Items(i).FindControl("txtRemarks"), HtmlTextArea).Value
                            dtrow("PQTY") = Val(CType(.Items(i).FindControl("txtPQty"), HtmlInputText).Value)
                            dtrow("PLQTY") = Val(CType(.Items(i).FindControl("txtPLQty"), HtmlInputText).Value)
                            ' Existing rows keep the adjust type chosen in their own dropdown.
                            ' Their new, saved, removed and flag values are carried through
                            ' unchanged from hidden fields.
                            dtrow("ITC_TYPE") = CType(.Items(i).FindControl("ddlAdjustType"), DropDownList).SelectedItem.Value
                            dtrow("ITC_NEW") = CType(.Items(i).FindControl("hidItcNew"), HtmlInputHidden).Value
                            dtrow("SAVED") = CType(.Items(i).FindControl("hidSaved"), HtmlInputHidden).Value
                            dtrow("REMOVED") = CType(.Items(i).FindControl("hidRemoved"), HtmlInputHidden).Value
                            dtrow("ITC_BREAKABLE") = CType(.Items(i).FindControl("hidBreakable"), HtmlInputHidden).Value
                            dtrow("ITN_BREAKQTY") = CType(.Items(i).FindControl("hidBreakableQty"), HtmlInputHidden).Value
                            dtrow("ITC_FLAG") = CType(.Items(i).FindControl("hidItcFlag"), HtmlInputHidden).Value
                            tblRepeater.Rows.Add(dtrow)
                            tblRepeater.AcceptChanges()
                        Next
                    End With
                    Dim FooterCtrl2 As Control
                    ' The footer is looked up again after the loop; these are the same controls
                    ' that were validated above.
                    FooterCtrl2 = rptBatchdetails.Controls(rptBatchdetails.Controls.Count - 1).Controls(0)
                    TextBatchVal = CType(FooterCtrl2.FindControl("txtFootBatch"), HtmlInputText).Value
                    ' Val turns the footer's hidden serial number into a number and back to text,
                    ' so " 3 " becomes "3" and an empty value becomes "0". No rebuilt row has SLNO
                    ' 0, so a footer without a serial number always takes the new-row branch.
                    hdnSlnoVal = Val(CType(FooterCtrl2.FindControl("hdnSlno"), HtmlInputHidden).Value.Trim())
                    ' A row counts as an edit only when it has both the footer's serial number and
                    ' its trimmed batch. Single quotes in the batch are doubled so the filter
                    ' expression stays valid. For example, footer serial 2 with batch "B1" updates
                    ' row 2 only if row 2's batch is "B1". If the batch was changed in the footer,
                    ' the entry is appended as a new row and row 2 stays as it was.
                    If tblRepeater.Select("SLNO='" & hdnSlnoVal & "' AND BATCH='" & CType(FooterCtrl2.FindControl("txtFootBatch"), HtmlInputText).Value.Trim().Replace("'", "''") & "'  ").Count > 0 Then
                        ' This second lookup matches on serial number alone and uses the hidden
                        ' value as posted. SLNO values are unique after renumbering, so at most
                        ' one row comes back.
                        dtrow = tblRepeater.Select("SLNO='" & CType(FooterCtrl2.FindControl("hdnSlno"), HtmlInputHidden).Value & "'").FirstOrDefault
                    Else
                        ' A new row gets the next serial number, empty document fields, and 0 for
                        ' SAVED and REMOVED. The "SlNo" key resolves to the SLNO column because
                        ' DataRow lookup by column name ignores case when only one column matches.
                        dtrow = tblRepeater.NewRow
                        slno += 1
                        dtrow("SlNo") = slno
                        dtrow("ITC_DOCNO") = ""
                        dtrow("ITD_DOCDT") = ""
                        dtrow("ITC_DOCTYPE") = ""
                        dtrow("SAVED") = 0
                        dtrow("REMOVED") = 0
                    End If
                    ' From here the footer fills the row in both cases, so an edit replaces every
                    ' footer-backed field. Document number, date and type, SAVED and REMOVED are
                    ' not touched on an edit and keep the values rebuilt from the grid.
                    dtrow("IT_CODE") = CType(FooterCtrl2.FindControl("hdnItCode"), HtmlInputHidden).Value
                    dtrow("ITC_SLNO") = CType(FooterCtrl2.FindControl("hdnItcSlno"), HtmlInputHidden).Value
                    dtrow("SU_CODE") = CType(FooterCtrl2.FindControl("hdnSuCode"), HtmlInputHidden).Value
                    dtrow("TX_CODE") = CType(FooterCtrl2.FindControl("hdnTxCode"), HtmlInputHidden).Value
                    dtrow("ST_CODE") = CType(FooterCtrl2.FindControl("hdnStCode"), HtmlInputHidden).Value
                    dtrow("ITN_STRIP") = CType(FooterCtrl2.FindControl("hdnStrip"), HtmlInputHidden).Value
                    dtrow("ITN_PACK") = CType(FooterCtrl2.FindControl("hdnPack"), HtmlInputHidden).Value
                    ' MRP type and purchase type come from the footer's select controls, whereas
                    ' the rebuilt grid rows took them from hidden fields.
                    dtrow("ITC_MRPTYPE") = CType(FooterCtrl2.FindControl("cmbMrpType"), HtmlSelect).Value
                    dtrow("ITC_PURTYPE") = CType(FooterCtrl2.FindControl("cmbPurType"), HtmlSelect).Value
                    ' The original MRP is stored here as a Val-converted number, while the grid
                    ' rows keep their hidden field's text as is.
                    dtrow("ITN_ORIGINALMRP") = Val(CType(FooterCtrl2.FindControl("txtFootOriginalMRP"), HtmlInputText).Value)
                    dtrow("SUC_NAME") = CType(FooterCtrl2.FindControl("txtFootSupplier"), HtmlInputText).Value
                    dtrow("BATCH") = CType(FooterCtrl2.FindControl("txtFootBatch"), HtmlInputText).Value
                    expdate = CType(FooterCtrl2.FindControl("txtFootExpDate"), HtmlInputText).Value
                    If expdate <> "" Then
                        If _genfun.ConvertToDate(expdate, dtExpDate, "dd/MM/yyyy") = False Then
                            _genfun.RunScript(Me, "ShowError('Warning','Error in Expiry Date..')", False)
                            CType(FooterCtrl2.FindControl("txtFootExpDate"), HtmlInputText).Focus()
                            Exit Sub
                        Else
                            dtrow("ITD_EXPDATE") = New GenFunction().GetDateString(dtExpDate, "dd/MM/yyyy")
                        End If
                    End If
                    dtrow("ITN_QTY") = Val(CType(FooterCtrl2.FindControl("txtFootQty"), HtmlInputText).Value)
                    dtrow("ITN_LOOSE") = Val(CType(FooterCtrl2.FindControl("txtFootLQty"), HtmlInputText).Value)
                    dtrow("ITN_PRATE") = Val(CType(FooterCtrl2.FindControl("txtFootRate"), HtmlInputText).Value)
                    dtrow("ITN_MRP") = Val(CType(FooterCtrl2.FindControl("txtFootMRP"), HtmlInputText).Value)
                    dtrow("TXC_DESC") = CType(FooterCtrl2.FindControl("txtFootTax"), HtmlInputText).Value
                    dtrow("PSC_DESC") = CType(FooterCtrl2.FindControl("txtFootStore"), HtmlInputText).Value
                    dtrow("REMARKS") = CType(FooterCtrl2.FindControl("txtFootRemarks"), HtmlTextArea).Value
                    dtrow("PQTY") = Val(CType(FooterCtrl2.FindControl("txtFootPQty"), HtmlInputText).Value)
                    dtrow("PLQTY") = Val(CType(FooterCtrl2.FindControl("txtFootPLQty"), HtmlInputText).Value)
                    ' Every row added or edited through the footer gets ITC_NEW "N", whatever
                    ' value the row had before.
                    dtrow("ITC_NEW") = "N"
                    dtrow("ITC_TYPE") = "E"
                    dtrow("ITC_BREAKABLE") = CType(FooterCtrl2.FindControl("hdnBreakable"), HtmlInputHidden).Value
                    dtrow("ITN_BREAKQTY") = CType(FooterCtrl2.FindControl("hdnBreakableQty"), HtmlInputHidden).Value
                    dtrow("ITC_FLAG") = CType(FooterCtrl2.FindControl("hdnItcFlag"), HtmlInputHidden).Value
                    ' The expiry is read again, trimmed this time, and parsed once more. The date
                    ' string written here is the one the row keeps.
                    expdate = CType(FooterCtrl2.FindControl("txtFootExpDate"), HtmlInputText).Value.Trim()
                    If expdate <> "" Then
                        If _genfun.ConvertToDate(expdate, dtExpDate, "dd/MM/yyyy") = False Then
                            _genfun.RunScript(Me, "ShowError('Warning','Error in Expiry Date..')", False)
                            Exit Sub
                        Else
                            dtrow("ITD_EXPDATE") = New GenFunction().GetDateString(dtExpDate, "dd/MM/yyyy")
                        End If
                    End If
                    dtrow("ITN_QTY") = Val(CType(FooterCtrl2.FindControl("txtFootQty"), HtmlInputText).Value)
                    dtrow("ITN_LOOSE") = Val(CType(FooterCtrl2.FindControl("txtFootLQty"), HtmlInputText).Value)
                    ' ITC_TYPE finally takes the footer dropdown's selected value in place of the
                    ' "E" written above, so footer rows are bound with the type chosen in the
                    ' footer.
                    dtrow("ITC_TYPE") = CType(FooterCtrl2.FindControl("ddlFootAdjustType"), DropDownList).SelectedValue
                    ' A new row is appended only when dtrow is not in tblRepeater yet. On an edit,
                    ' dtrow came from Select and already belongs to tblRepeater, and adding it again
                    ' would throw.
                    If dtrow.RowState = DataRowState.Detached Then
                        tblRepeater.Rows.Add(dtrow)
                    End If
                    FooterCtrl2 = Nothing
                    ' Binding recreates the repeater items from tblRepeater, so only what was
                    ' copied into its columns reaches the redrawn grid, including the added or
                    ' changed row.
                    tblRepeater.AcceptChanges()
                    rptBatchdetails.DataSource = tblRepeater
                    rptBatchdetails.DataBind()
                Case "EditRow"
                    ' Editing does not rebind; it only copies the chosen row's values into the
                    ' footer, where the user changes them and then submits AddRow. The footer's
                    ' hdnSlno is set to the row's serial number, so that AddRow updates this row
                    ' in place as long as the batch is left unchanged.
                    With rptBatchdetails
                        tblRepeater.Clear()
                        For i = 0 To rptBatchdetails.Items.Count - 1
                            ' CommandArgument is compared as text with each row's hidden serial
                            ' number, so it must equal the posted value exactly, for example "3".
                            If e.CommandArgument = CType(.Items(i).FindControl("hidSlno"), HtmlInputHidden).Value Then
                                Dim FooterCtrl As Control
                                FooterCtrl = rptBatchdetails.Controls(rptBatchdetails.Controls.Count - 1).Controls(0)
                                CType(FooterCtrl.FindControl("hdnSlno"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidSlno"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("hdnItCode"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("hdnItcSlno"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidItcSlno"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("hdnSuCode"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidSuCode"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("hdnTxCode"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidTxCode"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("hdnStCode"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidStCode"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("hdnStrip"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidStrip"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("hdnPack"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidPack"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("hdnMrpType"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidMrpType"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("hdnPurType"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidPurType"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("hdnBreakable"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidBreakable"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("hdnBreakableQty"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidBreakableQty"), HtmlInputHidden).Value
                                ' The original MRP is copied from the row's visible txtORGMRP box
                                ' into both the footer's hidden and visible fields, whereas the
                                ' rebuild loops read hidOrgMRP.
                                CType(FooterCtrl.FindControl("hdnOrgMRP"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("txtORGMRP"), HtmlInputText).Value
                                CType(FooterCtrl.FindControl("txtFootOriginalMRP"), HtmlInputText).Value = CType(rptBatchdetails.Items(i).FindControl("txtORGMRP"), HtmlInputText).Value

                                ' The new, saved and removed flags are copied to the footer, but
                                ' AddRow does not read the footer's hdnItcNew, hdnSaved or
                                ' hdnRemoved back. On an edit the row keeps the flags rebuilt from
                                ' the grid, except ITC_NEW, which AddRow sets to "N".
                                CType(FooterCtrl.FindControl("hdnItcNew"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidItcNew"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("hdnSaved"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidSaved"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("hdnRemoved"), HtmlInputHidden).Value = CType(rptBatchdetails.Items(i).FindControl("hidRemoved"), HtmlInputHidden).Value
                                CType(FooterCtrl.FindControl("txtFootSupplier"), HtmlInputText).Value = CType(rptBatchdetails.Items(i).FindControl("txtSupplier"), HtmlInputText).Value
                                CType(FooterCtrl.FindControl("txtFootStore"), HtmlInputText).Value = CType(rptBatchdetails.Items(i).FindControl("txtStore"), HtmlInputText).Value
                                CType(FooterCtrl.FindControl("txtFootBatch"), HtmlInputText).Value = CType(rptBatchdetails.Items(i).FindControl("txtBatch"), HtmlInputText).Value
                                CType(FooterCtrl.FindControl("txtFootTax"), HtmlInputText).Value = CType(rptBatchdetails.Items(i).FindControl("txtTax"), HtmlInputText).Value
                                CType(FooterCtrl.FindControl("txtFootExpDate"), HtmlInputText).Value = CType(rptBatchdetails.Items(i).FindControl("txtExpDate"), HtmlInputText).Value
                                CType(FooterCtrl.FindControl("txtFootQty"), HtmlInputText).Value = CType(rptBatchdetails.Items(i).FindControl("txtQty"), HtmlInputText).Value
                                CType(FooterCtrl.FindControl("txtFootLQty"), HtmlInputText).Value = CType(rptBatchdetails.Items(i).FindControl("txtLQty"), HtmlInputText).Value
                                CType(FooterCtrl.FindControl("txtFootRate"), HtmlInputText).Value = CType(rptBatchdetails.Items(i).FindControl("txtRate"), HtmlInputText).Value
                                CType(FooterCtrl.FindControl("txtFootMRP"), HtmlInputText).Value = CType(rptBatchdetails.Items(i).FindControl("txtMRP"), HtmlInputText).Value
                                CType(FooterCtrl.FindControl("txtFootPQty"), HtmlInputText).Value = CType(rptBatchdetails.Items(i).FindControl("txtPQty"), HtmlInputText).Value
                                CType(FooterCtrl.FindControl("txtFootPLQty"), HtmlInputText).Value = CType(rptBatchdetails.Items(i).FindControl("txtPLQty"), HtmlInputText).Value
                                CType(FooterCtrl.FindControl("txtFootRemarks"), HtmlTextArea).Value = CType(rptBatchdetails.Items(i).FindControl("txtRemarks"), HtmlTextArea).Value
                                CType(FooterCtrl.FindControl("ddlFootAdjustType"), DropDownList).SelectedValue = CType(rptBatchdetails.Items(i).FindControl("ddlAdjustType"), DropDownList).SelectedItem.Value
                                ' Both select values are copied straight across; AddRow later
                                ' reads these footer selects for ITC_MRPTYPE and ITC_PURTYPE.
                                CType(FooterCtrl.FindControl("cmbMrpType"), HtmlSelect).Value = CType(rptBatchdetails.Items(i).FindControl("cmbMrpType"), HtmlSelect).Value
                                CType(FooterCtrl.FindControl("cmbPurType"), HtmlSelect).Value = CType(rptBatchdetails.Items(i).FindControl("cmbPurType"), HtmlSelect).Value
                                FooterCtrl = Nothing
                            End If
                        Next
                    End With
                Case "DeleteRow"
                    ' Delete rebuilds the table without the row whose hidden serial number equals
                    ' CommandArgument and renumbers the rest from 1. For example, rows 1, 2 and 3
                    ' with "2" deleted become rows 1 and 2, and the old row 3 is now numbered 2.
                    With rptBatchdetails
                        tblRepeater.Clear()
                        slno = 0
                        For i = 0 To rptBatchdetails.Items.Count - 1
                            ' Unlike AddRow, delete runs no supplier, tax or store checks on the
                            ' kept rows; only a doc or expiry date that fails to parse stops it.
                            If e.CommandArgument <> CType(.Items(i).FindControl("hidSlno"), HtmlInputHidden).Value Then
                                dtrow = tblRepeater.NewRow
                                dtrow("PQTY") = CType(.Items(i).FindControl("txtPQty"), HtmlInputText).Value
                                dtrow("PLQTY") = CType(.Items(i).FindControl("txtPLQty"), HtmlInputText).Value
                                slno += 1
                                dtrow("SLNO") = slno
                                dtrow("IT_CODE") = CType(.Items(i).FindControl("hidItCode"), HtmlInputHidden).Value
                                dtrow("ITC_SLNO") = CType(.Items(i).FindControl("hidItcSlno"), HtmlInputHidden).Value
                                dtrow("SU_CODE") = CType(.Items(i).FindControl("hidSuCode"), HtmlInputHidden).Value
                                dtrow("TX_CODE") = CType(.Items(i).FindControl("hidTxCode"), HtmlInputHidden).Value
                                dtrow("ST_CODE") = CType(.Items(i).FindControl("hidStCode"), HtmlInputHidden).Value
                                dtrow("ITC_DOCNO") = CType(.Items(i).FindControl("hidDocNo"), HtmlInputHidden).Value
                                docdate = CType(.Items(i).FindControl("hidDocDate"), HtmlInputHidden).Value
                                If docdate <> "" Then
                                    If _genfun.ConvertToDate(docdate, dtDocDate, "dd/MM/yyyy") = False Then
                                        _genfun.RunScript(Me, "ShowError('Warning','Error in Doc Date..')", False)
                                        Exit Sub
                                    Else
                                        dtrow("ITD_DOCDT") = New GenFunction().GetDateString(dtDocDate, "dd/MM/yyyy")
                                    End If
                                End If
                                dtrow("ITC_DOCTYPE") = CType(.Items(i).FindControl("hidDocType"), HtmlInputHidden).Value
                                dtrow("ITN_STRIP") = CType(.Items(i).FindControl("hidStrip"), HtmlInputHidden).Value
                                dtrow("ITN_PACK") = CType(.Items(i).FindControl("hidPack"), HtmlInputHidden).Value
                                dtrow("ITC_MRPTYPE") = CType(.Items(i).FindControl("hidMrpType"), HtmlInputHidden).Value
                                dtrow("ITC_PURTYPE") = CType(.Items(i).FindControl("hidPurType"), HtmlInputHidden).Value
                                dtrow("ITN_ORIGINALMRP") = CType(.Items(i).FindControl("hidOrgMRP"), HtmlInputHidden).Value
                                dtrow("SUC_NAME") = CType(.Items(i).FindControl("txtSupplier"), HtmlInputText).Value
                                dtrow("BATCH") = CType(.Items(i).FindControl("txtBatch"), HtmlInputText).Value.Trim()
                                expdate = CType(.Items(i).FindControl("txtExpDate"), HtmlInputText).Value
                                If expdate <> "" Then
                                    If _genfun.ConvertToDate(expdate, dtExpDate, "dd/MM/yyyy") = False Then
                                        _genfun.RunScript(Me, "ShowError('Warning','Error in Expiry Date..')", False)
                                        Exit Sub
                                    Else
                                        dtrow("ITD_EXPDATE") = New GenFunction().GetDateString(dtExpDate, "dd/MM/yyyy")
                                    End If
                                End If
                                dtrow("ITN_QTY") = Val(CType(.Items(i).FindControl("txtQty"), HtmlInputText).Value)
                                dtrow("ITN_LOOSE") = Val(CType(.Items(i).FindControl("txtLQty"), HtmlInputText).Value)
                                dtrow("ITN_PRATE") = Val(CType(.Items(i).FindControl("txtRate"), HtmlInputText).Value)
                                dtrow("ITN_MRP") = Val(CType(.Items(i).FindControl("txtMRP"), HtmlInputText).Value)
                                dtrow("TXC_DESC") = CType(.Items(i).FindControl("txtTax"), HtmlInputText).Value
                                dtrow("PSC_DESC") = CType(.Items(i).FindControl("txtStore"), HtmlInputText).Value
                                dtrow("REMARKS") = CType(.Items(i).FindControl("txtRemarks"), HtmlTextArea).Value
                                dtrow("PQTY") = Val(CType(.Items(i).FindControl("txtPQty"), HtmlInputText).Value)
                                dtrow("PLQTY") = Val(CType(.Items(i).FindControl("txtPLQty"), HtmlInputText).Value)
                                dtrow("ITC_TYPE") = CType(.Items(i).FindControl("ddlAdjustType"), DropDownList).SelectedItem.Value
                                dtrow("ITC_NEW") = CType(.Items(i).FindControl("hidItcNew"), HtmlInputHidden).Value
                                dtrow("SAVED") = CType(.Items(i).FindControl("hidSaved"), HtmlInputHidden).Value
                                dtrow("REMOVED") = CType(.Items(i).FindControl("hidRemoved"), HtmlInputHidden).Value
                                dtrow("ITC_BREAKABLE") = CType(.Items(i).FindControl("hidBreakable"), HtmlInputHidden).Value
                                dtrow("ITN_BREAKQTY") = CType(.Items(i).FindControl("hidBreakableQty"), HtmlInputHidden).Value
                                dtrow("ITC_FLAG") = CType(.Items(i).FindControl("hidItcFlag"), HtmlInputHidden).Value
                                tblRepeater.Rows.Add(dtrow)
                                tblRepeater.AcceptChanges()
                            End If
                        Next
                    End With
                    ' Binding redraws the grid with the new numbering. The deleted row disappears
                    ' because it was never added to the table.
                    tblRepeater.AcceptChanges()
                    rptBatchdetails.DataSource = tblRepeater
                    rptBatchdetails.DataBind()
                Case "ClearTxt"
                    Dim FooterCtrl As Control
                    ' ClearTxt resets the footer to a blank entry without touching the grid rows
                    ' or rebinding.
                    FooterCtrl = rptBatchdetails.Controls(rptBatchdetails.Controls.Count - 1).Controls(0)
                    CType(FooterCtrl.FindControl("txtFootPQty"), HtmlInputText).Value = ""
                    CType(FooterCtrl.FindControl("txtFootPLQty"), HtmlInputText).Value = ""
                    CType(FooterCtrl.FindControl("txtFootSupplier"), HtmlInputText).Value = ""
                    CType(FooterCtrl.FindControl("txtFootBatch"), HtmlInputText).Value = ""
                    ' The expiry box is filled with tomorrow's date as dd/MM/yyyy, which passes
                    ' AddRow's later-than-now rule.
                    CType(FooterCtrl.FindControl("txtFootExpDate"), HtmlInputText).Value = New GenFunction().GetDateString(Date.Now.AddDays(1), "dd/MM/yyyy")
                    ' Rate and MRP are reset from the page's hdnTempPRate and hdnTempMRP, rounded
                    ' to the number of decimals in hidRateRound, with digit grouping off. For
                    ' example, 1234.5 with hidRateRound "2" gives "1234.50" rather than
                    ' "1,234.50". CDbl and CInt throw on empty or non-numeric hidden values, which
                    ' ends in the Catch below. These two boxes are found through e.Item rather
                    ' than FooterCtrl, so they resolve only when the command is raised from the
                    ' footer.
                    CType(e.Item.FindControl("txtFootRate"), HtmlInputText).Value = FormatNumber(CDbl(hdnTempPRate.Value), CInt(hidRateRound.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)
                    CType(e.Item.FindControl("txtFootMrp"), HtmlInputText).Value = FormatNumber(CDbl(hdnTempMRP.Value), CInt(hidRateRound.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)
                    CType(FooterCtrl.FindControl("txtFootTax"), HtmlInputText).Value = ""
                    CType(FooterCtrl.FindControl("txtFootStore"), HtmlInputText).Value = ""
                    CType(FooterCtrl.FindControl("txtFootRemarks"), HtmlTextArea).Value = ""
                    CType(FooterCtrl.FindControl("txtFootPQty"), HtmlInputText).Value = ""
                    CType(FooterCtrl.FindControl("txtFootPLQty"), HtmlInputText).Value = ""
                    ' Adjust type returns to the first list entry and the hidden codes are
                    ' emptied, so an AddRow straight after must pick supplier, tax and store
                    ' again. hdnSlno is not cleared, so a serial number set by EditRow stays in
                    ' the footer, and a later AddRow with that row's batch still updates that row.
                    CType(FooterCtrl.FindControl("ddlFootAdjustType"), DropDownList).SelectedIndex = 0
                    CType(FooterCtrl.FindControl("hdnItcType"), HtmlInputHidden).Value = ""
                    CType(FooterCtrl.FindControl("hdnItCode"), HtmlInputHidden).Value = ""
                    CType(FooterCtrl.FindControl("hdnItcSlno"), HtmlInputHidden).Value = ""
                    CType(FooterCtrl.FindControl("hdnSuCode"), HtmlInputHidden).Value = ""
                    CType(FooterCtrl.FindControl("hdnTxCode"), HtmlInputHidden).Value = ""
                    CType(FooterCtrl.FindControl("hdnStCode"), HtmlInputHidden).Value = ""
                    CType(FooterCtrl.FindControl("hdnItcNew"), HtmlInputHidden).Value = ""
                    CType(FooterCtrl.FindControl("hdnBreakable"), HtmlInputHidden).Value = ""
                    CType(FooterCtrl.FindControl("hdnBreakableQty"), HtmlInputHidden).Value = ""
                    FooterCtrl = Nothing
            End Select
        Catch ex As Exception
            ' An exception from any branch is only written to the log, with the method name, the
            ' message and the raw request URL. The user gets no ShowError message, and nothing is
            ' rebound after the failure. Validation failures leave through Exit Sub and never
            ' reach this handler.
            _genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & Web.HttpContext.Current.Request.RawUrl,
                                               ex, "", "")
        End Try
    End Sub

End Class
