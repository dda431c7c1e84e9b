<%@ Control Language="vb" AutoEventWireup="false" Codebehind="ContentContainerPre.ascx.vb" Inherits="PageTemplateSample_vb.Controls.MainTemplate.ContentContainerPre" %>
<div id="content">
