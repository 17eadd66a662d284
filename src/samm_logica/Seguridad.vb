Namespace samm_logica
    Public Enum enu_tipoConsulta
        texto
    End Enum

    Public Class Seguridad
        ''' <summary>El valor listo para ir como parámetro de una consulta. Con p_bln_comodines es un patrón de LIKE:
        ''' sus \ % _ quedan literales y sus palabras se buscan en orden, con % entre ellas y alrededor.</summary>
        Public Shared Function f_str_AsegurarSQL(ByVal p_str_valor As String, ByVal p_bln_comodines As Boolean, ByVal p_enu_tipo As enu_tipoConsulta) As String
            If Not p_bln_comodines Then Return p_str_valor
            Return "%" & p_str_valor.Replace("\", "\\").Replace("%", "\%").Replace("_", "\_").Replace(" ", "%") & "%"
        End Function
    End Class
End Namespace
