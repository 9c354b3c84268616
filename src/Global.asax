<%@ Application Codebehind="Global.asax.vb" Inherits="vbUserSnippet.Global" %>
