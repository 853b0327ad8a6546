<%@ Page Language="VB" AutoEventWireup="false" CodeFile="OutletStockAdjustment.aspx.vb" Inherits="Indent_OutletStockAdjustment" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <title>Outlet Stock Adjustment</title>
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.min.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../css/NSStyle.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/jquery-DT-pagination.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/Store.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/jquery-DT-pagination.css" rel="stylesheet" type="text/css" />
    <link href="css/CommonStyles.css" rel="Stylesheet" type="text/css" />

    <script type="text/javascript">

        var MsgButton = {
            ClientID: '<%= MsgButton.ClientID %>'
        };


    </script>
    <script type="text/javascript" src="../BootStrapCSS/jquery.min.js"></script>
    <script type="text/javascript" src="../jquery.simplemodal.1.4.4.min.js"></script>
    <script type="text/javascript" src="../DataTables-1.10.4/media/js/jquery.dataTables.min.js"></script>
    <script type="text/javascript" src="../js/jquery.dataTables.rowGrouping.js"></script>
    <script type="text/javascript" src="../jqueryui/js/jquery-ui-1.10.0.custom.min.js"></script>
    <script type="text/javascript" src="../js/OutletStockAdjustment.js?v=1.8"></script>

</head>
<body>

    <form id="form1" runat="server" defaultbutton="btnFinalSave">
        <asp:ScriptManager ID="ScriptManager1" runat="server">
        </asp:ScriptManager>
        <div class="TitleDisplay" id="titledisplay" runat="server">
            Outlet Stock Adjustment
       
                                      
        </div>
        <input type="hidden" id="hdnOutletCode" runat="server" value="" />

        <input type="hidden" id="hdnActionState" runat="server" />
        <div id="divDate" class="bedshift_popup_txt2" runat="server">
                                </div>

        <div id="div_outlet" class="bedshift_popup_txt2" runat="server">
                                </div>

        <div id="divHosp" class="bedshift_popup_txt2" runat="server">
                                </div>

        <div id="divUser" class="bedshift_popup_txt2" runat="server">
                                </div>

        <input type="hidden" id="hdnTempItemCode" runat="server" />
        <input type="hidden" id="hdnTempBreakableQty" runat="server" />
        <input type="hidden" id="hdnTempBreakable" runat="server" />
        <input type="hidden" id="hdnTempTaxCode" runat="server" />
        <input type="hidden" id="hdnTempTaxDesc" runat="server" />
        <input type="hidden" id="hdnTempMRP" runat="server" />
        <input type="hidden" id="hdnTempPRate" runat="server" />
        <input type="hidden" id="hdnTempMRPType" runat="server" />
        <input type="hidden" id="hdnTempPurType" runat="server" />
        <input type="hidden" id="hdnTempStrip" runat="server" />
        <input type="hidden" id="hdnTempPack" runat="server" />
        <input type="hidden" id="hdnTempTaxSalPer" runat="server" />
        <input type="hidden" id="hdnItCode" runat="server" />
        <input type="hidden" id="hidQtyRound" runat="server" />
        <input type="hidden" id="hidRateRound" runat="server" />
       
            <div style="width: 97%; height: 64%; float: right; margin-right: 1%; border: 1px solid #ced2da; margin-bottom: 42px;">

                <div id="ExistingOrder" style="width: auto;" class="status-box-table">
                    <div class="bedshift_popup_txt2" style="min-height: 350px;">

                        <div class="ItemPanel" style="width: 100%; margin-left: 3px; overflow: auto; height: 400px; float: left">
                            <table id="tblOrderOutlet" style="text-transform: uppercase; font-family: Open Sans; font-size: 11px; width: 100%" class="WardConfigTable">
                                <asp:Repeater ID="RptCategorySearch" runat="server">
                                                                <HeaderTemplate>
                                <tr style="color:White">
                                    <td style="text-align: center; width: 89px;">S.No</td>
                                    <td style="text-align: left; width: 194px;">Category</td>
                                    <td style="text-align: left; width: 194px;"><input type="text" id="txtCatSearch" placeholder="Search Category" /></td>
                                    
                                </tr>
                                                                </HeaderTemplate>
                                                                <ItemTemplate>
                                    <tr>
                                        <td class='' style="text-align: left; padding-left: 2px; width: 4%;">
                                            <%# Container.DataItem("Slno") %>
                                            <input type="hidden" id="hdnCatCode" runat="server" value='<%# Container.DataItem("CatCode") %>' />
                                            <input type="hidden" id="hdnItCode" runat="server" value='<%# Container.DataItem("ItemCode") %>' />
                                        </td>
                                        <td class='' style="text-align: Left; padding-left: 2px; width: 21%;">
                                            <%# Container.DataItem("Category") %>
                                            <input type="hidden" id="hdnCatName" runat="server" value='<%# Container.DataItem("Category") %>' />
                                        </td>
                                        <td class="" style="text-align: Left; padding-left: 2px; width: 10%;">
                                            <asp:Label ID="lblcatcode" runat="server" Text='<%#Eval("CatCode") %>'></asp:Label>
                                        </td>
                                           
                                    </tr>
                                                                </ItemTemplate>
                                                            </asp:Repeater>
                            </table>
                        </div>
                    </div>
                </div>
            </div>
    </form>
</body>
</html>
