<%@ Control Language="vb" AutoEventWireup="false" Codebehind="Spin.ascx.vb" Inherits="vbUserSnippet.Spin" %>
<DIV id="pnlGrid" runat="server">
	<asp:Button id="butUp" runat="server" Text="Up"></asp:Button>
	<asp:Button id="butDown" runat="server" Text="Down"></asp:Button>
</DIV>
