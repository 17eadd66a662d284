<%@ Page Language="C#" AutoEventWireup="false" Inherits="samm_web.interfases_jalvenia_maestros" %>
<%@ Register TagPrefix="cc" Namespace="controles" Assembly="sammweb" %>
<html>
<head runat="server"><title>Maestros del ERP</title></head>
<body>
<form runat="server">
    <h2><asp:Label ID="lbl_titulo" runat="server" Text="Maestros del ERP" /></h2>
    <table>
        <tr><th></th><th>Registros en el ERP</th><th>desde</th><th></th><th>Última actualización</th></tr>
        <tr><td>Clientes</td><td><asp:Label ID="lbl_numClientes" runat="server" /></td><td><asp:Label ID="lbl_fechaClientes0" runat="server" /></td>
            <td><cc:BotonImagen ID="imbActualizarClientes" runat="server" AlternateText="Traer clientes" /></td><td><asp:Label ID="lbl_fechaClientes" runat="server" /></td></tr>
        <tr><td>Equipos</td><td><asp:Label ID="lbl_numEquipos" runat="server" /></td><td><asp:Label ID="lbl_fechaEquipos0" runat="server" /></td>
            <td><cc:BotonImagen ID="imbActualizarEquipos" runat="server" AlternateText="Traer equipos" /></td><td><asp:Label ID="lbl_fechaEquipos" runat="server" /></td></tr>
        <tr><td>Repuestos</td><td><asp:Label ID="lbl_numRepuestos" runat="server" /></td><td><asp:Label ID="lbl_fechaRepuestos0" runat="server" /></td>
            <td><cc:BotonImagen ID="imbActualizarRepuestos" runat="server" AlternateText="Traer repuestos" /></td><td><asp:Label ID="lbl_fechaRepuestos" runat="server" /></td></tr>
    </table>
    <asp:Label ID="lbl_mensaje" runat="server" />
</form>
</body>
</html>
