<%@ Control Language="vb" AutoEventWireup="false" Codebehind="ContentContainerPost.ascx.vb" Inherits="PageTemplateSample_vb.Controls.MainTemplate.ContentContainerPost" %>
</div>
