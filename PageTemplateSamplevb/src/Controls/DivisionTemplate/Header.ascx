<%@ Control Language="vb" AutoEventWireup="false" Codebehind="Header.ascx.vb" Inherits="PageTemplateSample_vb.Controls.DivisionTemplate.Header" %>
<h1>Division</h1>
