' On first load, the page fills its header from session values and hospital settings, binds an
' empty item table to the adjustment repeater, sets both date filters to today, and calls
' GetStockAdjHistory with an empty argument. Postbacks only run the session check.
Imports Cylaza.Mediware.CAS.Core
Imports System.Data.SqlClient
Imports System.Exception
Imports System.Web.Services
Imports System.Data
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.UI
Imports System.Web

Partial Public Class Indent_OutletStockAdjustment
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _genfun.CheckSession()
        ' Setup runs only on the first request, so postbacks don't reset the user's dates back to
        ' today.
        If Not IsPostBack Then
            LoadPageInitData()
            initializeRepeater()
            txtFrmDate.Value = Format(Date.Today.Date, "dd/MM/yyyy")
            txtToDate.Value = Format(Date.Today.Date, "dd/MM/yyyy")
            GetStockAdjHistory("")
        End If
    End Sub

    Public Sub LoadPageInitData()
        Dim _dt As New DataTable
        Dim _Op As New IndentBLL()
        Try
            divDate.InnerText = DateTime.Now.ToString("dd/MM/yyyy ", System.Globalization.CultureInfo.InvariantCulture)
            ' Only the first clinic row is read; an empty table throws, jumps to the catch and
            ' leaves the later fields unset.
            _dt = _Op.GetClinic(Session("HoCode"))
            divHosp.InnerText = IIf(IsDBNull(_dt.Rows(0).Item("Mhc_Desc")), "", _dt.Rows(0).Item("Mhc_Desc"))
            divUser.InnerText = StrConv(Session("UserName"), vbProperCase)
            div_outlet.InnerText = Session("IndentOutletName")

            ' ToString throws when the session key is missing, which also skips the rounding
            ' values.
            hdnOutletCode.Value = Session("IndentOutletCode").ToString()

            hidQtyRound.Value = _Op.GetHospitalSettings().HospitalInventoryDecimal
            hidRateRound.Value = _Op.GetHospitalSettings().HospitalDecimal

        Catch ex As Exception
            _genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Public Sub initializeRepeater()
        Dim dt As New DataTable
        dt.Columns.Add("SlNo")
        dt.Columns.Add("Category")
        dt.Columns.Add("CatCode")
        dt.Columns.Add("Item")
        dt.Columns.Add("ItemAlias")
        dt.Columns.Add("ItemCode")
        ' Typed as DataTable so each row can hold its own nested batch table.
        dt.Columns.Add("BatchDetails").DataType = GetType(DataTable)
        RptrAdjustItem.DataSource = dt
        RptrAdjustItem.DataBind()

    End Sub
#Region "Auto Generated Form Fields"

#End Region

End Class
