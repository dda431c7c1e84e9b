<%@ Control Language="vb" AutoEventWireup="false" Codebehind="Footer.ascx.vb" Inherits="PageTemplateSample_vb.Controls.MainTemplate.Footer" %>
<div id="footer">Page Template Sample</div>
</body>
</html>
