<%@ Control Language="vb" AutoEventWireup="false" Codebehind="PagePost.ascx.vb" Inherits="PageTemplateSample_vb.Controls.DivisionTemplate.PagePost" %>
</body>
</html>
