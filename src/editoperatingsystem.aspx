<%@ Page Language="vb" AutoEventWireup="false" CodeFile="editoperatingsystem.aspx.vb" Inherits="admin_hostsoperatingsystems_editoperatingsystem" ViewStateEncryptionMode="Always" %>
<%@ Register assembly="Telerik.Web.UI" namespace="Telerik.Web.UI" tagprefix="telerik" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
<link href="~/App_Themes/stylesheet-8000.css" rel="stylesheet" type="text/css" />
<script type="text/javascript" src="/App_JScript/jquery-3.3.1.min.js"></script>
<script type="text/javascript" src="/App_JScript/cs_library-8397.min.js"></script>
    <title></title>
    <asp:Literal ID="litHead" runat="server" />
    </head>
<body>
    <form id="form1" runat="server">
    <telerik:RadScriptManager ID="RadScriptManager1" runat="server" AsyncPostBackTimeout="3600" />
    <div id="outerPageContainer" class="outerPageContainer">
        <telerik:RadAjaxPanel ID="MainPanel" runat="server" Width="100%" Height="100%" CssClass="mainPanel">
        <div id="innerPageContainer" class="innerPageContainer" style="overflow: visible;">
            <div id="paddingContainer" class="paddingContainer">
         <div class="title"><asp:Image ID="Image2" runat="server" ImageUrl="~/images/black-hosts-os-16.png" ImageAlign="Baseline" />&nbsp;Edit Operating System</div> 
    <div class="line" style="width: 260px;"></div>  
        <table>
             <tr>
                <td>Please make changes to the Operating System record below as appropriate.<br /><br /><br />
                </td>
            </tr>
            <tr>
                <td>
                <table>
                <tr><td>
                    <table>
                        <tr>
                            <td style="height: 30px; width: 125px;"><asp:Label ID="Label1" runat="server" Text="Host Type" /><span class="requiredField">*</span>
                            </td>
                            <td style="height: 30px;"> <telerik:RadComboBox ID="HostTypes" runat="server" Skin="Metro" Width="405px" AutoPostBack="false" MaxHeight="300px" CausesValidation="false" DropDownWidth="350px" NoWrap="True" Filter="Contains" AllowCustomText="false" MarkFirstMatch="false" />
                            </td>
                        </tr>
                        <tr>
                            <td style="height: 30px; width: 125px; vertical-align: top;"><asp:Label ID="Label5" runat="server" Text="Operating System" /><span class="requiredField">*</span>
                            </td>
                            <td style="height: 30px; vertical-align: top;"><asp:TextBox ID="OperatingSystem" runat="server" Width="400px" MaxLength="100" />
                            </td>
                        </tr>
                        <tr>
                            <td style="height: 30px; width: 125px; vertical-align: top; vertical-align: top;"><asp:Label ID="Label2" runat="server" Text="AD Attribute" /><span class="requiredField">*</span>
                            </td>
                            <td style="height: 30px; vertical-align: top; vertical-align: top;"><asp:TextBox ID="ADAttribute" runat="server" Width="400px" MaxLength="100" /><br />
                                The AD Attribute field is used when 'Discovering' Hosts within your AD environment.<br />
                                Please specify the AD Attribute, even if you're not using the Discovery feature.
                            </td>
                        </tr>
                        <tr>
                            <td style="height: 30px; width: 125px; vertical-align: top;"><asp:Label ID="Label3" runat="server" Text="Heartbeat Hours" /><span class="requiredField">*</span>
                            </td>
                            <td style="height: 30px; vertical-align: top;">
                                <telerik:RadTimePicker ID="HeartbeatStartHour" runat="server" Width="100px" Skin="Metro" Enabled="True" Style="vertical-align: middle;" >
                                <DateInput ID="DateEndPeriod"></DateInput>
                                </telerik:RadTimePicker>
                                 <telerik:RadTimePicker ID="HeartbeatEndHour" runat="server" Width="100px" Skin="Metro" Enabled="True" Style="vertical-align: middle;" >
                                 <DateInput ID="DateInput1"></DateInput>
                                </telerik:RadTimePicker>
                                <br />
                                Heartbeat checks the Host is online between the hours selected above.
                            </td>
                        </tr>
                    </table>
                </td>
                </tr>
                <tr><td><div class="line" style="margin-bottom: 5px !important;"></div></td></tr>
                <tr><td align="right">
                    <asp:LinkButton ID="SaveButton" runat="server" CssClass="stLink2">Save</asp:LinkButton>
                    <asp:LinkButton ID="CancelButton" runat="server" CssClass="stLink2" CausesValidation="false">Cancel</asp:LinkButton>
                    </td></tr>
                </table>
                </td>
            </tr>
        </table>
        <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="OperatingSystem" Display="None" ErrorMessage="Operating System is a required field"></asp:RequiredFieldValidator>
        <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="ADAttribute" Display="None" ErrorMessage="ADA ttribute is a required field"></asp:RequiredFieldValidator>
        <asp:ValidationSummary ID="ValidationSummary1" runat="server" Height="67px" ShowMessageBox="True" ShowSummary="False" />
        </div>
            </div>
        </telerik:RadAjaxPanel>
        <asp:TextBox ID="Hidden_HeartbeatStartHour" runat="server" Visible="false" />
        <asp:TextBox ID="Hidden_HeartbeatEndHour" runat="server" Visible="false" />
        </div>
    </form>
</body>
</html>
