<%@ Control Language="c#" AutoEventWireup="false" Codebehind="Navigation.ascx.cs" Inherits="PageTemplateSample.Controls.General.Navigation" %>
<asp:HyperLink id="lnkAboutUs" runat="server" NavigateUrl="~/Default.aspx">About Us</asp:HyperLink>
<asp:Literal id="cLineBreak1" runat="server"></asp:Literal>
<asp:HyperLink id="lnkProductsServices" runat="server" NavigateUrl="~/Default.aspx">Products &amp; Services</asp:HyperLink>
<asp:Literal id="cLineBreak2" runat="server"></asp:Literal>
<asp:HyperLink id="lnkOurPortfolio" runat="server" NavigateUrl="~/Default.aspx">Our Portfolio</asp:HyperLink>
<asp:Literal id="cLineBreak3" runat="server"></asp:Literal>
<asp:HyperLink id="lnkContactUs" runat="server" NavigateUrl="~/Default.aspx">Contact Us</asp:HyperLink>
