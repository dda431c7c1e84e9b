<%@ Control Language="vb" AutoEventWireup="false" Codebehind="PagePre.ascx.vb" Inherits="PageTemplateSample_vb.Controls.DivisionTemplate.PagePre" %>
<html>
<head><title>Page Template Sample - Division</title></head>
<body>
