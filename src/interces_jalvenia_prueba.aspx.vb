Partial Class interces_jalvenia_prueba
    Inherits FormularioASPX

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Runs the query whenever the button is clicked; the page does nothing on load.
    ''' </summary>
    Protected Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        s_consultar()
    End Sub

    ''' <summary>
    ''' Builds a connection from the text of TextBox1, runs the text of txtComando through
    ''' f_dtt_select and binds the result to the grid. Any exception shows its message in lblMensaje
    ''' instead.
    ''' </summary>
    Sub s_consultar()
        ' Cleared first so that an earlier error does not stay on screen after a query that
        ' succeeds.
        Me.lblMensaje.Text = ""
        Dim _oDb As interfaces.QUAVAVAN.interfaces.ODBCConexion
        Try
            _oDb = New interfaces.QUAVAVAN.interfaces.ODBCConexion(Me.TextBox1.Text)
            Me.GridView1.DataSource = _oDb.f_dtt_select(Me.txtComando.Text)
            Me.GridView1.DataBind()
        Catch ex As Exception
            Me.lblMensaje.Text = ex.Message
        End Try
    End Sub
End Class
