''' <summary>La página de la que heredan todos los formularios del sistema.</summary>
Public Class FormularioASPX
    Inherits System.Web.UI.Page
End Class
