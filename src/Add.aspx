<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="add.aspx.vb" Inherits="admin_badpasswords_add" ViewStateEncryptionMode="Always" %>

<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <link href="~/App_Themes/stylesheet-8000.css" rel="stylesheet" type="text/css" />
<script type="text/javascript" src="/App_JScript/jquery-3.4.1.min.js"></script>
<script type="text/javascript" src="/App_JScript/cs_library-8806.min.js"></script>
    <title></title>
    <asp:Literal ID="litHead" runat="server"></asp:Literal>
</head>
<body>
    <form id="form1" runat="server">
    <telerik:RadScriptManager ID="RadScriptManager1" AsyncPostBackTimeout="3600" runat="server">
     </telerik:RadScriptManager>
     <telerik:RadAjaxManager ID="RadAjaxManager1" runat="server" AsyncPostBackTimeout="3600">
     </telerik:RadAjaxManager>
    <div id="outerPageContainer" class="outerPageContainer">
        <telerik:RadAjaxPanel ID="MainPanel" Width="100%" Height="100%" CssClass="mainPanel" runat="server">
        <div id="innerPageContainer" class="innerPageContainer" style="overflow: visible;">
            <div id="paddingContainer" class="paddingContainer">
         <div class="title"><asp:Image ID="Image2" runat="server" ImageUrl="~/images/black-bad-passwords-16.png" ImageAlign="Baseline" />&nbsp;Add New Bad Password</div> 
    <div class="line" style="width: 240px;"></div>  
        <table>
             <tr>
                <td>To add a new Bad Password, please fill in the details below.<br /><br /><br />
                </td>
            </tr>
            <tr>
                <td>
                <table>
                <tr><td>
                    <table>
                        <tr>
                            <td style="height: 25px; width: 125px;"><asp:Label ID="Label5" runat="server" Text="Password"></asp:Label><span class="requiredField">*</span>
                            </td>
                            <td style="height: 25px;"><asp:TextBox ID="BadPassword" runat="server" Width="218px" MaxLength="255"></asp:TextBox>
                            </td>
                        </tr>
                    </table>
                </td>
                </tr>
                <tr><td><div class="line"></div></td></tr>
                <tr><td align="right">
                    <asp:LinkButton ID="SaveButton" CssClass="stLink2" runat="server">Save</asp:LinkButton>
                    <asp:LinkButton ID="CancelButton" CssClass="stLink2" CausesValidation="false" runat="server">Cancel</asp:LinkButton>
                    </td></tr>
                </table>
                </td>
            </tr>
        </table>
        <asp:RequiredFieldValidator ID="RequiredFieldValidator5" runat="server" ControlToValidate="BadPassword" Display="None" ErrorMessage="Password is a required field"></asp:RequiredFieldValidator>
        <asp:ValidationSummary ID="ValidationSummary1" Height="67px" runat="server" ShowMessageBox="true" ShowSummary="false" />
        </div>
            </div>
        </telerik:RadAjaxPanel>
        </div>
    </form>
</body>
</html>
