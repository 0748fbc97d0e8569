<%@ Page AutoEventWireup="false" Inherits="Sample1.WebForm1" %>
<html>
<body>
<form id="Form1" runat="server">
<asp:Label id="Label1" runat="server">Password</asp:Label> <asp:TextBox id="TextBox1" runat="server" /><br />
<asp:Label id="Label2" runat="server">Data</asp:Label> <asp:TextBox id="TextBox2" runat="server" /><br />
<asp:Label id="Label3" runat="server">Encrypted data</asp:Label> <asp:TextBox id="TextBox3" runat="server" /><br />
<asp:Button id="Button1" runat="server" Text="Encrypt" />
<asp:Button id="Button2" runat="server" Text="Decrypt" />
</form>
</body>
</html>
