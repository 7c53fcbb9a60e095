<%@ Page Language="VB" AutoEventWireup="false" CodeFile="temppincode.aspx.vb" Inherits="passwords_auth_temppincode" validateRequest="false" ValidateRequestMode="Disabled" ViewStateEncryptionMode="Always" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<%@ Register TagPrefix="Telerik" Namespace="Telerik.Web.UI" Assembly="Telerik.Web.UI" %>

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <link rel="stylesheet" type="text/css" href="~/App_Themes/stylesheet-8000.css" />
<script type="text/javascript" src="/App_JScript/jquery-1.12.4.min.js"></script>
<script type="text/javascript" src="/App_JScript/cs_library-8397.min.js"></script>
    <title></title>
    <asp:Literal runat="server" ID="litHead"></asp:Literal>
    <style type="text/css">
    html, body, form
    {
        height: 100%;
        margin: 0;
        padding: 0;
        overflow: hidden;
    }
    
    #centered
    {
        width: 500px;
        height: 300px;
        position: absolute;
        top: 50%;
        left: 50%;
        margin: -200px auto auto -250px; /* text-align: center; */
    }
   
</style>
<telerik:radcodeblock id="RadCodeBlock1" runat="server">
<script type="text/javascript" language="javascript">

    function pageLoad() {
        //Hide the loading panel
        if (find('shell_frame'))
            if (typeof top.frames['shell_frame'].HideLoadingPanel == 'function')
                top.frames['shell_frame'].HideLoadingPanel();

        document.getElementById('PinCode').focus();
    }

    function find(what) {
        for (var i = 0; i < top.frames.length; i++) {
            if (top.frames[i].name == what)
                return true;
        }
        return false;
    }

    function clickLogonButton() {
        window.location.href = document.getElementById('LogonButton').href; //.click() doesn't work in Firefox and Chrome, so had to replace with this
    }

    function redirectHomePage() {
        top.location.href = '/';
    }
</script>
</telerik:radcodeblock>
</head>
<body>
    <form id="form1" runat="server">
    <telerik:RadScriptManager ID="RadScriptManager1" runat="server" AsyncPostBackTimeout="3600"></telerik:RadScriptManager>
    <asp:Timer ID="Timer1" runat="server" Interval="60000" Enabled="false" />
    <asp:Timer ID="Timer2" runat="server" Interval="5000" Enabled="false" />
    <asp:Timer ID="Timer3" runat="server" Interval="2000" Enabled="false" />
       <telerik:RadAjaxManager ID="RadAjaxManager1" runat="server" 
            AsyncPostBackTimeout="3600">
            <AjaxSettings>
            <telerik:AjaxSetting AjaxControlID="Timer1">
                    <UpdatedControls>
                        <telerik:AjaxUpdatedControl ControlID="StatusLabel" />
                    </UpdatedControls>
                </telerik:AjaxSetting>
                <telerik:AjaxSetting AjaxControlID="Timer2">
                    <UpdatedControls>
                        <telerik:AjaxUpdatedControl ControlID="StatusLabel" />
                    </UpdatedControls>
                </telerik:AjaxSetting>
                <telerik:AjaxSetting AjaxControlID="Timer3">
                    <UpdatedControls>
                        <telerik:AjaxUpdatedControl ControlID="StatusLabel" />
                    </UpdatedControls>
                </telerik:AjaxSetting>
                <telerik:AjaxSetting AjaxControlID="LogonButton">
                    <UpdatedControls>
                        <telerik:AjaxUpdatedControl ControlID="StatusLabel" />
                    </UpdatedControls>
                </telerik:AjaxSetting>
            </AjaxSettings>
        </telerik:RadAjaxManager>
    <br />
    <br />
        <div id="ScreenOptions" runat="server" style="margin-left: 20px; display: block; width: 500px; height: 320px;">
        <span class="corner_tr"></span><span class="corner_tl"></span><span class="corner_br">
        </span><span class="corner_bl"></span><span class="knob" style="left: 20px; display: none;">
        </span>
        <div class="bd">
            <div class="colmask blogstyle" style="padding: 5px; padding-left: 15px;">
                <div style="margin-top: 5px; margin-left: 20px;">
                    <table style="width: 430px;">
                        <tr>
                            <td>
                                <table style="width: 430px;">
                                <tr>
                                    <td style="text-align: right; vertical-align: top;">
                                        <div style="float: right;" class="title">
                                        <img src="/images/logos/dialog_logo.png" alt="" border="0" id="Logo" runat="server" /><br />
                                        Temporary Pin Code Authentication</div>
                                    </td>
                                </tr>
                                <tr>
                                    <td valign="top">
                                       <telerik:radcodeblock id="RadCodeBlock3" runat="server">
                                                <div class="title">
                                                    <asp:Image runat="server" ID="TitleImage" ImageAlign="Baseline" />&nbsp;&nbsp;<asp:Label runat="server" ID="TitleLabel" /></div>
                                            </telerik:radcodeblock>
                                        <div class="horizontal_dotted_line" style="width: 400px;"></div>
                                        <div style="text-align: left; padding-top: 5px; padding-left: 0px;">
                                            <asp:Label runat="server" ID="LoginLabel" 
                                                Visible="True" Text="" Height="15px"></asp:Label>
                                            <br />
                                            <br /><br />
                                            <table cellpadding="0" cellspacing="0" style="padding-left: 20px;">
                                            <tr>
                                                <td style="width: 75px; height: 27px;"><strong>Pin Code</strong></td>
                                                <td><asp:TextBox runat="server" ID="PinCode" Width="220px" 
                                                        TextMode="Password" AutoCompleteType="Disabled" autocomplete="off" 
                                                        onkeydown="if (event.keyCode == 13) { clickLogonButton(); return false; }"></asp:TextBox>&nbsp;&nbsp; 
                                                <asp:LinkButton ID="LogonButton" runat="server" CssClass="stLink2" 
                                                        Text="Logon" style="margin-top: 0px;"></asp:LinkButton></td>
                                            </tr>
                                            </table>
                                            <br />
                                        </div>
                                    </td>
                                </tr>
                                <tr>
                                    <td valign="top" style="text-align: center; padding-top: 15px;">
                                        <asp:Label ID="StatusLabel" runat="server" Visible="True" Text="">Status: Awaiting Login</asp:Label>
                                    </td>
                                </tr>
                                </table>
                        </td>
                    </tr>
                    </table>
                </div>
            </div>
        </div>
    </div>
    </form>
</body>
</html>
