''' <summary>Lo que los formularios toman de la aplicación web: sus archivos y su configuración (web.config).</summary>
Public Class web
    ''' <summary>El texto de un archivo de la aplicación, con la ruta relativa a la página.</summary>
    Public Shared Function f_str_textoArchivo(ByVal p_str_ruta As String) As String
        Return IO.File.ReadAllText(System.Web.HttpContext.Current.Server.MapPath(p_str_ruta))
    End Function

    ''' <summary>La empresa actual o, dada una tabla, el nombre de la tabla de esa empresa (tabla_empresa).</summary>
    Public Shared Function f_str_empresaActual(Optional ByVal p_str_tabla As String = "") As String
        Dim str_empresa As String = ConfigurationManager.AppSettings("empresa")
        Return If(p_str_tabla = "", str_empresa, p_str_tabla & "_" & str_empresa)
    End Function

    ''' <summary>La licencia que nombra la configuración.</summary>
    Public Shared Function f_str_licencia(ByVal p_bln_configuracion As Boolean) As String
        Return ConfigurationManager.AppSettings("licencia")
    End Function
End Class
