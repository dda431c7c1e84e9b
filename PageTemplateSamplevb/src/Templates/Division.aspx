<%@ Page Language="vb" AutoEventWireup="false" Codebehind="Division.aspx.vb" Inherits="PageTemplateSample_vb.Templates.WebForm2" %>
<p>A page in the division template, matched by an Expression in Page.config.</p>
