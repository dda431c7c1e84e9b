<%@ Control Language="vb" AutoEventWireup="false" Codebehind="Footer.ascx.vb" Inherits="PageTemplateSample_vb.Controls.DivisionTemplate.Footer" %>
<div id="footer">Division</div>
