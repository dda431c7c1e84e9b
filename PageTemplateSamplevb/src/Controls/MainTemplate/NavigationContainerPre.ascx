<%@ Control Language="vb" AutoEventWireup="false" Codebehind="NavigationContainerPre.ascx.vb" Inherits="PageTemplateSample_vb.Controls.MainTemplate.NavigationContainerPre" %>
<div id="navigation">
