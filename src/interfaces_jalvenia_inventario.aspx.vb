Partial Class interfaces_jalvenia_inventario
    Inherits FormularioASPX

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.lbl_titulo.Text = "Consulta de inventario UNO"
        Me.Title = Me.lbl_titulo.Text
    End Sub

    ''' <summary>
    ''' Runs the traerrepuestos template with two parameters: the fixed value "19000101" and the
    ''' search text, upper-cased and passed through f_str_AsegurarSQL. It then clears the grid's
    ''' selection and the detail grid, so detail from an earlier search never sits beside new
    ''' results.
    ''' </summary>
    Sub s_cargarInformacion()
        Me.gri_datos.DataSource = (New interfaces.QUAVAVAN.interfaces.UNO.jalvenia).f_dtt_datos(web.f_str_textoArchivo("plantillas/uno/traerrepuestos.txt"), New String() {"19000101", samm_logica.Seguridad.f_str_AsegurarSQL(Me.txt_buscar.Text.ToUpper, True, samm_logica.enu_tipoConsulta.texto)})
        Me.gri_datos.DataBind()
        Me.gri_datos.SelectedIndex = -1
        Me.gri_detalle.DataSource = Nothing
        Me.gri_detalle.DataBind()
    End Sub

    Protected Sub btiBuscar_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles btiBuscar.Click
        ' An empty search box leaves both grids as they are.
        If Me.txt_buscar.Text <> "" Then
            s_cargarInformacion()
        End If
    End Sub

    Protected Sub gri_datos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gri_datos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' A click anywhere on a data row posts back the grid's Select command with that row's
            ' index. This raises SelectedIndexChanging without needing a select button.
            e.Row.Attributes("onclick") = ClientScript.GetPostBackClientHyperlink(Me.gri_datos, "Select$" & e.Row.RowIndex)
        End If
    End Sub

    Protected Sub gri_datos_SelectedIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSelectEventArgs) Handles gri_datos.SelectedIndexChanging
        ' The text of the row's first cell is the reference used to look up that row's inventory
        ' detail.
        Dim str_referencia As String = Me.gri_datos.Rows(e.NewSelectedIndex).Cells(0).Text

        s_cargarDetalle(str_referencia)
        ' The selection is set by hand after the detail has loaded.
        Me.gri_datos.SelectedIndex = e.NewSelectedIndex
    End Sub

    Sub s_cargarDetalle(ByVal p_str_referencia As String)
        ' Uses the inventario template, with the reference as its only parameter.
        Me.gri_detalle.DataSource = (New interfaces.QUAVAVAN.interfaces.UNO.jalvenia).f_dtt_datos(web.f_str_textoArchivo("plantillas/uno/inventario.txt"), New String() {p_str_referencia})
        Me.gri_detalle.DataBind()
    End Sub
End Class
