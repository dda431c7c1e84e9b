<%@ Page Language="vb" AutoEventWireup="false" Codebehind="Root.aspx.vb" Inherits="PageTemplateSample_vb.Templates.WebForm1" %>
<p>A page in the main template, the default for pages that Page.config does not list.</p>
