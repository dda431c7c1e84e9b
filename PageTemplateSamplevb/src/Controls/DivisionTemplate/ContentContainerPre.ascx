<%@ Control Language="vb" AutoEventWireup="false" Codebehind="ContentContainerPre.ascx.vb" Inherits="PageTemplateSample_vb.Controls.DivisionTemplate.ContentContainerPre" %>
<div id="divisionContent">
<div id="divisionNavigation">
<asp:Label id="lblDivNavTitle" runat="server">Products</asp:Label><br>
<asp:HyperLink id="lnkProduct1" runat="server" NavigateUrl="~/Default.aspx">Product 1</asp:HyperLink>
<asp:Literal id="cLineBreak1" runat="server"><br></asp:Literal>
<asp:HyperLink id="lnkProduct2" runat="server" NavigateUrl="~/Default.aspx">Product 2</asp:HyperLink>
<asp:Literal id="cLineBreak2" runat="server"><br></asp:Literal>
<asp:HyperLink id="lnkProduct3" runat="server" NavigateUrl="~/Default.aspx">Product 3</asp:HyperLink>
</div>
