<%@ Page Language="VB" AutoEventWireup="false" CodeFile="ReorderLevelSettings.aspx.vb"
    Inherits="ReorderLevelSettings" EnableEventValidation="false" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>Reorder Level Settings</title>
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../css/NSStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/jquery-DT-pagination.css" rel="stylesheet" type="text/css" />
    <script src="../node_modules/jquery/dist/jquery.min.js" type="text/javascript"></script>
    <%-- The npm package's jquery-ui.js opens with require('jquery'); here that is the page's jQuery. --%>
    <script type="text/javascript">var require = function () { return jQuery; };</script>
    <script src="../node_modules/jquery-ui/jquery-ui.js" type="text/javascript"></script>
    <script src="ReorderLevelSettings.js" type="text/javascript"></script>
</head>
<body>
    <form id="StoreRequisition" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
        <asp:UpdateProgress ID="divLoadMessage" runat="server">
        <ProgressTemplate>
            <div class="divLoadStatus">
                Processing.. Please Wait...</div>
         </ProgressTemplate>
    </asp:UpdateProgress>
    <asp:UpdatePanel ID="UpdatePanel1" runat="server">
        <ContentTemplate>
                    <input type="hidden" id="hdnPageState" value="I" runat="server" />
                    <input type="hidden" id="hdnEdtDbSerialNo" value="" runat="server" />
                    <input type="hidden" id="hdnRequsetFrom" value="" runat="server" />
                    <input type="hidden" id="hdnOutletCode" value="" runat="server" />
                    <input type="hidden" id="hdnReqDocId" value="" runat="server" />
                    <input type="hidden" id="hdnReqType" value="P" runat="server" />
                    <input type="hidden" id="hdnReqtBy" value="" runat="server" />
                    <input type="hidden" id="hdnPriority" value="H" runat="server" />
                    <input type="hidden" id="hdnReqTo" value="" runat="server" />
                    <input type="hidden" id="hdnReqFrom" value="" runat="server" />
                    <input type="hidden" id="hdnPharCode" value="" runat="server" />
                    <input type="hidden" id="hdnStoreCode" value="" runat="server" />
                    <input type="hidden" id="hdnStoreRemarks" value="" runat="server" />
                    <input type="hidden" id="hdnActionState" runat="server" />
                    <br />
                    <div style="height: auto; width: 100%; position: relative; margin-top: 42px; float: left;
                background-color: #d2e4fc; height: 40px">
                <div class="DLC">
                    <span id="Span3" runat="server" class="UserName" style="cursor: default; 
                                                    border-radius: 10px 10px 10px 10px;">Transaction Period</span>
                    </td>
                  
                    </tr>
                    <tr>
                    <td>
                    From
                    </td>
                    <td>
                        <input type="text" class="serchdateclass Clear Mandatory" id="txtFromDate" runat="server"
                            autocomplete="off" style="width:90%; position: relative;" placeholder="From Date"
                            title="From Date" tabindex="0" />
                    </td>
                    <td>
                    To
                    </td>
                    <td>
                    <input type="text" class="serchdateclass Clear Mandatory" id="txtToDate" runat="server"
                            autocomplete="off" tabindex="1" style="width:90%; position: relative;" placeholder="To Date" title="To Date" />
                    </td>
                    
                    </tr>
                    <tr>
                    <td colspan="3">
                    <span id="Span4" runat="server" style="cursor: default; 
                                                    color: Gray; font-weight: bolder;">NB : Considered all the pharmacy sale in the given
                                                    period </span>
                    </td>
                    </tr>
                    <tr>
                    <td>
                    <span id="Span5" runat="server" class="UserName" style="cursor: default; border-radius: 10px 10px 10px 10px;">Minimum &amp; Maximum
                                                </span>
                    </td>
                    </tr>
                    <tr>
                   
                    <td>
                    Minimum 
                    </td>
                    <td>
                     <input type="text" value="0" class="serchdateclass Clear Mandatory" id="txtMin" runat="server"
                            style="width: 90%; position: relative;" placeholder="Minimum"
                            title="Minimum" autocomplete="off" tabindex="2" onkeypress="return NumOnly(event)" />
                    </td>
                    <td>Maximum</td>
                    <td>
                      <input type="text" value="0" class="serchdateclass Clear Mandatory" id="txtMax" runat="server"
                            style="width: 90%; position: relative;" placeholder="Maximum"
                            title="Maximum" autocomplete="off" tabindex="3" onkeypress="return NumOnly(event)" />
                                                    </td>
                    </tr>
                    <tr>
                    <td colspan="3">
                    <span id="Span8" runat="server" style="cursor: default;
                                                    color: Gray; font-weight: bolder;">NB : Min. &amp; Max stock required for given days
                                                    for an item </span>
                    </td>
                    </tr>
                    <tr>
                    <td>
                    <span id="Span9" runat="server" class="UserName" style="cursor: default; border-radius: 10px 10px 10px 10px;">Reorder Level</span>
                    </td>
                    <td>
                       <input type="text" value="0" class="serchdateclass Clear Mandatory" id="txtRMin" runat="server"
                            style="width: 90%; position: relative;" placeholder="Minimum"
                            title="Minimum" autocomplete="off" tabindex="4" onkeypress="return NumOnly(event)" />
                    </td>
                    <td>
                        <input type="text" value="0" class="serchdateclass Clear Mandatory" id="txtRMed" runat="server"
                            style="width: 90%; position: relative;" placeholder="Medium"
                            title="Medium" autocomplete="off" tabindex="5" onkeypress="return NumOnly(event)" />
                    </td>
                    <td>
                        <input type="text" value="0" class="serchdateclass Clear Mandatory" id="txtRMax" runat="server"
                            style="width: 90%; position: relative;" placeholder="Maximum"
                            title="Maximum" autocomplete="off" tabindex="6" onkeypress="return NumOnly(event)" /></td>
                                                    <tr>
                                                    </tr>
                                                    <td  colspan="2">
                                                    <span id="Span13" runat="server" style="cursor: default;
                                                    color: Gray; font-weight: bolder;">NB : Min.,Med. & Max re-order level qty. required
                                                    for given days of an item </span>
                    </td>
                    <td style="width: 5%;">
                    <asp:CheckBox ID="chkAll" runat="server" AutoPostBack="true" TabIndex="7" />
                     </td>
                    </tr>
                    <asp:Repeater ID="RptrMedCategory" runat="server">
                                            <HeaderTemplate>
                                            </HeaderTemplate>
                                            <ItemTemplate>
                                                        <tr>
                                                            <td style="width: 10%;">
                                                                <input type="hidden" id="hidFootItemSlno" runat="server" value='<%# Container.DataItem("MC_CODE") %>' />
                                                                <input type="hidden" id="hdnMedCatCode" runat="server" value='<%# Container.DataItem("MC_CODE") %>' />
                                                                <input type="hidden" id="hdnMedCatName" runat="server" value='<%# Container.DataItem("MCC_DESC") %>' />
                                                                <%# Container.ItemIndex + 1 %>
                                                            </td>
                                                            <td class='' style="width: 80%;">
                                                                <%# Container.DataItem("MCC_DESC") %>
                                                            </td>
                                                            <td class='' style="width: 10%;">
                                                                <asp:ImageButton ID="DietListingimgDelete" runat="server" title="Clear" Style="padding: 2px;
                                                                    cursor: pointer;margin-top:0px" CssClass="NewButton btnHide" ImageUrl="../Img/clear.png"
                                                                    ToolTip="Delete Row" CommandName="DeleteRow" CommandArgument='<%# Container.DataItem("MC_CODE") %>' />
                                                            </td>
                                                           
                                                        </tr>
                                                    </ItemTemplate>
                                            <FooterTemplate>
                                                        <tr class="btnHide">
                                                            <td style="width: 10%;">
                                                                <input type="hidden" id="hidFootItemSlno" runat="server" value="" />
                                                            </td>
                                                            <td style=" width: 80%;">
                                                                <input type="text" id="txt_MedCat" runat="server" class="clsDictList  Mandatory" autocomplete="off" style="width: 95%;box-sizing:border-box;margin-top:0px" tabindex="8" />
                                                                <input type="hidden" id="hdnFooterMedCatCode" value="" runat="server" />
                                                            </td>
                                                            <td class='' style="width: 10%;">
                                                                <asp:ImageButton ImageUrl="../Img/OK.png" Style="padding: 2px;margin-top:0px" CommandName="AddRow"
                                                                    CssClass="NewButton" ID="StoreReqImagebtnAdd" runat="server" ToolTip="Add Item" TabIndex="9" />
                                                            </td>
                                                        </tr>
                                                    </FooterTemplate>
                                        </asp:Repeater>
                    </table>
                </div>
                <div id="DivMainCont" runat="server">
                        <table>
                            <tr>
                                <td>
                                    <span id="spHead" runat="server" style="cursor: default; margin-left: 10px; padding-right: 25px;
                                        color: Black; font-weight: bolder;"></span>
                                </td>
                                <td>
                                    <span id="Span14" runat="server" class="UserName" style="cursor: default; margin-left: 10px;
                                        padding-right: 36px; border-radius: 10px 10px 10px 10px;">Stock Needed : <span id="spMaxMin" runat="server" style="color: Gray;"></span></span>
                                </td>
                                <td>
                                    <span id="Span15" runat="server" class="UserName" style="cursor: default; margin-left: 10px;
                                        padding-right: 36px; border-radius: 10px 10px 10px 10px;">Reorder Level :<span id="spRMaxMin" runat="server" style="color: Gray;"></span> </span>
                                </td>
                            </tr>
                        </table>
                </div>
                <asp:Repeater ID="RptrReorderSettings" runat="server">
                        <HeaderTemplate>
                            <table id="tblIssue" cellspacing="0" rules="all" class="gridtable" style="position: relative;
                                margin-top: 2%; padding: 0px; width: 100%;">
                                <tbody>
                        </HeaderTemplate>
                        <ItemTemplate>
                            <tr>
                                <td class='' style="text-align:center">
                                    <%# Container.ItemIndex + 1 %>
                                </td>
                                <td class='' style="width:10%" title=' <%# Container.DataItem("MCC_DESC") %>'>
                                 <span class="spnPatientName">  <%# Container.DataItem("MCC_DESC") %> </span>
                                </td>
                                <td class='' style="width:20%" title='<%# Container.DataItem("ITC_DESC") %>'>
                                    <span class="spnPatientName">  <%# Container.DataItem("ITC_DESC") %></span>
                                    <input type="hidden" id="hdnItCode" value='<%# Container.DataItem("IT_CODE") %>' runat="server" />
                                </td>
                                <td class='' style="">
                                    <%# Container.DataItem("SALES") %>
                                </td>
                                <td class='' style="text-align:right">
                                    <input type="text" id="txtMin" runat="server" autofocus="" style="width: 93%; text-align: right;box-sizing:border-box" tabindex="1" onblur="Validate(this);" onkeypress="return numDotOnly(event)" value='<%# Container.DataItem("MINSTOCK") %>' />
                                    <input type="hidden" id="hdnMin" runat="server" value='<%# Container.DataItem("MINSTOCK") %>' />
                                </td>
                                <td class='' style="text-align:right">
                                    <input type="text" id="txtMax" runat="server" style="width: 93%; text-align: right;box-sizing:border-box" tabindex="2" onblur="Validate(this);" onkeypress="return numDotOnly(event)" value='<%# Container.DataItem("MAXSTOCK") %>' />
                                    <input type="hidden" id="hdnMax" runat="server" value='<%# Container.DataItem("MAXSTOCK") %>' />
                                </td>
                                <td class='' style="text-align:right">
                                    <input type="text" id="txtRMin" runat="server" style="width: 93%; text-align: right;box-sizing:border-box" tabindex="3" onblur="Validate(this);" onkeypress="return numDotOnly(event)" value='<%# Container.DataItem("MINROL") %>' />
                                    <input type="hidden" id="hdnRMin" runat="server" value='<%# Container.DataItem("MINROL") %>' />
                                </td>
                                <td class='' style="text-align:right">
                                    <input type="text" id="txtRMed" runat="server" style="width: 93%; text-align: right;box-sizing:border-box" tabindex="4" onblur="Validate(this);" onkeypress="return numDotOnly(event)" value='<%# Container.DataItem("MEDROL") %>' />
                                    <input type="hidden" id="hdnRMed" runat="server" value='<%# Container.DataItem("MEDROL") %>' />
                                </td>
                                <td class='' style="text-align:right">
                                    <input type="text" id="txtRMax" runat="server" style="width: 93%; text-align: right;box-sizing:border-box" tabindex="5" onblur="Validate(this);" onkeypress="return numDotOnly(event)" value='<%# Container.DataItem("MAXROL") %>' />
                                    <input type="hidden" id="hdnRMax" runat="server" value='<%# Container.DataItem("MAXROL") %>' />
                                </td>
                            </tr>
                        </ItemTemplate>
                        <FooterTemplate>
                            </tbody> </table>
                        </FooterTemplate>
                    </asp:Repeater>
                <div style="height: auto; width: 100%; position: relative; margin-top: 2%; float: left;">
                    <br />
                    <div class="DCC DCCB" style="width: 100%;">
                    <input name="BackButton" type="button" class="NewButton" id="BackButton" runat="server" value="Back"
                        style=" height: 30px;min-width: 100px;" />
                    <input type="button" class="NewButton" id="BtnSetRLevel" runat="server" value="Set Reorder Level as 0"
                        tabindex="10" style="height: 30px;min-width: 100px;" />
                      <input id="hidConfirm" runat="server" type="hidden" style="width:50px" class="textbox" />
                    <input type="button" class="NewButton" id="btnLoad" runat="server" value="Process"
                        tabindex="10" style="height: 30px;min-width: 100px;" />
                    <asp:Button ID="SaveButton" runat="server" Text="Save" class="NewButton" Style="
                        height: 30px;min-width: 100px; display: none;" TabIndex="11" />
                    <asp:Button ID="btnSave" runat="server" Text="Save [Alt+S]" class="NewButton"
                        Style="height: 30px;min-width: 100px;" TabIndex="12" AccessKey="s" />
                    <input name="CancelButton" type="button" class="NewButton" id="CancelButton" runat="server" value="Cancel [Alt+C]"
                        style="height: 30px;min-width: 100px;" accesskey="c" tabindex="13" />
                    <input name="CloseButton" type="button" class="NewButton" id="CloseButton" value="Close [Alt+O]"
                        style="height: 30px;min-width: 100px;"  accesskey="o"  tabindex="14"/>
                    <asp:Button ID="MsgButton" runat="server" Text="" class="NewButton" Style="height: 30px;min-width: 100px; display: none" />
                    <input type="hidden" id="hdnProCount" runat="server" />
                    </td>
                    </tr>
                    </table>
                </div>
        </ContentTemplate>
        <Triggers>
            <asp:AsyncPostBackTrigger ControlID="SaveButton" EventName="Click" />
        </Triggers>
    </asp:UpdatePanel>
    </form>
</body>
</html>
