<%@ Page Language="VB" MasterPageFile="~/PharmacyStore/PharmacyStore.master" AutoEventWireup="false"
    CodeFile="ExpiryItem.aspx.vb" Inherits="PharmacyStore_ExpiryItem" Title="" EnableEventValidation="false" %>

<%@ Register Src="~/UIComponents/Alerts.ascx" TagName="AlertMessages" TagPrefix="SysatroFXAlert" %>
<asp:Content ID="Content1" ContentPlaceHolderID="Masterhead" runat="Server">
    <font style="font-size: 10pt; color: #000000;">Expired Items - As on 
        <% = System.DateTime.Today.ToString("dd MMM yyyy") %>
    </font>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="DoctorContentPlaceHolder" runat="Server">
    <input type="hidden" id="txtSelectedDate" runat="server" />
        <input id="txtServerDate" type="hidden" value='<% = System.DateTime.Today.ToString("dd/MM/yyyy") %>' />
    <asp:UpdatePanel runat="server" ID="Updatepanel1">
        <ContentTemplate>
            <div id="DivSerach" style="position: absolute;margin-left: 274px;margin-top: -28px;width: auto;" >
                <span id="Span1" runat="server" class="UserName" style="cursor: default; margin-left: 10px; padding-right: 25px;">Days</span>
                <input type="text" id="txtdays" runat="server" name="txtdays" style="width: 70px; margin-left: 5px;" tabindex="1" onfocus="this.select();" />
                <span id="Span2" runat="server" class="UserName" style="cursor: default; margin-left: 10px; padding-right: 25px;">Type</span>
                <asp:DropDownList ID="ddltype" ApplyStyleSheetSkin="true" name="ddltype" CssClass="chooseCombo"
                    runat="server" Style="width: 107px;" TabIndex="2">
                    <asp:ListItem Value="A">All Stores</asp:ListItem>
                    <asp:ListItem Value="C">Combined</asp:ListItem>
                    <asp:ListItem Value="R">Current Store</asp:ListItem>
                </asp:DropDownList>
                <input type="button" runat="server" id="btnShow" class="NewButton" value="Show [Alt+H]"
                    title="Click to show items" tabindex="3" accesskey="H" style=" margin-left: 6px; width: 85px; height: 26px;" />
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
    <asp:UpdatePanel runat="server" ID="UpdatePanel2" Visible="False">
        <ContentTemplate>
            <div id="DivContentClaims" style="height: 400px; margin-top: 30px; background-position: center; background-repeat: no-repeat; width: 83%;">
                <asp:Repeater ID="rptClaimResults" runat="server" Visible="true">
                    <HeaderTemplate>
                        <table id="HeaderTable_Price" class="gridHeader" style="width: 100%;">
                            <tr>
                                <td style="width: 5px">
                                </td>
                                <td style="width: 5px">
                                </td>
                                <td style="width: 20%;">
                                    <p class="columnStyle">
                                        Indent Store</p>
                                </td>
                                <td style="width: 5px">
                                </td>
                                <td style="width: 20%;">
                                    <p class="columnStyle">
                                        ITC</p>
                                </td>
                                <td style="width: 5px">
                                </td>
                                <td style="width: 20%;">
                                    <p class="columnStyle">
                                        Item</p>
                                </td>
                                <td style="width: 5px">
                                </td>
                                <td style="width: 20%;">
                                    <p class="columnStyle">
                                        Batch</p>
                                </td>
                                <td style="width: 5px">
                                </td>

                                <td style="width: 20%;">
                                    <p class="columnStyle">Expiry</p>
                                </td>
                                <td style='width: 5px'>
                                </td>
                                <td style="width: 20%;">
                                    <p class="columnStyle">
                                        Quantity</p>
                                </td>
                                <td style="width: 20%;">
                                    <p class="columnStyle">
                                        Type</p>
                                </td>
                                <td style="width: 20%;">
                                    <p class="columnStyle">
                                        Rate</p>
                                </td>
                                <td style="width: 20%;">
                                    <p class="columnStyle">
                                        Amount</p>
                                </td>
                                 <td style="width: 20%;">
                                    <p class="columnStyle">
                                        Store Location</p>
                                </td>
                            </tr>
                        </table>
                    </HeaderTemplate>
                    <ItemTemplate>
                        <tr>
                            <td style="width: 5px"></td>
                            <td>
                            </td>
                            <td style="width: 5px"></td>
                            <td><%#Container.DataItem("MCC_ALIAS")%></td>
                            <td style="width: 5px"></td>
                            <td style="width: 20%;">
                                <p class="columnStyle"><%#Container.DataItem("ITC_DESC")%> </p>
                            </td>
                            <td style="width: 5px"></td>
                            <td><%#Container.DataItem("MFC_DESC")%></td>
                            <td style="width: 5px; text-align: right;"></td>
                            <td><%#Container.DataItem("ITC_BATCHNO")%></td>
                            <td style="width: 5px"></td>
                            <td><%#Container.DataItem("ITD_EXPDATE")%></td>
                            <td style='width: 5px'></td>
                            <td><%#Container.DataItem("ITN_QTY")%></td>
                            <td><%#Container.DataItem("ITC_PURTYPE")%></td>
                            <td><%#Container.DataItem("ITN_PRATE")%></td>
                            <td><%#Container.DataItem("AMOUNT")%></td>
                            <td><%#Container.DataItem("PSC_DESC")%></td>

                            
                        </tr>
                    </ItemTemplate>
                    <FooterTemplate>
                        </table>
                    </FooterTemplate>
                </asp:Repeater>

                <div id="DivNoContent" runat="server" style="height: 190px; top: -302px; left: 0px;">
                </div>
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
    <asp:UpdatePanel runat="server" ID="Updatepanel3">
        <ContentTemplate>
            <div id="DivContent" runat="server">
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
