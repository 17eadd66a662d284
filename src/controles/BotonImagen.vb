Namespace Global.controles
    ''' <summary>El botón de imagen de los formularios del sistema.</summary>
    Public Class BotonImagen
        Inherits ImageButton
    End Class
End Namespace
