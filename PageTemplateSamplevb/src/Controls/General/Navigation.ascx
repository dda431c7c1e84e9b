<%@ Control Language="vb" AutoEventWireup="false" Codebehind="Navigation.ascx.vb" Inherits="PageTemplateSample_vb.Controls.General.Navigation" %>
<asp:HyperLink id="lnkAboutUs" runat="server" NavigateUrl="~/Default.aspx">About Us</asp:HyperLink>
<asp:Literal id="cLineBreak1" runat="server"><br></asp:Literal>
<asp:HyperLink id="lnkProductsServices" runat="server" NavigateUrl="~/Templates/Division.aspx">Products &amp; Services</asp:HyperLink>
<asp:Literal id="cLineBreak2" runat="server"><br></asp:Literal>
<asp:HyperLink id="lnkOurPortfolio" runat="server" NavigateUrl="~/Templates/Root.aspx">Our Portfolio</asp:HyperLink>
<asp:Literal id="cLineBreak3" runat="server"><br></asp:Literal>
<asp:HyperLink id="lnkContactUs" runat="server" NavigateUrl="~/Default.aspx">Contact Us</asp:HyperLink>
