Namespace samm_logica
    Public Class Aplicacion
        ''' <summary>El valor de un parámetro general de la tabla de configuración dada, o "" si no lo hay.</summary>
        Public Shared Function f_str_parametroGeneral(ByVal p_str_parametro As String, ByVal p_str_grupo As String, ByVal p_str_tabla As String) As String
            Dim dtt_valor As DataTable = New interfaces.QUAVAVAN.interfaces.ODBCConexion(ConfigurationManager.AppSettings("conexionSamm")).f_dtt_select("SELECT valor FROM " & p_str_tabla & " WHERE parametro = ? AND grupo = ?", p_str_parametro, p_str_grupo)
            Return If(dtt_valor.Rows.Count = 0, "", dtt_valor.Rows(0)(0).ToString)
        End Function
    End Class
End Namespace
