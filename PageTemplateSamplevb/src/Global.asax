<%@ Application Language="vb" Codebehind="Global.asax.vb" Inherits="PageTemplateSample_vb.Global" %>
