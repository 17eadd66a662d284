<%@ Page Language="C#" AutoEventWireup="false" Inherits="samm_web.interces_jalvenia_prueba" %>
<html>
<head runat="server"><title>Prueba ODBC</title></head>
<body>
<form runat="server">
    Conexión ODBC: <asp:TextBox ID="TextBox1" runat="server" Width="600" /><br />
    Comando: <asp:TextBox ID="txtComando" runat="server" TextMode="MultiLine" Width="600" />
    <asp:DropDownList ID="drpTipoComando" runat="server"><asp:ListItem>Select</asp:ListItem></asp:DropDownList>
    <asp:Button ID="btnAceptar" runat="server" Text="Aceptar" /><br />
    <asp:Label ID="lblMensaje" runat="server" ForeColor="Red" />
    <asp:GridView ID="GridView1" runat="server" />
</form>
</body>
</html>
