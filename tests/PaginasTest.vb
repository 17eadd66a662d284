''' <summary>Drives the pages over HTTP on the running stack (start.sh), as a browser does, and checks the system's database.</summary>
Public Class PaginasTest
    Private Const URL As String = "http://127.0.0.1:8090/"
    Private Const ERP As String = "Driver={PostgreSQL Unicode};Server=127.0.0.1;Port=5432;Database=erp;Uid=samm;Pwd=samm"
    ''' <summary>
    ''' Only the Database=erp part matches "=erp", so the same server and login reach the system's
    ''' samm database, where the tests read and set the tables directly.
    ''' </summary>
    Private Shared ReadOnly _oSamm As New samm_web.interfaces.QUAVAVAN.interfaces.ODBCConexion(ERP.Replace("=erp", "=samm"))

    Private Shared Function f_str_get(ByVal p_str_pagina As String) As String
        ' The page is decoded as UTF-8 so accented text such as "Actualización" can be matched.
        Return New WebClient With {.Encoding = Text.Encoding.UTF8}.DownloadString(URL & p_str_pagina)
    End Function

    ''' <summary>Posts the page back with its hidden fields and the given name, value pairs.</summary>
    Private Shared Function f_str_post(ByVal p_str_pagina As String, ByVal p_str_html As String, ByVal ParamArray p_str_campos() As String) As String
        Dim nvc_campos As New Specialized.NameValueCollection
        ' Each hidden input rendered as type, name, id, value (view state, event validation, event
        ' target) is posted back so the page runs as a postback of that form. Values are
        ' HTML-decoded so they go back as the page first had them.
        For Each mat As Match In Regex.Matches(p_str_html, "type=""hidden"" name=""(\w+)"" id=""\w+"" value=""([^""]*)""")
            nvc_campos(mat.Groups(1).Value) = WebUtility.HtmlDecode(mat.Groups(2).Value)
        Next
        ' The extra fields alternate name, value, and are set after the hidden ones so they can
        ' override them, such as __EVENTTARGET.
        For i As Integer = 0 To p_str_campos.Length - 1 Step 2
            nvc_campos(p_str_campos(i)) = p_str_campos(i + 1)
        Next
        Return Text.Encoding.UTF8.GetString(New WebClient().UploadValues(URL & p_str_pagina, nvc_campos))
    End Function

    Private Shared Function f_str_codigos(ByVal p_str_tabla As String) As String
        ' The codes are sorted and comma-joined, so two rows give "C002,C003" and an empty table
        ' gives "".
        Return String.Join(",", From dtr As DataRow In _oSamm.f_dtt_select("SELECT codigo FROM " & p_str_tabla & " ORDER BY codigo").Rows Select dtr(0))
    End Function

    <Fact>
    Public Sub Prueba_LaConsultaSaleEnLaGrilla()
        ' A submit button counts as pressed when its name and caption are posted. The connection
        ' string goes in TextBox1, so the page's query runs against the ERP database.
        Dim str_html As String = f_str_post("interces_jalvenia_prueba.aspx", f_str_get("interces_jalvenia_prueba.aspx"), "TextBox1", ERP, "txtComando", "SELECT codigo, nombre FROM clientes ORDER BY codigo", "btnAceptar", "Aceptar")
        Assert.Contains("<td>C001</td><td>TRANSPORTES ANDINOS</td>", str_html)
        Assert.Contains("<td>C003</td><td>AGRICOLA LA PAZ</td>", str_html)
    End Sub

    <Fact>
    Public Sub Prueba_UnComandoMaloMuestraElMensaje()
        Dim str_html As String = f_str_post("interces_jalvenia_prueba.aspx", f_str_get("interces_jalvenia_prueba.aspx"), "TextBox1", ERP, "txtComando", "SELECT * FROM no_existe", "btnAceptar", "Aceptar")
        ' The error text, which names the missing table, must appear in the message label, and no
        ' grid row may be drawn.
        Assert.Matches("<span id=""lblMensaje""[^>]*>[^<]*no_existe", str_html)
        Assert.DoesNotContain("<td>", str_html)
    End Sub

    <Fact>
    Public Sub Inventario_BuscaPorPalabrasYMuestraLasExistenciasDeLaFila()
        Const PAGINA As String = "interfaces_jalvenia_inventario.aspx"
        ' An image button counts as clicked when its name.x and name.y coordinates are posted.
        ' Both words must match, so R001 and R002 are listed but not R003 or R004. No warehouse
        ' row shows before a row is chosen.
        Dim str_html As String = f_str_post(PAGINA, f_str_get(PAGINA), "txt_buscar", "filtro aceite", "btiBuscar.x", "1", "btiBuscar.y", "1")
        Assert.Contains("<td>R001</td>", str_html)
        Assert.Contains("<td>R002</td>", str_html)
        Assert.DoesNotContain("<td>R003</td>", str_html)
        Assert.DoesNotContain("<td>R004</td>", str_html)
        Assert.DoesNotContain("<td>PRINCIPAL</td>", str_html)
        ' Posting the previous response keeps its view state. The GridView command Select$0
        ' chooses the first listed row, R001, whose stock by warehouse must then show.
        str_html = f_str_post(PAGINA, str_html, "__EVENTTARGET", "gri_datos", "__EVENTARGUMENT", "Select$0")
        Assert.Contains("<td>PRINCIPAL</td><td>12</td>", str_html)
        Assert.Contains("<td>NORTE</td><td>3</td>", str_html)
        ' a % typed in the box is a character to find, not a wildcard
        str_html = f_str_post(PAGINA, f_str_get(PAGINA), "txt_buscar", "%", "btiBuscar.x", "1", "btiBuscar.y", "1")
        Assert.Contains("<td>R004</td>", str_html)
        Assert.DoesNotContain("<td>R001</td>", str_html)
    End Sub

    <Fact>
    Public Sub Inventario_UnaBusquedaVaciaNoListaNada()
        Const PAGINA As String = "interfaces_jalvenia_inventario.aspx"
        ' An empty search box must list no rows at all.
        Assert.DoesNotContain("<td>", f_str_post(PAGINA, f_str_get(PAGINA), "txt_buscar", "", "btiBuscar.x", "1", "btiBuscar.y", "1"))
    End Sub

    <Fact>
    Public Sub Maestros_MuestraLasFechasYLosRegistrosDelERPDesdeEllas()
        ' This UPDATE has no WHERE, so every parameter is set to 20250101000000. Only
        ' fechaclientes is then moved to 20250601120000.
        _oSamm.f_dtt_select("UPDATE gen_config_01 SET valor = '20250101000000'")
        _oSamm.f_dtt_select("UPDATE gen_config_01 SET valor = '20250601120000' WHERE parametro = 'fechaclientes'")
        Dim str_html As String = f_str_get("interfases_jalvenia_maestros.aspx")
        Assert.Contains("<span id=""lbl_fechaClientes"">20250601120000</span>", str_html)
        ' The label ending in 0 shows the first eight characters, the date part. The counts are
        ' the ERP records since each of those dates.
        Assert.Contains("<span id=""lbl_fechaClientes0"">20250601</span>", str_html)
        Assert.Contains("<span id=""lbl_numClientes"">1</span>", str_html)
        Assert.Contains("<span id=""lbl_fechaEquipos0"">20250101</span>", str_html)
        Assert.Contains("<span id=""lbl_numEquipos"">2</span>", str_html)
        Assert.Contains("<span id=""lbl_numRepuestos"">3</span>", str_html)
    End Sub

    ''' <summary>Presses the button twice on the same form, loaded with every date at 20250101: both bring the ERP's
    ''' records since that day. Checks the message, the new date shown and the moment kept in gen_config.</summary>
    Private Shared Sub s_importar(ByVal p_str_boton As String, ByVal p_str_parametro As String)
        ' The three target tables are emptied so that the codes checked afterwards come only from
        ' this import.
        _oSamm.f_dtt_select("DELETE FROM ter_tercero_01; DELETE FROM cat_catalogo_01; DELETE FROM equ_equipo_01")
        _oSamm.f_dtt_select("UPDATE gen_config_01 SET valor = '20250101000000'")
        Dim str_html As String = f_str_get("interfases_jalvenia_maestros.aspx")
        Dim str_hoy As String = Now.ToString("yyyyMMdd")
        ' Both presses post the same form, so importing rows that are already present must also
        ' succeed.
        For i As Integer = 1 To 2
            Dim str_respuesta As String = f_str_post("interfases_jalvenia_maestros.aspx", str_html, p_str_boton & ".x", "1", p_str_boton & ".y", "1")
            Assert.Contains("Actualización satisfactoria", str_respuesta)
            Assert.Contains("0"">" & str_hoy & "</span>", str_respuesta)
        Next
        Assert.StartsWith(str_hoy, _oSamm.f_dtt_select("SELECT valor FROM gen_config_01 WHERE parametro = ?", p_str_parametro).Rows(0)(0).ToString)
        ' Exactly one parameter may carry today's moment, so each button updates only its own
        ' date.
        Assert.Equal(1, _oSamm.f_dtt_select("SELECT * FROM gen_config_01 WHERE valor LIKE ?", str_hoy & "%").Rows.Count)
    End Sub

    <Fact>
    Public Sub Maestros_TraeLosClientes()
        s_importar("imbActualizarClientes", "fechaclientes")
        ' Only clients changed since 20250101 arrive, and the equipment table stays untouched.
        Assert.Equal("C002,C003", f_str_codigos("ter_tercero_01"))
        Assert.Equal("", f_str_codigos("equ_equipo_01"))
    End Sub

    <Fact>
    Public Sub Maestros_TraeLosEquiposConSusClientes()
        s_importar("imbActualizarEquipos", "fechaequipos")
        Assert.Equal("E002,E003", f_str_codigos("equ_equipo_01"))
        ' The clients are those that own the imported equipment, fetched through each row's
        ' tercero.
        Assert.Equal("C001,C003", f_str_codigos("ter_tercero_01"))
        ' Each piece of equipment also enters the catalog under its own code.
        Assert.Equal("E002,E003", f_str_codigos("cat_catalogo_01"))
        Assert.Equal("C001", _oSamm.f_dtt_select("SELECT tercero FROM equ_equipo_01 WHERE codigo = 'E002'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Maestros_TraeLosRepuestos()
        s_importar("imbActualizarRepuestos", "fecharepuestos")
        ' The spare parts go to the catalog table.
        Assert.Equal("R002,R003,R004", f_str_codigos("cat_catalogo_01"))
    End Sub
End Class
