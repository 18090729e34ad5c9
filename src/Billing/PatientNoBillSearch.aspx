<%@ Page Language="VB" AutoEventWireup="false" CodeFile="PatientNoBillSearch.aspx.vb" Inherits="Billing_PatientNoBillSearch" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <meta http-equiv="Content-Type" content="text/html; charset=utf-8" />
    <title>Patient wise bill search</title>
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/jquery-DT-pagination.css" rel="stylesheet" type="text/css" />
    <script src="../js/jquery.min.js" type="text/javascript"></script>
    <script src="../js/PopupJs.js" type="text/javascript"></script>
    <script src="../js/DateTimePicker.js" type="text/javascript"></script>

    <script type="text/javascript">
        $(document).ready(function () {
            $('body').on('click', '#BtnShow', '', function (e) {
                var bmcslno = $(this).parent('tr').find('input[id*=hdfbmcslno]').val();
                if ('<%=HttpUtility.JavaScriptStringEncode(Request("Cmodule"))%>' == "NS") {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?Cmodule=NS&Pt_No=" + '<%=HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>' + "&bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                }
                else if ('<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "NS") {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?module=NS&Pt_No=" + '<%=HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>' + "&bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                }
                else if ('<%=HttpUtility.JavaScriptStringEncode(Request("Cmodule"))%>' == "LR" || '<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "LR") {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?module=LR&bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                }
                else if ('<%=HttpUtility.JavaScriptStringEncode(Request("Cmodule"))%>' == "RD" || '<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "RD") {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?module=RD&bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                }
                else if ('<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "op") {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?from=" + '<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' + "&mode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("mode"))%>' + "&ptno=" + '<%=HttpUtility.JavaScriptStringEncode(Request("ptno"))%>' + "&ptype=" + '<%=HttpUtility.JavaScriptStringEncode(Request("ptype"))%>' + "&OutletCode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("OutletCode"))%>' + "&CounterCode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("CounterCode"))%>' + "&visitslno=" + '<%=HttpUtility.JavaScriptStringEncode(Request("visitslno"))%>' + "&doccode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("doccode"))%>' + "&docname=" + '<%=HttpUtility.JavaScriptStringEncode(Request("docname"))%>' + "&visitdate=" + '<%=HttpUtility.JavaScriptStringEncode(Request("visitdate"))%>' + "&bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                }
                else if ('<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "CA") {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?module=CA&bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                }
                else if ('<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "BL") {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?module=BL&bmcslno=" + bmcslno + "&ShowRefund=" + '<%=HttpUtility.JavaScriptStringEncode(Request("ShowRefund"))%>' + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>' + "&B2BCustomer=" + '<%=HttpUtility.JavaScriptStringEncode(Request("B2BCustomer"))%>');
                }
                else {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                }
            });

            $('body').on('click', '.btnClass', '', function (e) {
                var bmcslno = $(this).parent('tr').find('input[id*=hdfbmcslno]').val();
                if ('<%=HttpUtility.JavaScriptStringEncode(Request("Cmodule"))%>' == "NS") {
                    window.parent.$('#DivMainPage').show();
                    window.parent.$('#DivMainPage').attr('src', "../Billing/Billing.aspx?Cmodule=NS&Prod=R&bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                    window.parent.$('#divTreatmentprint').attr("src", "");
                    window.parent.$('#divTreatmentprint').hide();
                }
                else if ('<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "NS") {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?module=NS&Prod=R&bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                }
                else if ('<%=HttpUtility.JavaScriptStringEncode(Request("Cmodule"))%>' == "LR" || '<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "LR") {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?module=LR&Prod=R&bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                }
                else if ('<%=HttpUtility.JavaScriptStringEncode(Request("Cmodule"))%>' == "RD" || '<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "RD") {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?module=RD&Prod=R&bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                }
                else if ('<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "op") {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?from=" + '<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' + "&Prod=R&mode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("mode"))%>' + "&ptno=" + '<%=HttpUtility.JavaScriptStringEncode(Request("ptno"))%>' + "&ptype=" + '<%=HttpUtility.JavaScriptStringEncode(Request("ptype"))%>' + "&OutletCode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("OutletCode"))%>' + "&CounterCode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("CounterCode"))%>' + "&visitslno=" + '<%=HttpUtility.JavaScriptStringEncode(Request("visitslno"))%>' + "&doccode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("doccode"))%>' + "&docname=" + '<%=HttpUtility.JavaScriptStringEncode(Request("docname"))%>' + "&visitdate=" + '<%=HttpUtility.JavaScriptStringEncode(Request("visitdate"))%>' + "&bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                }
                else if ('<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "CA") {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?module=CA&Prod=R&bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                }
                else {
                    window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?Prod=R&bmcslno=" + bmcslno + "&DirectPrint=" + '<%=HttpUtility.JavaScriptStringEncode(Request("DirectPrint"))%>');
                    if ('<%=HttpUtility.JavaScriptStringEncode(Request("Cmodule"))%>' == "NS" || '<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "NS") {
                        window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?module=" + '<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' + "&mode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("mode"))%>' + "&ptno=" + '<%=HttpUtility.JavaScriptStringEncode(Request("pt_no"))%>' + "&ptype=" + 'NS' + "&OutletCode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("OutletCode"))%>' + "&CounterCode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("CounterCode"))%>' + "&visitslno=" + '<%=HttpUtility.JavaScriptStringEncode(Request("visitslno"))%>' + "&doccode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("doccode"))%>' + "&docname=" + '<%=HttpUtility.JavaScriptStringEncode(Request("docname"))%>' + "&visitdate=" + '<%=HttpUtility.JavaScriptStringEncode(Request("visitdate"))%>');
                    }
                    else if ('<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "RD") {
                        window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?module=RD");
                    }
                    else if ('<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "op") {
                        window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?from=" + '<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' + "&mode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("mode"))%>' + "&ptno=" + '<%=HttpUtility.JavaScriptStringEncode(Request("ptno"))%>' + "&ptype=" + '<%=HttpUtility.JavaScriptStringEncode(Request("ptype"))%>' + "&OutletCode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("OutletCode"))%>' + "&CounterCode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("CounterCode"))%>' + "&visitslno=" + '<%=HttpUtility.JavaScriptStringEncode(Request("visitslno"))%>' + "&doccode=" + '<%=HttpUtility.JavaScriptStringEncode(Request("doccode"))%>' + "&docname=" + '<%=HttpUtility.JavaScriptStringEncode(Request("docname"))%>' + "&visitdate=" + '<%=HttpUtility.JavaScriptStringEncode(Request("visitdate"))%>');
                    }
                    else if ('<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "CA") {
                        window.parent.$("#CallingPageDiv").attr('src', "../Billing/Billing.aspx?module=CA");
                    }
                    else if ('<%=HttpUtility.JavaScriptStringEncode(Request("module"))%>' == "") {
                        window.parent.$("#CallingPageDiv").attr('src', 'about:blank');
                    }
                }
            });

        });
    </script>
    <script type="text/javascript">
        function pageLoad(sender, args) {
            $(document).ready(function () {
                $("#txtFrom").datepick({
                    onSelect: customRange, showTrigger: '#calImg'
                });
                $("#txtTo").datepick({
                    onSelect: customRange, showTrigger: '#calImg'
                });
            });
            function customRange(dates) {
                if (this.id == 'txtFrom') {
                    $('#txtTo').datepick('option', 'minDate', dates || null);
                }
                else {
                    $('#txtFrom').datepick('option', 'maxDate', dates || null);
                }
            }
        }

        $(document).ready(function () {
            $('.AspDateTime').datepick();
        });

    </script>
</head>
<body>
    <form id="form1" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
    <asp:UpdateProgress ID="divLoadMessage" runat="server">
        <ProgressTemplate>
            <div class="divNormalMessage">
                Processing.. Please Wait...
            </div>
        </ProgressTemplate>
    </asp:UpdateProgress>
    <div id="divMessage" class="divNormalMessage" style="display: none">
    </div>
    <asp:UpdatePanel ID="UpdatePanel1" runat="server">
        <ContentTemplate>
            <input id="hidOpnKey" type="hidden" runat="server" />
            <input id="hidMode" type="hidden" runat="server" />
            <input id="hidModule" type="hidden" runat="server" />
            <input id="hidDecimal" type="hidden" runat="server" />
            <input id="hidHeight" type="hidden" runat="server" />
            <input id="hidAmount" type="hidden" runat="server" />
            <table id="Table1" cellpadding="4" cellspacing="4" style="width: 100%;">
                <tr>
                    <td width="18%">
                        <asp:TextBox ID="txtFrom" Style="width: 6.5%;" CssClass="Mandatory" runat="server"
                            TabIndex="1"></asp:TextBox>
                        &nbsp&nbsp To
                        <asp:TextBox ID="txtTo" Style="width: 6.5%" CssClass="Mandatory" runat="server" TabIndex="2"></asp:TextBox>
                        <span id="Span3" runat="server" class="" style="cursor: default; margin-left: 0.5%;
                                                        padding-right: 1%;">Bill #</span>
                        <input type="text" id="txtBillno" runat="server" name="txtBillno"
                            style="width: 5%; margin-left: 0.5%;" maxlength="6" tabindex="2" />
                        <span id="Span4" runat="server" class="" style="cursor: default; margin-left: 0%;
                                                        padding-right: 1%;">Patient ID</span>
                        <input type="text" id="txtPatientNo" runat="server"
                                                            name="txtPatientNo" style="width: 7%; margin-left: 0%;" maxlength="10" tabindex="2" />
                        <span id="Span5" runat="server" class="" style="cursor: default; margin-left: 4px;
                                                        padding-right: 0.5%;">Patient Name</span>
                        <input type="text" id="txtPatientName" runat="server"
                                                            name="txtPatientName" style="width: 8%;
                                                        margin-left: 0.5%;" tabindex="2" />
                        <span id="Span6" runat="server" class="" style="cursor: default; margin-left: 0.5%;
                                                        padding-right: 1%;">Bill Type</span>
                        <asp:DropDownList runat="server" Style="width: 6%;" ID="ddlBill" name="ddlBill" size="1">
                            <asp:ListItem Value="A">All</asp:ListItem>
                            <asp:ListItem Value="C">Cash</asp:ListItem>
                            <asp:ListItem Value="R">Credit</asp:ListItem>
                            <asp:ListItem Value="M">Complimentary</asp:ListItem>
                            <asp:ListItem Value="I">InPatient</asp:ListItem>
                            <asp:ListItem Value="O">OpCredit</asp:ListItem>
                        </asp:DropDownList>
                        <span id="Span1" runat="server" class="" style="cursor: default; margin-left: 0.5%;
                                                            padding-right: 1%;">Net Amount</span>
                        <asp:DropDownList runat="server" Style="width:4%" ID="ddlCriteria" name="ddlBill"
                            size="1">
                            <asp:ListItem Text="=" Value="="></asp:ListItem>
                            <asp:ListItem Text=">" Value=">"></asp:ListItem>
                            <asp:ListItem Text=">=" Value=">="></asp:ListItem>
                            <asp:ListItem Text="<" Value="<"></asp:ListItem>
                            <asp:ListItem Text="<=" Value="<="></asp:ListItem>
                        </asp:DropDownList>
                        <input type="text" id="txtAmount" runat="server" name="txtAmount" style="width: 6%;"
                            maxlength="10" onkeypress="return decimalnumbersOnly(this, event);" />
                        <input id="hdgrowscount" type="hidden" runat="server" />
                        <asp:Button Style="text-align: left; margin-left: 0%;" ID="BtnShow" CssClass="NewButton"
                            AccessKey="R" runat="server" Text="Search [Alt+R]" ToolTip="Show Date wise bill List" />
                        <asp:Button Style="text-align: left; margin-left: 0%;" ID="btnClear" CssClass="NewButton"
                            AccessKey="C" runat="server" Text="Clear [Alt+C]" ToolTip="Clear" />
                    </td>
                </tr>
                <tr>
                    <td>
                        <asp:GridView runat="server" ID="rptBillSearch" ClientIDMode="Static" CssClass="CommonTable dataTable"
                            AllowSorting="True" AutoGenerateColumns="False" BorderStyle="None" CellPadding="4"
                            AllowPaging="true" ShowHeaderWhenEmpty="true" GridLines="None"
                            Width="100%" PageSize="17">
                            <EmptyDataTemplate>No data found</EmptyDataTemplate>
                            <PagerSettings Mode="NumericFirstLast" FirstPageText="First" NextPageText="Next"
                                PreviousPageText="Prev." LastPageText="Last" />
                            <PagerStyle CssClass="pgr" />
                            <Columns>
                                <asp:TemplateField HeaderText="Sl#">
                                    <ItemTemplate>
                                        <%# Container.DataItemIndex + 1 %>
                                        <input type="hidden" id="hidSlno" runat="server" value='<%# Container.DataItemIndex + 1 %>' />
                                    </ItemTemplate>
                                    <HeaderStyle CssClass="THR" Width="2%" Font-Names="Arial" />
                                    <ItemStyle CssClass="THR" Width="2%" Font-Names="Arial" />
                                </asp:TemplateField>
                                <asp:BoundField DataField="BMD_DATE" HeaderText="Date">
                                    <HeaderStyle Width="10%" HorizontalAlign="Left" />
                                    <ItemStyle Width="10%" HorizontalAlign="Left" />
                                </asp:BoundField>
                                <asp:BoundField DataField="BM_NO" HeaderText="Bill#">
                                    <HeaderStyle Width="10%" HorizontalAlign="Left" />
                                    <ItemStyle Width="10%" HorizontalAlign="Left" />
                                </asp:BoundField>
                                <asp:TemplateField HeaderText="Type">
                                    <ItemTemplate>
                                        <%# IIf(Container.DataItem("BMC_IPOP") = "I", "IP", "OP") %>
                                    </ItemTemplate>
                                    <HeaderStyle Width="10%" Font-Names="Arial" HorizontalAlign="Right" />
                                    <ItemStyle Width="10%" Font-Names="Arial" HorizontalAlign="Left" />
                                </asp:TemplateField>
                                <asp:BoundField DataField="PAYMENTTYPE" HeaderText="Payment Type">
                                    <HeaderStyle Width="10%" HorizontalAlign="Left" />
                                    <ItemStyle Width="10%" HorizontalAlign="Left" />
                                </asp:BoundField>
                                <asp:BoundField DataField="PT_NO" HeaderText="Patient ID">
                                    <HeaderStyle Width="10%" HorizontalAlign="Left" />
                                    <ItemStyle Width="10%" HorizontalAlign="Left" />
                                </asp:BoundField>
                                <asp:TemplateField HeaderText="Patient Name">
                                    <ItemTemplate>
                                        <asp:Label CssClass="spnPatientName" ID="SAC_ALIAS" runat="server" Text='<%# Eval("SAC_ALIAS").ToString().Replace(".", "") & ". " & Eval("PTC_NAME") %>'></asp:Label>  
                                    </ItemTemplate>
                                    <HeaderStyle Width="10%" Font-Names="Arial" HorizontalAlign="Left" />
                                    <ItemStyle Width="10%" Font-Names="Arial" HorizontalAlign="Left" />
                                </asp:TemplateField>
                                <asp:TemplateField HeaderText="Amount">
                                    <ItemTemplate>
                                        <%# IIf(hidDecimal.Value = 3, String.Format("{0:f3}", Container.DataItem("Total")), String.Format("{0:f2}", Container.DataItem("Total"))) %>
                                    </ItemTemplate>
                                    <HeaderStyle CssClass="THR" Width="10%" Font-Names="Arial" />
                                    <ItemStyle CssClass="THR" Width="10%" Font-Names="Arial" />
                                </asp:TemplateField>
                                <asp:TemplateField HeaderText="Status">
                                    <ItemTemplate>
                                        <%# Container.DataItem("CancelStatus") %>
                                        <input type="hidden" id="hdfbmcslno" runat="server" value='<%# Container.DataItem("BMC_SLNO") %>' />
                                    </ItemTemplate>
                                    <HeaderStyle Width="10%" Font-Names="Arial" HorizontalAlign="Left" />
                                    <ItemStyle Width="10%" Font-Names="Arial" HorizontalAlign="Left" />
                                </asp:TemplateField>
                                <asp:TemplateField HeaderText="User">
                                    <ItemTemplate>
                                        <asp:Label CssClass="spnPatientName" ID="lblUser" runat="server" Text='<%# Eval("UserName") %>'></asp:Label>  
                                    </ItemTemplate>
                                    <HeaderStyle Width="15%" HorizontalAlign="Left" Font-Names="Arial" />
                                    <ItemStyle HorizontalAlign="Left" Font-Names="Arial" />
                                </asp:TemplateField>
                                <asp:TemplateField HeaderText="ReProduce">
                                    <ItemTemplate>
                                        <input type="button" id="BtnReprint" style="cursor: pointer;" value="View Bill"
                                            class="btn btn-primary btn1 btnSmall" />
                                    </ItemTemplate>
                                    <FooterStyle CssClass="HiddenCol" />
                                    <HeaderStyle CssClass="ClsReproduceHead HiddenCol" Width="10%" HorizontalAlign="Center"
                                        Font-Names="Arial" />
                                    <ItemStyle CssClass="btnClass HiddenCol" Width="10%" HorizontalAlign="Center"
                                        Font-Names="Arial" />
                                </asp:TemplateField>
                            </Columns>
                        </asp:GridView>
                    </td>
                </tr>
                <tr>
                    <td style="display: none;">
                        <input type="button" id="BtnExit" class="btn btn-primary btn1" value="Exit"
                            title="Exit" style="float: right;" />
                    </td>
                </tr>
            </table>
        </ContentTemplate>
    </asp:UpdatePanel>
    </form>
</body>
</html>
