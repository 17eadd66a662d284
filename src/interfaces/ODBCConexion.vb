Namespace interfaces.QUAVAVAN.interfaces
    ''' <summary>Una conexión ODBC, dada su cadena de conexión.</summary>
    Public Class ODBCConexion
        Private ReadOnly _str_conexion As String

        Public Sub New(ByVal p_str_conexion As String)
            _str_conexion = p_str_conexion
        End Sub

        ''' <summary>Ejecuta la sentencia, con los valores como parámetros ODBC (?) en su orden, y devuelve sus filas.</summary>
        Public Function f_dtt_select(ByVal p_str_sql As String, ByVal ParamArray p_obj_valores() As Object) As DataTable
            Dim ada_datos As New OdbcDataAdapter(p_str_sql, _str_conexion)
            For Each obj_valor As Object In p_obj_valores
                ada_datos.SelectCommand.Parameters.AddWithValue("?", obj_valor)
            Next
            Dim dtt_datos As New DataTable
            ada_datos.Fill(dtt_datos)
            Return dtt_datos
        End Function
    End Class
End Namespace
