' Lo que usa el código de frmPersonalizado y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan, escritos desde sus llamadas.
Partial Class frmPersonalizado
    Friend ColorBackGro As Object
    Friend ColorForeGro As Object
    ''' <summary>Sin diseñador: crea los controles declarados (Diseno).</summary>
    Friend Sub ConstruyelosControlesPanelTactil()
        CrearControles(Me)
    End Sub

    ''' <summary>La ficha, ya a su tamaño, queda traducida al idioma del menú.</summary>
    Friend Sub RegistrarForm(formulario As Form)
        A.CambiarIdioma(formulario)
    End Sub
    Friend Rs_dimen As Utilidades.Redimensionar = A.Tamaño
    Friend cn_conexion As OleDbConnection = A.Conexion
    Friend ml_lenguaje As Object = A.Carpeta
    Friend mod_General As Object = A.Disco
    Friend na As Object
    Friend nf As Object
    Friend nv As Object = " "
End Class
