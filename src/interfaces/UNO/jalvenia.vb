Namespace interfaces.QUAVAVAN.interfaces.UNO
    ''' <summary>La interfaz con el ERP: lee sus datos con plantillas SQL y lleva sus maestros a las tablas del sistema.
    ''' Las columnas de una plantilla que trae maestros llevan los nombres de las columnas del sistema, la llave primero.</summary>
    Public Class jalvenia
        Private ReadOnly _oERP As New ODBCConexion(ConfigurationManager.AppSettings("conexionERP"))
        Private ReadOnly _oSamm As New ODBCConexion(ConfigurationManager.AppSettings("conexionSamm"))

        ''' <summary>Las filas de la plantilla en el ERP; los valores van como parámetros (?) en su orden.</summary>
        Public Function f_dtt_datos(ByVal p_str_plantilla As String, ByVal p_str_valores() As String) As DataTable
            Return _oERP.f_dtt_select(p_str_plantilla, p_str_valores)
        End Function

        Public Function f_int_numeroRegistros(ByVal p_str_plantilla As String, ByVal p_str_valores() As String) As Integer
            Return CInt(f_dtt_datos(p_str_plantilla, p_str_valores).Rows(0)(0))
        End Function

        Public Function f_bln_traerClientes(ByVal p_str_plantilla As String, ByVal p_str_valores() As String, ByVal p_str_empresa As String, ByVal p_str_tablaTerceros As String, ByVal p_str_tablaConfig As String, ByVal p_str_licencia As String) As Boolean
            Return f_bln_traer(p_str_plantilla, p_str_valores, p_str_tablaTerceros, p_str_tablaConfig, "fechaclientes")
        End Function

        ''' <summary>Trae los equipos, con los clientes que los tienen; cada equipo queda también en el catálogo.</summary>
        Public Function f_bln_traerEquipos(ByVal p_str_plantillaEquipos As String, ByVal p_str_plantillaClientes As String, ByVal p_str_valores() As String, ByVal p_str_tablaTerceros As String, ByVal p_str_empresa As String, ByVal p_str_tablaConfig As String, ByVal p_str_tablaCatalogo As String, ByVal p_str_tablaEquipos As String, ByVal p_str_licencia As String) As Boolean
            Dim str_momento As String = Now.ToString("yyyyMMddHHmmss")
            Dim dtt_equipos As DataTable = f_dtt_datos(p_str_plantillaEquipos, p_str_valores)
            For Each dtr_cliente As DataRow In dtt_equipos.DefaultView.ToTable(True, "tercero").Rows
                s_guardar(f_dtt_datos(p_str_plantillaClientes, New String() {"19000101", dtr_cliente(0).ToString}), p_str_tablaTerceros)
            Next
            s_guardar(dtt_equipos.DefaultView.ToTable(False, "codigo", "descripcion"), p_str_tablaCatalogo)
            s_guardar(dtt_equipos, p_str_tablaEquipos)
            s_guardarMomento(p_str_tablaConfig, "fechaequipos", str_momento)
            Return True
        End Function

        Public Function f_bln_traerRepuestos(ByVal p_str_plantilla As String, ByVal p_str_valores() As String, ByVal p_str_empresa As String, ByVal p_str_tablaCatalogo As String, ByVal p_str_tablaConfig As String, ByVal p_str_licencia As String) As Boolean
            Return f_bln_traer(p_str_plantilla, p_str_valores, p_str_tablaCatalogo, p_str_tablaConfig, "fecharepuestos")
        End Function

        ''' <summary>Lleva las filas de la plantilla a la tabla y anota en la configuración el momento en que empezó.</summary>
        Private Function f_bln_traer(ByVal p_str_plantilla As String, ByVal p_str_valores() As String, ByVal p_str_tabla As String, ByVal p_str_tablaConfig As String, ByVal p_str_parametro As String) As Boolean
            Dim str_momento As String = Now.ToString("yyyyMMddHHmmss")
            s_guardar(f_dtt_datos(p_str_plantilla, p_str_valores), p_str_tabla)
            s_guardarMomento(p_str_tablaConfig, p_str_parametro, str_momento)
            Return True
        End Function

        ''' <summary>Cada fila del ERP reemplaza en la tabla del sistema a la que tiene su llave (la primera columna).</summary>
        Private Sub s_guardar(ByVal p_dtt_datos As DataTable, ByVal p_str_tabla As String)
            Dim str_columnas() As String = (From dtc As DataColumn In p_dtt_datos.Columns Select dtc.ColumnName).ToArray
            Dim str_insertar As String = "INSERT INTO " & p_str_tabla & " (" & String.Join(", ", str_columnas) & ") VALUES (" & String.Join(", ", Enumerable.Repeat("?", str_columnas.Length)) & ")"
            For Each dtr_fila As DataRow In p_dtt_datos.Rows
                _oSamm.f_dtt_select("DELETE FROM " & p_str_tabla & " WHERE " & str_columnas(0) & " = ?", dtr_fila(0))
                _oSamm.f_dtt_select(str_insertar, dtr_fila.ItemArray)
            Next
        End Sub

        ''' <summary>Anota en la configuración el momento de la última actualización (yyyyMMddHHmmss).</summary>
        Private Sub s_guardarMomento(ByVal p_str_tablaConfig As String, ByVal p_str_parametro As String, ByVal p_str_momento As String)
            _oSamm.f_dtt_select("UPDATE " & p_str_tablaConfig & " SET valor = ? WHERE parametro = ? AND grupo = 'interfaz'", p_str_momento, p_str_parametro)
        End Sub
    End Class
End Namespace
