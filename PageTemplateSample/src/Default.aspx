<%@ Page Language="c#" AutoEventWireup="false" Codebehind="Default.aspx.cs" Inherits="PageTemplateSample._Default" %>
<asp:Label id="lblContentTitle" runat="server">Welcome to the page template sample</asp:Label>
