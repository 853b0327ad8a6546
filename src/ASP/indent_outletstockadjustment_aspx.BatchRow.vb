' Builds the per-row hidden fields and read-only text boxes of a Repeater item template and fills
' each one from the row being bound. Each __BuildControl__ function creates one control, gives it
' a fixed ID and attributes, and attaches its matching __DataBinding__ handler. The handler runs
' later, when DataBind reaches the control, and copies one column read with Eval into the
' control's Value. A control must therefore be built and added to its item before binding, because
' Eval only works while a row is being bound. For plain columns Convert.ToString with the current
' culture turns DBNull into an empty string.
Imports System.Web.UI

Namespace ASP
Partial Public Class indent_outletstockadjustment_aspx
    Inherits Indent_OutletStockAdjustment

#Region "Repeater Controls Bind"
    ''' <summary>
    ''' Each call returns a fresh HtmlInputHidden for the ITC_SLNO column, so repeated rows never
    ''' share an instance; the RepeaterItem naming container prefixes the repeated ID hidItcSlno so
    ''' every row's client ID stays unique.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control123() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ' Records this page as the template that contains the control, the same owner a control
        ' declared in markup would get.
        __ctrl.TemplateControl = Me
        ' SetAttribute through IAttributeAccessor writes straight into the control's attribute
        ' collection, the way an attribute written in markup would arrive.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        ' Server code can reach this field inside a row with FindControl("hidItcSlno"), so
        ' renaming the ID breaks any lookup by that name.
        __ctrl.ID = "hidItcSlno"

        ' The value is not set at build time; it is filled only when DataBind reaches the control
        ' and this handler reads the current row.
        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control123)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Runs during the row's DataBinding; Eval resolves ITC_SLNO against the data item the page is
    ''' binding at that moment, and calling it outside a binding pass throws
    ''' InvalidOperationException.
    ''' </summary>
    Public Sub __DataBinding__control123(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        ' BindingContainer is the RepeaterItem that owns the control; the cast throws
        ' InvalidCastException if the control is ever placed in a container of another kind.
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' A DBNull ITC_SLNO comes out as an empty string, so the field renders with an empty
        ' value; the culture matters only when the column is a number or a date.
        target.Value = Convert.ToString(Eval("ITC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidSuCode with the same steps as hidItcSlno, differing only in ID and handler; a new
    ''' per-row field needs its own builder and handler pair in this same shape.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control124() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidSuCode"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control124)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Whatever type Eval returns for SU_CODE is rendered through its string conversion under the
    ''' current culture.
    ''' </summary>
    Public Sub __DataBinding__control124(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("SU_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidDocNo; its value reaches the browser as a form field and returns with each
    ''' postback of the page.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control125() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidDocNo"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control125)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ITC_DOCNO for the row into hidDocNo, empty when the column is DBNull.
    ''' </summary>
    Public Sub __DataBinding__control125(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITC_DOCNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidDocDate for the ITD_DOCDT column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control126() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidDocDate"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control126)

        Return __ctrl
    End Function

    ''' <summary>
    ''' If ITD_DOCDT holds a DateTime, the day/month order and the time part follow the server's
    ''' current culture, so code that parses this value back must use the same culture.
    ''' </summary>
    Public Sub __DataBinding__control126(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITD_DOCDT"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidDocType for the ITC_DOCTYPE column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control127() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidDocType"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control127)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ITC_DOCTYPE as text, with no trimming or mapping of its value.
    ''' </summary>
    Public Sub __DataBinding__control127(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITC_DOCTYPE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidStrip for the ITN_STRIP column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control128() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidStrip"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control128)

        Return __ctrl
    End Function

    ''' <summary>
    ''' If ITN_STRIP is numeric, its decimal separator follows the current culture: 2.5 renders as
    ''' "2,5" under a culture that uses a comma, which matters to any script or parser reading it.
    ''' </summary>
    Public Sub __DataBinding__control128(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITN_STRIP"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidPack for the ITN_PACK column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control129() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidPack"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control129)

        Return __ctrl
    End Function

    ''' <summary>
    ''' ITN_PACK is copied unrounded, unlike hidOrgMRP, so every stored decimal digit reaches the
    ''' field.
    ''' </summary>
    Public Sub __DataBinding__control129(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITN_PACK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidTxCode for the TX_CODE column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control130() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidTxCode"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control130)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies TX_CODE into hidTxCode, empty when the column is DBNull.
    ''' </summary>
    Public Sub __DataBinding__control130(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("TX_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidStCode for the ST_CODE column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control131() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidStCode"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control131)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ST_CODE into hidStCode for the current row.
    ''' </summary>
    Public Sub __DataBinding__control131(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ST_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidMrpType for the ITC_MRPTYPE column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control132() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidMrpType"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control132)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ITC_MRPTYPE as stored, without any lookup or translation.
    ''' </summary>
    Public Sub __DataBinding__control132(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITC_MRPTYPE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidPurType for the ITC_PURTYPE column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control133() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidPurType"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control133)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ITC_PURTYPE into hidPurType for the current row.
    ''' </summary>
    Public Sub __DataBinding__control133(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITC_PURTYPE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidOrgMRP, the only hidden field here whose value is rounded and formatted before it
    ''' is stored.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control134() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidOrgMRP"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control134)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Depends on the page's hidRateRound field already holding the decimal count when each row is
    ''' bound.
    ''' </summary>
    Public Sub __DataBinding__control134(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The If operator short-circuits, so CDbl runs only when ITN_ORIGINALMRP is not DBNull,
        ' and a null value becomes an empty string instead of an InvalidCastException. Otherwise
        ' FormatNumber keeps as many decimals as hidRateRound gives and, with GroupDigits False,
        ' no thousands separator: 1234.5 with "2" gives "1234.50". A blank or non-integer
        ' hidRateRound makes CInt throw.
        target.Value = Convert.ToString(If(IsDBNull(Eval("ITN_ORIGINALMRP")), "", FormatNumber(CDbl(Eval("ITN_ORIGINALMRP")), CInt(hidRateRound.Value.Trim()), TriState.UseDefault, TriState.UseDefault, TriState.False)), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidSaved for the SAVED column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control135() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidSaved"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control135)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies SAVED as text; any true/false or numeric form in the column reaches the field
    ''' unchanged apart from culture formatting.
    ''' </summary>
    Public Sub __DataBinding__control135(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("SAVED"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidRemoved for the REMOVED column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control136() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidRemoved"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control136)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies REMOVED into hidRemoved, empty when the column is DBNull.
    ''' </summary>
    Public Sub __DataBinding__control136(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("REMOVED"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidItcNew for the ITC_NEW column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control137() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidItcNew"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control137)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ITC_NEW into hidItcNew for the current row.
    ''' </summary>
    Public Sub __DataBinding__control137(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITC_NEW"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidBreakable for the ITC_BREAKABLE column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control138() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidBreakable"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control138)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ITC_BREAKABLE as stored; its paired quantity goes into hidBreakableQty.
    ''' </summary>
    Public Sub __DataBinding__control138(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITC_BREAKABLE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidBreakableQty for the ITN_BREAKQTY column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control139() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidBreakableQty"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control139)

        Return __ctrl
    End Function

    ''' <summary>
    ''' ITN_BREAKQTY is copied unrounded, with its decimal separator set by the current culture.
    ''' </summary>
    Public Sub __DataBinding__control139(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITN_BREAKQTY"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidItcType for the ITC_TYPE column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control140() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidItcType"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control140)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ITC_TYPE into hidItcType for the current row.
    ''' </summary>
    Public Sub __DataBinding__control140(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITC_TYPE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidItcFlag, the last hidden field; the controls after it are visible text boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control141() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidItcFlag"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control141)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies ITC_FLAG into hidItcFlag, empty when the column is DBNull.
    ''' </summary>
    Public Sub __DataBinding__control141(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("ITC_FLAG"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the visible BATCH box; class input_allocate4 and the 90% width come from plain
    ''' attributes, not from server properties.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control142() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        ' An empty readonly value is enough, because browsers treat the attribute's presence, not
        ' its value, as making the box read-only.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        __ctrl.ID = "txtBatch"
        ' MaxLength renders as the maxlength attribute, which the browser applies only to typing;
        ' the bound BATCH value itself is not cut to 15 characters here.
        __ctrl.MaxLength = 15

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control142)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Copies BATCH into txtBatch for the current row.
    ''' </summary>
    Public Sub __DataBinding__control142(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("BATCH"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds txtSupplier with the same class, read-only flag and width as txtBatch.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control143() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        __ctrl.ID = "txtSupplier"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control143)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Shows SUC_NAME, so the box holds a display text that sits beside the SU_CODE kept in
    ''' hidSuCode.
    ''' </summary>
    Public Sub __DataBinding__control143(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("SUC_NAME"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds txtExpDate; its attributes are set in a different order from the other boxes, which
    ''' does not change how they render.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control144() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        __ctrl.ID = "txtExpDate"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control144)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Passes the raw ITD_EXPDATE value through the page's DateNullCheck before converting it.
    ''' </summary>
    Public Sub __DataBinding__control144(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The result of DateNullCheck, not the raw column, decides what the box shows.
        target.Value = Convert.ToString(DateNullCheck(Eval("ITD_EXPDATE")), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds txtTax, a read-only box for the TXC_DESC column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control145() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%;")
        __ctrl.ID = "txtTax"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control145)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Shows TXC_DESC, a display text that sits beside the TX_CODE kept in hidTxCode.
    ''' </summary>
    Public Sub __DataBinding__control145(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText

        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(Eval("TXC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds txtQty; unlike the other boxes, its style right-aligns the text so numbers line up
    ''' down the column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control146() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "input_allocate4")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 90%;")
        __ctrl.ID = "txtQty"

        AddHandler __ctrl.DataBinding, _
            New System.EventHandler(AddressOf Me.__DataBinding__control146)

        Return __ctrl
    End Function

#End Region
End Class
End Namespace
