<%@ Control Language="vb" AutoEventWireup="false" Codebehind="Header.ascx.vb" Inherits="PageTemplateSample_vb.Controls.MainTemplate.Header" %>
<html>
<head><title>Page Template Sample</title></head>
<body>
<h1>Page Template Sample</h1>
