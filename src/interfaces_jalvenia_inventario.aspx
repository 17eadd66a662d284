<%@ Page Language="C#" AutoEventWireup="false" EnableEventValidation="false" Inherits="samm_web.interfaces_jalvenia_inventario" %>
<%@ Register TagPrefix="cc" Namespace="controles" Assembly="sammweb" %>
<html>
<head runat="server"><title></title></head>
<body>
<form runat="server">
    <h2><asp:Label ID="lbl_titulo" runat="server" /></h2>
    <asp:TextBox ID="txt_buscar" runat="server" />
    <cc:BotonImagen ID="btiBuscar" runat="server" AlternateText="Buscar" />
    <asp:GridView ID="gri_datos" runat="server" />
    <asp:GridView ID="gri_detalle" runat="server" />
</form>
</body>
</html>
