Partial Class interfases_jalvenia_maestros
    Inherits FormularioASPX

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Loads only on the first request. The update handlers call s_cargarInfo again themselves
        ' after a successful update.
        If Not Me.IsPostBack Then
            s_cargarInfo()
        End If
    End Sub

    ''' <summary>
    ''' Reads the stored dates for clients, equipment and spare parts from the general parameters of
    ''' the current company's gen_config. For each non-empty date, its first eight characters go
    ''' into the matching "0" label. They are also the parameter of that entity's count template,
    ''' and the count is shown. An empty date leaves both labels for that entity unchanged.
    ''' Non-empty stored values must be at least eight characters long, because Substring(0, 8)
    ''' throws otherwise.
    ''' </summary>
    Sub s_cargarInfo()
        Me.lbl_fechaClientes.Text = samm_logica.Aplicacion.f_str_parametroGeneral("fechaclientes", "interfaz", web.f_str_empresaActual("gen_config"))
        Me.lbl_fechaEquipos.Text = samm_logica.Aplicacion.f_str_parametroGeneral("fechaequipos", "interfaz", web.f_str_empresaActual("gen_config"))
        Me.lbl_fechaRepuestos.Text = samm_logica.Aplicacion.f_str_parametroGeneral("fecharepuestos", "interfaz", web.f_str_empresaActual("gen_config"))
        If Me.lbl_fechaClientes.Text <> "" Then
            Me.lbl_fechaClientes0.Text = Me.lbl_fechaClientes.Text.Substring(0, 8)
            Me.lbl_numClientes.Text = (New interfaces.QUAVAVAN.interfaces.UNO.jalvenia).f_int_numeroRegistros(web.f_str_textoArchivo("plantillas/asw/numeroclientes.txt"), New String() {Me.lbl_fechaClientes0.Text})
        End If
        If Me.lbl_fechaEquipos.Text <> "" Then
            Me.lbl_fechaEquipos0.Text = Me.lbl_fechaEquipos.Text.Substring(0, 8)
            Me.lbl_numEquipos.Text = (New interfaces.QUAVAVAN.interfaces.UNO.jalvenia).f_int_numeroRegistros(web.f_str_textoArchivo("plantillas/asw/numeroequipos.txt"), New String() {Me.lbl_fechaEquipos0.Text})
        End If
        If Me.lbl_fechaRepuestos.Text <> "" Then
            Me.lbl_fechaRepuestos0.Text = Me.lbl_fechaRepuestos.Text.Substring(0, 8)
            Me.lbl_numRepuestos.Text = (New interfaces.QUAVAVAN.interfaces.UNO.jalvenia).f_int_numeroRegistros(web.f_str_textoArchivo("plantillas/asw/numerorepuestos.txt"), New String() {Me.lbl_fechaRepuestos0.Text})
        End If
    End Sub

    Protected Sub imbActualizarClientes_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles imbActualizarClientes.Click
        ' Brings in clients with the traerclientes template. The parameters are the trimmed date
        ' from lbl_fechaClientes0 and an empty string, so the date comes from whatever
        ' s_cargarInfo last put in that label. On success the message is set and the labels are
        ' reloaded to show the new date and count. On failure the page is left unchanged.
        If (New interfaces.QUAVAVAN.interfaces.UNO.jalvenia).f_bln_traerClientes(web.f_str_textoArchivo("plantillas/asw/traerclientes.txt"), New String() {Me.lbl_fechaClientes0.Text, ""}, web.f_str_empresaActual(), web.f_str_empresaActual("ter_tercero"), web.f_str_empresaActual("gen_config"), web.f_str_licencia(True)) Then
            Me.lbl_mensaje.Text = "Actualización satisfactoria"
            s_cargarInfo()
        End If
    End Sub

    Protected Sub imbActualizarEquipos_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles imbActualizarEquipos.Click
        ' The equipment update is given both the equipment template and the clients template. It
        ' also receives table names from the current company for third parties, configuration,
        ' catalog and equipment.
        If (New interfaces.QUAVAVAN.interfaces.UNO.jalvenia).f_bln_traerEquipos(web.f_str_textoArchivo("plantillas/asw/traerequipos.txt"), web.f_str_textoArchivo("plantillas/asw/traerclientes.txt"), New String() {Me.lbl_fechaEquipos0.Text}, web.f_str_empresaActual("ter_tercero"), web.f_str_empresaActual(), web.f_str_empresaActual("gen_config"), web.f_str_empresaActual("cat_catalogo"), web.f_str_empresaActual("equ_equipo"), web.f_str_licencia(True)) Then
            Me.lbl_mensaje.Text = "Actualización satisfactoria"
            s_cargarInfo()
        End If
    End Sub

    Protected Sub imbActualizarRepuestos_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles imbActualizarRepuestos.Click
        ' Works the same way as the clients update, with the spare-parts date and the catalog
        ' table.
        If (New interfaces.QUAVAVAN.interfaces.UNO.jalvenia).f_bln_traerRepuestos(web.f_str_textoArchivo("plantillas/asw/traerrepuestos.txt"), New String() {Me.lbl_fechaRepuestos0.Text, ""}, web.f_str_empresaActual(), web.f_str_empresaActual("cat_catalogo"), web.f_str_empresaActual("gen_config"), web.f_str_licencia(True)) Then
            Me.lbl_mensaje.Text = "Actualización satisfactoria"
            s_cargarInfo()
        End If
    End Sub
End Class
