<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="default.aspx.vb" Inherits="admin_encryptionkeys_default" Debug="true" ViewStateEncryptionMode="Always" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
<link href="~/App_Themes/stylesheet-8000.css" type="text/css" rel="stylesheet" />
<script type="text/javascript" src="/App_JScript/jquery-1.12.4.min.js"></script>
<script type="text/javascript" src="/App_JScript/cs_library-8680.min.js"></script>
<title></title>
<asp:Literal ID="litHead" runat="server" />
<style type="text/css">
    .rdContent:hover
    {
        background-color: #f0f8ff;
        cursor: pointer;
    }

    .rdLeft, .rdRight, .rdBottom
    {
        display: none !important;
    }
    .RadDock
    {
        border: 1px solid #b7d2e6;
        border-top: 0px;
    }
    
    .rdTitleBar
    {
         display: block;
         padding-left: 10px; 
    }

    .style3
    {
        width: 111px;
        height: 10px;
    }
    .style4
    {
        width: 420px;
    }
    .style5
    {
        width: 5px;
    }
    .style7
    {
        text-align: left;
        width: 12px;
    }
    .style8
    {
        text-align: left;
        width: 10px;
    }
    .style9
    {
        width: 179px;
        height: 10px;
    }
    .style10
    {
        width: 179px;
        height: 10px;
        font-weight: bold;
    }
    .style12
    {
        text-align: left;
        width: 12px;
        height: 10px;
    }
    .style13
    {
        height: 10px;
    }
    .style14
    {
        width: 179px;
        height: 10px;
    }
    .style15
    {
        width: 100%;
    }
    .style16
    {
        width: 108%;
        vertical-align: top;
    }
    .style17
    {
        width: 355px;
    }
</style>
</head>
<body>
    <form id="form1" runat="server">
        <telerik:RadStyleSheetManager ID="RadStyleSheetManager1" runat="server"></telerik:RadStyleSheetManager>
        <telerik:RadScriptManager ID="RadScriptManager1" runat="server" AsyncPostBackTimeout="3600"></telerik:RadScriptManager>
    <telerik:RadAjaxManager ID="RadAjaxManager1" runat="server" AsyncPostBackTimeout="3600">
    </telerik:RadAjaxManager>
       <div id="outerPageContainer" class="outerPageContainer">
        <telerik:RadAjaxPanel ID="MainPanel" runat="server" CssClass="mainPanel">
        <div id="innerPageContainer" class="innerPageContainer" style="overflow: visible;">
            <div id="paddingContainer" class="paddingContainer">
    <div class="title"><asp:Image runat="server" ID="Image1" ImageUrl="~/images/black-credentials-16.png" ImageAlign="Baseline" />&nbsp;Encryption Keys</div> 
    <div class="line" style="width: 285px;"></div>   
        <div style="padding-bottom: 50px;">
            From this screen you can export your Encryption Keys to a password protected zip file, and you're also able to re-encrypt all your data with new encryption keys.
            <br /><br />
            Please click on one of the appropriate buttons below for more information about these two features.
            <br /><br /><br />
            <asp:LinkButton ID="ExportKeysButton" CausesValidation="false" CssClass="stLink2" runat="server" Height="22px"><img src="/images/black-exportkeys-16.png" alt="" style="vertical-align: text-bottom; padding-right: 8px; padding-top: 4px; border-style: none;" />Export Keys</asp:LinkButton>
            <asp:LinkButton ID="KeyRotationButton" CausesValidation="false" CssClass="stLink2" runat="server" Height="22px"><img src="/images/black-keyrotation-16.png" alt="" style="vertical-align: text-bottom; padding-right: 8px; padding-top: 4px; border-style: none;" />Key Rotation</asp:LinkButton>
            
            <br /><br /><br />
        </div>
        
        </div>
            </div>
        </telerik:RadAjaxPanel>
        </div>
    </form>
</body>
</html>
