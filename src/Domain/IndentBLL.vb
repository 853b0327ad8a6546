Imports Cylaza.Mediware.CAS.Core
Imports Mono.Data.Sqlite

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Business layer of the outlet stock adjustment page. Calls that take no outlet or user work
    ''' for the session's (IndentOutletCode, UserName).
    ''' </summary>
    Public Class IndentBLL

        ' Stock in pieces, as the page counts it: packs times break quantity plus loose pieces.
        Private Const BreakQtySql As String = "MAX(I.ITN_BREAKQTY, 1)"

        ' A stock line with its break quantity, for ChangeStock; the condition follows.
        Private Const StockLineSql As String = "SELECT S.OS_ID, S.ITN_QTY, S.ITN_LOOSE, " & BreakQtySql & " AS BREAKQTY FROM OUTLET_STOCK S " &
            "JOIN ITEM I ON I.IT_CODE = S.IT_CODE WHERE "

        Private Const BatchColumnsSql As String =
            "S.IT_CODE, S.ITC_SLNO, S.SU_CODE, S.ITC_DOCNO, strftime('%d/%m/%Y', S.ITD_DOCDT) AS ITD_DOCDT, S.ITC_DOCTYPE, " &
            "I.ITN_STRIP, I.ITN_PACK, S.TX_CODE, S.ST_CODE, I.ITC_MRPTYPE, I.ITC_PURTYPE, S.ITN_ORIGINALMRP, SU.SUC_NAME, S.BATCH, " &
            "strftime('%d/%m/%Y', S.ITD_EXPDATE) AS ITD_EXPDATE, S.ITN_QTY, S.ITN_LOOSE, S.ITN_PRATE, S.ITN_MRP, T.TXC_DESC, T.TXN_SALPER, " &
            "ST.PSC_DESC, I.ITC_BREAKABLE, I.ITN_BREAKQTY, I.ITC_DESC, I.ITC_ALIAS, C.MCC_DESC " &
            "FROM OUTLET_STOCK S JOIN ITEM I ON I.IT_CODE = S.IT_CODE LEFT JOIN CATEGORY C ON C.MCC_CODE = I.MCC_CODE " &
            "LEFT JOIN SUPPLIER SU ON SU.SU_CODE = S.SU_CODE LEFT JOIN TAX T ON T.TX_CODE = S.TX_CODE " &
            "LEFT JOIN STORE ST ON ST.ST_CODE = S.ST_CODE WHERE S.OT_CODE = @outlet AND S.IT_CODE = @item "

        ''' <summary>
        ''' Convert.ToString turns a missing session value into an empty string, so queries then
        ''' filter on OT_CODE = ''.
        ''' </summary>
        Private ReadOnly Property SessionOutlet As String
            Get
                Return Convert.ToString(HttpContext.Current.Session("IndentOutletCode"))
            End Get
        End Property

        Public Function GetClinic(ByVal hoCode As String) As DataTable
            Return Query("SELECT MHC_DESC AS Mhc_Desc FROM CLINIC WHERE HO_CODE = @ho", "@ho", hoCode)
        End Function

        ''' <summary>
        ''' Takes only the first settings row; an empty HOSPITAL_SETTINGS table makes Rows(0) throw
        ''' instead of giving defaults.
        ''' </summary>
        Public Function GetHospitalSettings() As HospitalSettings
            Dim table As DataTable = Query("SELECT INVENTORY_DECIMAL, RATE_DECIMAL FROM HOSPITAL_SETTINGS")
            Return New HospitalSettings With {.HospitalInventoryDecimal = CInt(table.Rows(0)("INVENTORY_DECIMAL")), .HospitalDecimal = CInt(table.Rows(0)("RATE_DECIMAL"))}
        End Function

        ''' <summary>
        ''' listType "SR": the item's batches in stock at the outlet, one row each, as existing
        ''' documents (ITC_NEW "O", SAVED "1"). itemOnly "N": the item's own details as one row.
        ''' </summary>
        Public Function GetOutletBatchList(ByVal itemCode As String, ByVal outletCode As String, ByVal itemOnly As String, ByVal listType As String, ByVal batch As String) As DataTable
            ' Only the exact text "N" selects the item-only query; any other value, listType and
            ' batch included, falls through to the batch list.
            If itemOnly = "N" Then
                Return Query("SELECT I.IT_CODE, I.ITC_DESC, I.ITC_ALIAS, C.MCC_DESC, I.ITC_BREAKABLE, I.ITN_BREAKQTY, I.ITN_MRP, I.ITN_PRATE, " &
                             "I.ITN_STRIP, I.ITN_PACK, I.ITC_MRPTYPE, I.ITC_PURTYPE, I.TX_CODE, T.TXC_DESC, T.TXN_SALPER FROM ITEM I " &
                             "LEFT JOIN CATEGORY C ON C.MCC_CODE = I.MCC_CODE LEFT JOIN TAX T ON T.TX_CODE = I.TX_CODE WHERE I.IT_CODE = @item", "@item", itemCode)
            End If
            ' ROW_NUMBER uses the same ordering as the outer ORDER BY, so SLNO 1 is the batch that
            ' expires first, with ties broken by OS_ID. The stock test counts pieces, so a batch
            ' with 0 packs and 3 loose pieces still appears.
            Return Query("SELECT ROW_NUMBER() OVER (ORDER BY S.ITD_EXPDATE, S.OS_ID) AS SLNO, '' AS REMARKS, 'O' AS ITC_NEW, '1' AS SAVED, '0' AS REMOVED, " & BatchColumnsSql &
                         "AND S.ITN_QTY * " & BreakQtySql & " + S.ITN_LOOSE > 0 ORDER BY S.ITD_EXPDATE, S.OS_ID",
                         "@outlet", outletCode, "@item", itemCode)
        End Function

        ''' <summary>
        ''' The item's batches at the outlet whose stock is zero and that came in within the last days.
        ''' </summary>
        Public Function GetNillStockBatchList(ByVal itemCode As String, ByVal outletCode As String, ByVal days As Integer) As DataTable
            ' The cutoff is today minus days, written by DbDate so the text comparison follows
            ' date order: with days 30, a batch dated exactly 30 days ago is included by the >=.
            Return Query("SELECT " & BatchColumnsSql & "AND S.ITN_QTY * " & BreakQtySql & " + S.ITN_LOOSE = 0 AND S.ITD_DOCDT >= @since ORDER BY S.ITD_EXPDATE, S.OS_ID",
                         "@outlet", outletCode, "@item", itemCode, "@since", DbDate(Date.Today.AddDays(-days)))
        End Function

        Public Function GetCategoryForItem(ByVal itemCode As String) As DataTable
            Return Query("SELECT I.ITC_DESC, C.MCC_DESC, I.ITC_ALIAS FROM ITEM I LEFT JOIN CATEGORY C ON C.MCC_CODE = I.MCC_CODE WHERE I.IT_CODE = @item", "@item", itemCode)
        End Function

        ''' <summary>
        ''' Applies every line to the outlet's stock in one transaction and records it as an
        ''' adjustment. True when saved; a message, with nothing saved, when a line cannot be
        ''' applied; False on an error.
        ''' </summary>
        Public Function SaveOutletStockAdj(ByVal data As StockAdjustmentDto) As Object
            ' All reads and writes for the lines share this one connection, so they fall inside
            ' the transaction begun next and can see rows inserted earlier in the same loop.
            Using connection As SqliteConnection = OpenConnection()
                Dim transaction As SqliteTransaction = connection.BeginTransaction()
                Try
                    For Each line As StockAdjItemList In data.stockAdj
                        Dim stock As DataTable
                        ' "O" marks a batch that already exists, found by its full document key;
                        ' every other value creates a new batch row first.
                        If line.ItcNew = "O" Then
                            stock = FillTable(connection, StockLineSql & "S.OT_CODE = @outlet AND S.IT_CODE = @item AND S.ITC_DOCNO = @docno " &
                                              "AND S.ITC_DOCTYPE = @doctype AND S.ITD_DOCDT = @docdt AND S.ITC_SLNO = @slno",
                                              "@outlet", SessionOutlet, "@item", line.ItemCode, "@docno", line.Docno, "@doctype", line.Doctype,
                                              "@docdt", DbDate(line.Docdt), "@slno", line.ItcSlno)
                            ' A missing batch rolls back every line applied so far, so the message
                            ' always means nothing was saved.
                            If stock.Rows.Count = 0 Then
                                transaction.Rollback()
                                Return "Stock Not Found for the Batch : " & line.Batch
                            End If
                        Else
                            ' A new batch starts with zero packs and loose pieces and an empty
                            ' document number; ChangeStock then adds the adjusted quantity. An "S"
                            ' line on a new batch therefore fails unless its change is zero.
                            NewCommand(connection, "INSERT INTO OUTLET_STOCK (OT_CODE, IT_CODE, ITC_DOCNO, ITD_DOCDT, ITC_DOCTYPE, ITC_SLNO, SU_CODE, TX_CODE, " &
                                       "ST_CODE, BATCH, ITD_EXPDATE, ITN_QTY, ITN_LOOSE, ITN_PRATE, ITN_MRP, ITN_ORIGINALMRP) VALUES (@outlet, @item, '', @docdt, " &
                                       "@doctype, @slno, @supplier, @tax, @store, @batch, @expiry, 0, 0, @rate, @mrp, @orgmrp)",
                                       "@outlet", SessionOutlet, "@item", line.ItemCode, "@docdt", DbDate(line.Docdt), "@doctype", line.Doctype,
                                       "@slno", line.ItcSlno, "@supplier", line.SuppCode, "@tax", line.TxCode, "@store", line.StoreCode, "@batch", line.Batch,
                                       "@expiry", DbDate(line.ExpiryDate), "@rate", line.PurRate, "@mrp", line.ItemMrp, "@orgmrp", line.OrgMRP).ExecuteNonQuery()
                            ' last_insert_rowid belongs to this connection, so it still names the
                            ' row just inserted; for OS_ID 57 the document number becomes "ADJ57".
                            NewCommand(connection, "UPDATE OUTLET_STOCK SET ITC_DOCNO = 'ADJ' || OS_ID WHERE OS_ID = last_insert_rowid()").ExecuteNonQuery()
                            ' The UPDATE does not alter last_insert_rowid, so this re-read returns
                            ' the same new row, now with its break quantity.
                            stock = FillTable(connection, StockLineSql & "S.OS_ID = last_insert_rowid()")
                        End If
                        ' Converts the line to pieces: 2 packs at BREAKQTY 10 plus loose "5" gives
                        ' 2 * 10 + 5 = 25. Val reads the loose quantity as a number.
                        Dim change As Double = line.PhyQty * CDbl(stock.Rows(0)("BREAKQTY")) + Val(line.LooseQty)
                        ' Type "S" takes the pieces away and any other type adds them, so only "S"
                        ' lines can be refused here.
                        If Not ChangeStock(connection, stock.Rows(0), If(line.ItcType = "S", -change, change)) Then
                            transaction.Rollback()
                            Return "Qty Must be less than QOH for the Batch : " & line.Batch
                        End If
                        ' SaveData doubles single quotes for SQL text; the value goes in as a parameter.
                        NewCommand(connection, "INSERT INTO STOCK_ADJUSTMENT (OT_CODE, STD_DATE, OS_ID, IT_CODE, ITC_TYPE, ITN_QTY, ITN_LOOSE, USC_NAME, REMARKS) " &
                                   "VALUES (@outlet, @date, @stock, @item, @type, @qty, @loose, @user, @remarks)",
                                   "@outlet", SessionOutlet, "@date", DbDate(Date.Today), "@stock", stock.Rows(0)("OS_ID"), "@item", line.ItemCode,
                                   "@type", line.ItcType, "@qty", line.PhyQty, "@loose", Val(line.LooseQty),
                                   "@user", Convert.ToString(HttpContext.Current.Session("UserName")), "@remarks", Convert.ToString(line.StcDesc).Replace("''", "'")).ExecuteNonQuery()
                    Next
                    ' Commits only after every line has been applied and recorded, so the stock
                    ' changes and the adjustment rows are saved together.
                    transaction.Commit()
                    Return True
                Catch ex As Exception
                    ' Any exception undoes the whole batch of lines; the caller then gets False
                    ' instead of True or a message string.
                    transaction.Rollback()
                    Call New GenFunction().AddToLogFile("Method : SaveOutletStockAdj , Exception: " & ex.Message, ex, "", "")
                    Return False
                End Try
            End Using
        End Function

        ''' <summary>
        ''' Moves the stock line by change pieces and stores it again as packs and loose pieces.
        ''' False, with nothing changed, when the stock would go below zero.
        ''' </summary>
        Private Function ChangeStock(ByVal connection As SqliteConnection, ByVal stock As DataRow, ByVal change As Double) As Boolean
            Dim breakQty As Double = CDbl(stock("BREAKQTY"))
            ' Works in pieces so packs and loose stock combine: 3 packs, 4 loose, BREAKQTY 10 and
            ' change -15 give 34 - 15 = 19 pieces.
            Dim pieces As Double = CDbl(stock("ITN_QTY")) * breakQty + CDbl(stock("ITN_LOOSE")) + change
            ' The check comes before the UPDATE, so a refused change writes nothing.
            If pieces < 0 Then Return False
            ' Splits the pieces back into whole packs and a remainder: 19 pieces at BREAKQTY 10
            ' store as 1 pack and 9 loose. BreakQtySql's minimum of 1 keeps the divisor above
            ' zero.
            NewCommand(connection, "UPDATE OUTLET_STOCK SET ITN_QTY = @qty, ITN_LOOSE = @loose WHERE OS_ID = @id",
                       "@qty", Math.Floor(pieces / breakQty), "@loose", pieces - Math.Floor(pieces / breakQty) * breakQty, "@id", stock("OS_ID")).ExecuteNonQuery()
            Return True
        End Function

        ''' <summary>
        ''' The outlet's adjustments dated fromDate to toDate whose alias and description contain
        ''' the given text.
        ''' </summary>
        Public Function GetStockAdjHistory(ByVal fromDate As Date, ByVal toDate As Date, ByVal itemAlias As String, ByVal description As String, ByVal basedOn As String) As DataTable
            ' BETWEEN includes both end dates. Empty search text matches every item with a
            ' non-null alias and description; an item whose alias or description is NULL never
            ' matches. The newest serials come first.
            Return Query("SELECT A.ST_SLNO AS st_slno, strftime('%d/%m/%Y', A.STD_DATE) AS std_date, C.MCC_DESC AS mcc_Desc, I.ITC_ALIAS, I.ITC_DESC, " &
                         "A.ITC_TYPE, A.ITN_QTY, A.ITN_LOOSE, A.USC_NAME, A.REMARKS, A.STC_CANCEL FROM STOCK_ADJUSTMENT A JOIN ITEM I ON I.IT_CODE = A.IT_CODE " &
                         "LEFT JOIN CATEGORY C ON C.MCC_CODE = I.MCC_CODE WHERE A.OT_CODE = @outlet AND A.STD_DATE BETWEEN @from AND @to " &
                         "AND I.ITC_ALIAS LIKE '%' || @alias || '%' AND I.ITC_DESC LIKE '%' || @description || '%' ORDER BY A.ST_SLNO DESC",
                         "@outlet", SessionOutlet, "@from", DbDate(fromDate), "@to", DbDate(toDate), "@alias", itemAlias, "@description", description)
        End Function

        ''' <summary>
        ''' Undoes a saved adjustment line and marks it cancelled. "CANCEL" when it already is;
        ''' "NOSTOCK" when undoing it would take the batch below zero.
        ''' </summary>
        Public Function CancelStockAdj(ByVal serial As String, ByVal reason As String) As Object
            Using connection As SqliteConnection = OpenConnection()
                Dim transaction As SqliteTransaction = connection.BeginTransaction()
                ' Joins the adjustment to its stock row and restricts it to the session's outlet,
                ' so a serial from another outlet is not found. BREAKQTY is read from the item
                ' now, not stored with the adjustment.
                Dim adjustment As DataTable = FillTable(connection, "SELECT A.STC_CANCEL, A.ITC_TYPE, A.ITN_QTY AS ADJ_QTY, A.ITN_LOOSE AS ADJ_LOOSE, S.OS_ID, S.ITN_QTY, S.ITN_LOOSE, " &
                                                        BreakQtySql & " AS BREAKQTY FROM STOCK_ADJUSTMENT A JOIN OUTLET_STOCK S ON S.OS_ID = A.OS_ID " &
                                                        "JOIN ITEM I ON I.IT_CODE = A.IT_CODE WHERE A.ST_SLNO = @serial AND A.OT_CODE = @outlet",
                                                        "@serial", serial, "@outlet", SessionOutlet)
                ' An unknown serial, or one belonging to another outlet, gives False.
                If adjustment.Rows.Count = 0 Then Return False
                Dim row As DataRow = adjustment.Rows(0)
                If Convert.ToString(row("STC_CANCEL")) = "Y" Then Return "CANCEL"
                ' Rebuilds the adjusted pieces the same way SaveOutletStockAdj computed them,
                ' using the current break quantity.
                Dim change As Double = CDbl(row("ADJ_QTY")) * CDbl(row("BREAKQTY")) + CDbl(row("ADJ_LOOSE"))
                ' Reverses the original direction: an "S" adjustment removed stock, so cancelling
                ' adds it back; any other type is subtracted. With 25 pieces to remove and only 20
                ' in stock the result is -5, so "NOSTOCK" is returned.
                If Not ChangeStock(connection, row, If(Convert.ToString(row("ITC_TYPE")) = "S", change, -change)) Then
                    transaction.Rollback()
                    Return "NOSTOCK"
                End If
                ' Matches by serial alone, since the outlet was already checked when the row was
                ' read.
                NewCommand(connection, "UPDATE STOCK_ADJUSTMENT SET STC_CANCEL = 'Y', CANCEL_REASON = @reason WHERE ST_SLNO = @serial",
                           "@reason", reason, "@serial", serial).ExecuteNonQuery()
                transaction.Commit()
                Return True
            End Using
        End Function

    End Class

End Namespace
