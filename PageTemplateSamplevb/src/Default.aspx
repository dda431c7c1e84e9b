<%@ Page Language="vb" AutoEventWireup="false" Codebehind="Default.aspx.vb" Inherits="PageTemplateSample_vb._Default" %>
<asp:Label id="lblContentTitle" runat="server">Welcome to the page template sample</asp:Label>
