<%@ Control Language="vb" AutoEventWireup="false" Codebehind="ContentContainerPost.ascx.vb" Inherits="PageTemplateSample_vb.Controls.DivisionTemplate.ContentContainerPost" %>
<asp:Label id="lblProductReviews" runat="server">Product Reviews</asp:Label>
</div>
