<%@ Page Language="VB" AutoEventWireup="false" CodeFile="BedStatus.aspx.vb"
    Inherits="Casualty_BedStatus" MasterPageFile="~/Casualty/CasualtyHome.master"
    Title="" %>
<asp:Content ID="Content1" ContentPlaceHolderID="Masterhead" runat="server">
    <script type="text/javascript">
        
    </script>

    <script src="BedStatus.js" type="text/javascript"></script>

    <span class="spscrname">Bed Status - <%: Session("CounterName") %></span>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="DoctorContentPlaceHolder" Runat="Server">  
  
    <div id="divLoadStatus" class="divLoadStatus" style="display: none;">
        Refreshing....</div> 
    <div id="dvMain" style="width: 100%;">
        <asp:UpdatePanel runat="server" ID="UpdatePanel2">
        <contenttemplate>
                <input type="hidden" id="hidbedno" runat="server"/>
                <input type="hidden" id="hidbedname" runat="server" />
                <input type="hidden" id="bno_hidden" runat="server" />
                <asp:Button ID="bed_detailsBtn" CssClass="hide" runat="server" />
                </contenttemplate>
                <triggers>
             <asp:AsyncPostBackTrigger ControlID="bed_detailsBtn" />
         </triggers>
        </asp:UpdatePanel>
        
        <table>
            <tr>
                <td style="color: #0063C6; font-weight: bold; font-size: 14px;">
                    <asp:UpdatePanel runat="server" ID="UpdatePanel1">
                    <contenttemplate>
                            <b style="color: #0063C6; margin-left: 20px;">BED No:</b>
                            <input type="text" id="bedno" runat="server" readonly="readonly" style="color: Red; margin-left: 2px; background-color: transparent;
                                border: none" />
                            <b style="color: #0063C6; margin-left: 20px;">Total</b>
                            <input type="text" id="noofpat" runat="server" readonly="readonly" style="color: Red; margin-left: 2px; max-width: 15px;
                                background-color: transparent; border: none" /><b style="color: #0063C6;">Patients
                                </b>
                        </contenttemplate>
                        </asp:UpdatePanel>
                </div>
                <div class="LGBorder" style="color: Black; width: 99.4%; margin-top: 5px; min-height: 280px;">
                    <div id="DivBedDet" style="max-height: 215px; min-height: 215px;">
                        <asp:UpdatePanel runat="server" ID="UpdatePanel3">
                    <contenttemplate>
                                <div class="spacerdiv">
                                </div>
                                <asp:Repeater runat="server" ID="rptBedDetails">
                                <HeaderTemplate>
                                        <%=LeftPanelControlContent%>
                                </HeaderTemplate>
                                <ItemTemplate>
                                        <body>
                                            <tr>
                                                <td style="width: 10%;">
                                                    Patient
                                                </td>
                                                <td style="width: 10%;">
                                                    <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PTC_PTNAME"), Globalization.CultureInfo.CurrentCulture))%>
                                                </td>
                                            </tr>
                                            <tr>
                                                <td style="width: 10%;">
                                                    Patient No
                                                </td>
                                                <td style="width: 10%;">
                                                    <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PT_NO"), Globalization.CultureInfo.CurrentCulture))%>
                                                </td>
                                            </tr>
                                            <tr>
                                                <td style="width: 10%;">
                                                    IP No
                                                </td>
                                                <td style="width: 10%;">
                                                    <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("IP_NO"), Globalization.CultureInfo.CurrentCulture))%>
                                                </td>
                                            </tr>
                                            <tr>
                                                <td style="width: 10%;">
                                                    Occupied By
                                                </td>
                                                <td style="width: 10%;">
                                                    <%# Convert.ToString(If(Not IsDBNull(Container.DataItem("OCCUPTYPE")), If(Container.DataItem("OCCUPTYPE") = "P", "Patient", "By Stander"), ""), Globalization.CultureInfo.CurrentCulture)%>
                                                </td>
                                            </tr>
                                            <tr>
                                                <td style="width: 10%;">
                                                    Scheme
                                                </td>
                                                <td style="width: 10%;">
                                                    <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("SCC_DESC"), Globalization.CultureInfo.CurrentCulture))%>
                                                </td>
                                            </tr>
                                            <tr>
                                                <td style="width: 10%;">
                                                    Sex\Age
                                                </td>
                                                <td style="width: 10%;">
                                                    <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PTC_SEX"), Globalization.CultureInfo.CurrentCulture))%>
                                                    /
                                                    <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("AGE"), Globalization.CultureInfo.CurrentCulture))%>
                                                </td>
                                            </tr>
                                            <tr>
                                                <td style="width: 10%;">
                                                    Address
                                                </td>
                                                <td style="width: 10%;">
                                                    <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PTC_LOADD1"), Globalization.CultureInfo.CurrentCulture))%>
                                                    ,
                                                    <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PTC_LOADD2"), Globalization.CultureInfo.CurrentCulture))%>
                                                    ,
                                                    <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("PTC_LOADD3"), Globalization.CultureInfo.CurrentCulture))%>
                                                </td>
                                            </tr>
                                            <tr>
                                                <td style="width: 10%;">
                                                    Admit Date
                                                </td>
                                                <td style="width: 10%;">
                                                    <%#Convert.ToString(DataBinder.Eval(Container.DataItem, "IPD_DATE", "{0:dd/MM/yyyy}"), Globalization.CultureInfo.CurrentCulture)%>
                                                </td>
                                            </tr>
                                        </body>
                                    </ItemTemplate>
                                <FooterTemplate>
                                        </table>
                                    </FooterTemplate>
                                </asp:Repeater>
                            </contenttemplate>
                </asp:UpdatePanel>
            </div>
            <div id="tblOutlets" style="width: 100%">
                <table style="width: 99.5%; margin-top: 5px;">
                    <tr>
                        <td width="20%">
                            Hospital
                        </td>
                        <td>
                            <asp:DropDownList ID="DdlHospital" runat="server" Width="181px" class="chooseCombo">
                                <asp:ListItem Text="--Select--"></asp:ListItem>
                            </asp:DropDownList>
                </td>
            </tr>
            <tr>
                <td width="20%">
                    Counter
                </td>
                <td>
                    <asp:DropDownList ID="DdlCounter" runat="server" Width="181px" class="chooseCombo">
                                <asp:ListItem Text="--Select--"></asp:ListItem>
                            </asp:DropDownList>
                    <input id="hdhocod" runat="server" type="hidden" value="" />
                    <input id="hdcounter" runat="server" type="hidden" value="" />
                    <input id="hdblcode" runat="server" type="hidden" value="" />
                    <input id="hdopdcode" runat="server" type="hidden" value="" />
                    <input id="hdoutletname" runat="server" type="hidden" value="" />
                </td>
            </tr>
        </table>
        <table id="tbloutlet" width="100%">
        </table>
    </div>
  
</asp:Content>
