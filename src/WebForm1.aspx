<%@ Register TagPrefix="uc1" TagName="Spin" Src="Spin.ascx" %>
<%@ Page Language="vb" AutoEventWireup="false" Codebehind="WebForm1.aspx.vb" Inherits="vbUserSnippet.WebForm1"%>
<!DOCTYPE HTML PUBLIC "-//W3C//DTD HTML 4.0 Transitional//EN">
<HTML>
	<HEAD>
		<title>WebForm1</title>
	</HEAD>
	<body MS_POSITIONING="GridLayout">
		<form id="Form1" method="post" runat="server">
			<asp:TextBox id="TextBox1" style="POSITION: absolute; LEFT: 8px; TOP: 8px" runat="server"></asp:TextBox>
			<uc1:Spin id="Spin1" style="POSITION: absolute; LEFT: 8px; TOP: 48px" runat="server"></uc1:Spin>
		</form>
	</body>
</HTML>
