Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class indent_outletstockadjustment_aspx
    Inherits Global.Indent_OutletStockAdjustment

    ''' <summary>
    ''' Holds the string resource passed to SetStringResourcePointer in FrameworkInitialize. Each
    ''' CreateResourceBasedLiteralControl call reads its markup from this resource by offset and
    ''' length. Because the field is Shared, every instance of the page uses the same value.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Shared dependency list that FrameworkInitialize hands to AddWrappedFileDependencies each
    ''' time an instance initializes.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Fills UpdatePanel2's content template by appending literal markup and the controls returned
    ''' by the per-control builders. The controls render in the order they are added: title, the two
    ''' hidden state inputs, the summary cells for date, outlet, hospital and user, UpdatePanel1,
    ''' footer tools and adjustment history. Moving an AddParsedSubObject call therefore moves that
    ''' control in the page.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.Control)
        Dim ctlTitleDisplay As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctlAdjHistory As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctlHdnOutletCode As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctlHdnActionState As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctlDivDate As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctlDivOutlet As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctlDivHosp As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctlDivUser As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctlUpdatePanel1 As System.Web.UI.UpdatePanel
        Dim ctlDivFooterTools As System.Web.UI.HtmlControls.HtmlGenericControl
        ' Adding through IParserAccessor puts each child into __ctrl's Controls collection as
        ' though it had been parsed from markup.
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        ctlTitleDisplay = __BuildControltitledisplay()
        parser.AddParsedSubObject(ctlTitleDisplay)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <div id=""SummaryDiv"" style=""width: 100%; box-sizing: border-box; padding: 3px; overflow: auto; height: auto; margin-top: 35px;"">" & vbCrLf & "                <div id=""div_PageStateValues"">" & vbCrLf & "                    "))
        ' The outlet-code and action-state hidden inputs sit inside form1, so their values post
        ' back with the form and carry page state between requests.
        ctlHdnOutletCode = __BuildControlhdnOutletCode()
        parser.AddParsedSubObject(ctlHdnOutletCode)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        ctlHdnActionState = __BuildControlhdnActionState()
        parser.AddParsedSubObject(ctlHdnActionState)
        ' Markup that leads up to the date cell. It comes from the string resource instead of an
        ' inline literal, so editing this text means editing the resource. The True argument marks
        ' that resource text as ASCII only.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41128, 488, True))
        ctlDivDate = __BuildControldivDate()
        parser.AddParsedSubObject(ctlDivDate)
        ' Each literal closes the previous value cell and opens a label cell and a value cell.
        ' This places the next div control inside its value cell, so the tags must stay balanced
        ' with the resource markup around them.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""text-align: center;"">Outlet</td>" & vbCrLf & "                            <td style=""text-align: left;"">" & vbCrLf & "                                "))
        ctlDivOutlet = __BuildControldiv_outlet()
        parser.AddParsedSubObject(ctlDivOutlet)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""text-align: center;"">Hospital</td>" & vbCrLf & "                            <td style=""text-align: left;"">" & vbCrLf & "                                "))
        ctlDivHosp = __BuildControldivHosp()
        parser.AddParsedSubObject(ctlDivHosp)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""text-align: center;"">User</td>" & vbCrLf & "                            <td style=""text-align: left;"">" & vbCrLf & "                                "))
        ctlDivUser = __BuildControldivUser()
        parser.AddParsedSubObject(ctlDivUser)
        ' Further resource-based markup that sits between the user cell and UpdatePanel1.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41616, 284, True))
        ctlUpdatePanel1 = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(ctlUpdatePanel1)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "            </div>" & vbCrLf & "            " & vbCrLf & "            " & vbCrLf & "            "))
        ctlDivFooterTools = __BuildControldivFooterTools()
        parser.AddParsedSubObject(ctlDivFooterTools)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        ctlAdjHistory = __BuildControldivAdjHistory()
        parser.AddParsedSubObject(ctlAdjHistory)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
    End Sub

    ''' <summary>
    ''' Creates UpdatePanel2 and assigns it to the inherited field before the template is set, so
    ''' the base page can reach it. The template builder does not call __BuildControl__control11
    ''' until the panel instantiates its content.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel2() As System.Web.UI.UpdatePanel
        Dim ctl As System.Web.UI.UpdatePanel = New System.Web.UI.UpdatePanel()
        UpdatePanel2 = ctl
        ctl.ContentTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control11))
        ctl.ID = "UpdatePanel2"
        Return ctl
    End Function

    ''' <summary>
    ''' Builds form1. ScriptManager1 is added before UpdatePanel2 because an UpdatePanel needs a
    ''' ScriptManager on the page ahead of it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
        Dim ctl As System.Web.UI.HtmlControls.HtmlForm = New System.Web.UI.HtmlControls.HtmlForm()
        form1 = ctl
        ctl.ID = "form1"
        Dim ctlScriptManager1 As System.Web.UI.ScriptManager
        Dim ctlUpdatePanel2 As System.Web.UI.UpdatePanel
        Dim parser As System.Web.UI.IParserAccessor = ctl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        ctlScriptManager1 = __BuildControlScriptManager1()
        parser.AddParsedSubObject(ctlScriptManager1)
        ' divLoadStatus and div_userMsg start hidden with display none. They sit outside
        ' UpdatePanel2, so a partial refresh of the panel leaves them in place.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""divLoadStatus"" class=""divLoadStatus"" style=""display: none"">" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""div_userMsg"" style=""display: none"">" & vbCrLf & "        <div class=""Clear"">" & vbCrLf & "        </div>" & vbCrLf & "        <div id=""MsgToUserText"">" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        ctlUpdatePanel2 = __BuildControlUpdatePanel2()
        parser.AddParsedSubObject(ctlUpdatePanel2)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Return ctl
    End Function

    ''' <summary>
    ''' Builds the full page: doctype and html opening, Head1, then the body with form1, then the
    ''' hidden overlay div and the closing tags. InitializeCulture runs first so culture settings
    ''' are in place before any child control is created.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As indent_outletstockadjustment_aspx)
        InitializeCulture()
        Dim ctlHead1 As System.Web.UI.HtmlControls.HtmlHead
        Dim ctlForm1 As System.Web.UI.HtmlControls.HtmlForm
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        ctlHead1 = __BuildControlHead1()
        parser.AddParsedSubObject(ctlHead1)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        ctlForm1 = __BuildControlform1()
        parser.AddParsedSubObject(ctlForm1)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""overlay"" data-visible=""false"" style=""display:none;""></div>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' The resource pointer must be set before __BuildControlTree runs, because the resource-based
    ''' literals read from it. ValidateInput then turns on validation of form, query-string and
    ''' cookie values, which takes effect when those collections are next read.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a constant, so every instance reports the same type hash.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -2042005450
    End Function

    ''' <summary>
    ''' Hands the request straight to the base page. The base page runs the lifecycle that calls
    ''' FrameworkInitialize.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
