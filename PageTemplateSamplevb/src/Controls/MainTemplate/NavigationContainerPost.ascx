<%@ Control Language="vb" AutoEventWireup="false" Codebehind="NavigationContainerPost.ascx.vb" Inherits="PageTemplateSample_vb.Controls.MainTemplate.NavigationContainerPost" %>
</div>
