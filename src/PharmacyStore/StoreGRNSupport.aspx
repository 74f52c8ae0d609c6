<%@ Page Title="" Language="VB" MasterPageFile="~/PharmacyStore/PharmacyStore.master"
    AutoEventWireup="false" CodeFile="~/PharmacyStore/StoreGRNSupport.aspx.vb"
    Inherits="PharmacyStore_StoreGRNSupport" EnableEventValidation="false" %>

<asp:Content ContentPlaceHolderID="Masterhead" runat="server">
    <style type="text/css">
        .chkboxClass
        {
            float: right;
        }
        .SelAll
        {
            position: relative;
            bottom: 1px;
            padding-left: 2px;
        }
    </style>
    <script type="text/javascript">
        function ShowDiv(id) { document.getElementById(id).style.display = 'block'; }
        function SetDialog() { ShowDiv('DivPopUpPendingPO'); }
        function SetDialogViewInfo() { ShowDiv('divView'); }
        function SetDialogConfirm() { ShowDiv('divViewconfirm'); }
        function SetDialogItems() { ShowDiv('divItems'); }
        document.addEventListener('click', function (e) {
            var box = e.target;
            if (/btnNo$/.test(box.id)) document.getElementById('divViewconfirm').style.display = 'none';
            if (box.parentNode.className == 'SelAll') {
                var rows = box.closest('table').querySelectorAll('input.chkboxClass');
                for (var i = 0; i < rows.length; i++) rows[i].checked = box.checked;
            }
        });
    </script>
</asp:Content>
<asp:Content ContentPlaceHolderID="DoctorContentPlaceHolder" runat="server">
    <asp:UpdatePanel runat="server" ID="UpdatePanel2">
        <ContentTemplate>
            <div>
                <asp:Button class="NewButton" Text="Order" ID="btnOrder" runat="server" />
            </div>
            <div id="DivPopUpPendingPO" style="display: none;">
                <div style="height: 223px; overflow: auto;">
                    <input id="hdnPoSlNo" runat="server" type="hidden" />
                    <asp:Repeater ID="rptPendingPO" runat="server">
                        <HeaderTemplate>
                            <table>
                            <thead>
                                <tr>
                                    <th>
                                        Pending Purchase Order
                                        <asp:CheckBox CssClass="SelAll" ToolTip="Select All" Style="margin-right: 18px;"
                                            ID="chkSelectAll" runat="server" />
                                    </th>
                                </tr>
                            </thead>
                        </HeaderTemplate>
                        <ItemTemplate>
                            <tr>
                                <td>
                                    <%#Container.DataItem("PO_NO")%>
                                    <input type="hidden" id="hidPocSlno" runat="server" value='<%#Container.DataItem("POC_SLNO")%>' />
                                </td>
                                <td>
                                    <%#CDate(Container.DataItem("POD_DATE")).ToString("dd/MM/yyyy",System.Globalization.CultureInfo.InvariantCulture)%>
                                </td>
                                <td>
                                    <%#Container.DataItem("SUC_NAME")%>
                                </td>
                                <td>
                                    <input id="chkAddPO" class="chkboxClass" type="checkbox" runat="server" />
                                </td>
                            </tr>
                        </ItemTemplate>
                        <FooterTemplate>
                            </table>
                        </FooterTemplate>
                    </asp:Repeater>
                </div>
                <table style="width: 100%; background-color: rgb(107, 107, 107); padding: 7px;">
                    <tr>
                        <td align="center">
                            <input id="btnOk" type="button" style="width: 14%;" value="Select" runat="server"
                                class="NewButton" />
                        </td>
                    </tr>
                </table>
            </div>
            <div id='divViewconfirm' style="display: none;">
                Do you want to view and select the items ?
                <input id="btnYes" type="button" runat="server" class="NewButton" value="Yes" style="width:60px;    margin-top: 11px;margin-left: 33px; " />
                <input id="btnNo" type="button" runat="server" class="NewButton" value="No" style="width:60px; margin-left:5px;"/> 
            </div>
             <div id='divView' style="display: none;">
               Purchase Order No &nbsp
                <asp:Label ID="lblPocSlno" runat="server"></asp:Label> &nbsp is pending for approval
                           
            </div>
            <div id="divItems" style="display: none;">
                <div style="height: 342px; overflow: auto;">
                    <asp:Repeater ID="rptItems" runat="server">
                        <HeaderTemplate>
                            <table>
                            <thead>
                                <tr>
                                    <th>
                                        Items
                                        <asp:CheckBox CssClass="SelAll" ToolTip="Select All" Style="margin-right: 18px;"
                                            ID="chkSelectAll" runat="server" />
                                    </th>
                                </tr>
                            </thead>
                        </HeaderTemplate>
                        <ItemTemplate>
                            <tr>
                                <td>
                                    <%#Container.DataItem("PO_NO")%>
                                    <input type="hidden" id="hidPocSlno" runat="server" value='<%#Container.DataItem("POC_SLNO")%>' />
                                </td>
                                <td>
                                    <%#CDate(Container.DataItem("POD_DATE")).ToString("dd/MM/yyyy",System.Globalization.CultureInfo.InvariantCulture)%>
                                </td>
                                <td>
                                    <%#Container.DataItem("ITC_DESC")%>
                                </td>
                                <td>
                                    <%#Container.DataItem("bal_QTY")%>
                                </td>
                                <td>
                                    <input id="chkAddPO" class="chkboxClass" type="checkbox" runat="server" />
                                </td>
                            </tr>
                        </ItemTemplate>
                        <FooterTemplate>
                            </table>
                        </FooterTemplate>
                    </asp:Repeater>
                </div>
                <table style="width: 100%; background-color: rgb(107, 107, 107);
                    padding: 7px;">
                    <tr>
                        <td align="center">
                            <input id="btnSelectItem" type="button" style="width: 14%;" value="Select" runat="server"
                                class="NewButton" />
                        </td>
                    </tr>
                </table>
            </div>

          
            

        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
