<%@ Control Language="vb" AutoEventWireup="false" Codebehind="ParentNavigationContainerPost.ascx.vb" Inherits="PageTemplateSample_vb.Controls.DivisionTemplate.ParentNavigationContainerPost" %>
</div>
