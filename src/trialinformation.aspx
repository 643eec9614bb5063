<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="trialinformation.aspx.vb" Inherits="help_trialinformation" ViewStateEncryptionMode="Always" %>

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <link rel="stylesheet" href="~/App_Themes/stylesheet-8000.css" type="text/css" />
<script type="text/javascript" src="/App_JScript/jquery-1.9.1.min.js"></script>
<script type="text/javascript" src="/App_JScript/cs_library-8136.min.js"></script>
    <title></title>
    <asp:Literal ID="litHead" runat="server"></asp:Literal>
</head>
<body>
<telerik:RadCodeBlock ID="RadCodeBlock1" runat="server">
      <script type="text/javascript">

      </script>
    </telerik:RadCodeBlock>
    <form id="form1" runat="server">
    <telerik:RadScriptManager    
        ID="RadScriptManager1"    
        runat="server"    
        AsyncPostBackTimeout="3600">    
    </telerik:RadScriptManager>
    
        <div id="outerPageContainer" class="outerPageContainer" style="overflow: auto !important;">
            <telerik:RadAjaxPanel ID="MainPanel" runat="server" Width="100%" Height="100%" CssClass="mainPanel">
                <div id="innerPageContainer" class="innerPageContainer">
                    <div id="paddingContainer" class="paddingContainer">
                        <div class="title">
                            <asp:Image ID="Image2" ImageUrl="~/images/black-licensing-16.png" runat="server" ImageAlign="Baseline" />
                            &nbsp;&nbsp;Why your Passwordstate Trial has expired
&nbsp;&nbsp;
                        </div>
                    </div> <!-- paddingContainer -->
                    <asp:LinkButton ID="SendEmailButton" runat="server" CssClass="stLink2" Text="Request Extension" OnClientClick="location.href=ExtendPasswordstateTrial(); return false;"></asp:LinkButton>
                    <asp:LinkButton ID="Button2" runat="server" CssClass="stLink2" Text="Close" OnClientClick="CloseWnd();return false;" style="margin-right: 36px;"></asp:LinkButton>
                </div> 

            </telerik:RadAjaxPanel>
        </div>
    </form>
</body>
</html>
