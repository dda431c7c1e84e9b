<%@ Control Language="vb" AutoEventWireup="false" Codebehind="ParentNavigationContainerPre.ascx.vb" Inherits="PageTemplateSample_vb.Controls.DivisionTemplate.ParentNavigationContainerPre" %>
<div id="parentNavigation">
