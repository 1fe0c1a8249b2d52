' Lo que usa el código de frmAnalisisFacial2 y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan, escritos desde sus llamadas.
Partial Class frmAnalisisFacial2
    ''' <summary>Abre la conexión de la ficha si está cerrada.</summary>
    Friend Sub AbrirConexion()
        If gConOdontoLog.State <> ConnectionState.Open Then gConOdontoLog.Open()
    End Sub
    ''' <summary>Todos los controles de la ficha, ya coloreados, con el color de letra de su esquema.</summary>
    Friend Sub All_Controls(padre As Control)
        For Each c As Control In padre.Controls
            c.ForeColor = ColorP.Obtenercolorletra
            All_Controls(c)
        Next
    End Sub
    Friend WithEvents BuscarUsuarioss As Button
    ''' <summary>Las tablas de protocolo del cliente, la más reciente a la vista.</summary>
    Friend Sub CargarProtocoloEnPantalla()
        zTablaHistoria = Dt_TablaProtocolo
        zRegistroActual = 0
        btAntef.Visible = False
        CargarRadios()
    End Sub
    Friend WithEvents ClientesToolStripButton As Button
    Friend WithEvents ConfiguracionToolStripButton As Button
    ''' <summary>Sin usuario con que modificar, se busca el cliente (cmd_Buscar).</summary>
    Friend Sub FiltrarUsuario(sender As Object, e As EventArgs) Handles btnBuscarCliente.Click
        cmd_Buscar_Click(cmd_Buscar, Nothing)
    End Sub
    ''' <summary>Sin diseñador: crea los controles declarados (Diseno), con el icono de la cabecera vacío.</summary>
    Friend Sub IconoCabecera()
        CrearControles(Me)
    End Sub
    Friend U As Object
    Friend UsuarioActual As Object = New With {.ID = A.codcliente}
    Friend WithEvents cmd_Protocolo As Button
    Friend gAltoP As Object
    Friend gAnchoP As Object
    Friend gAnchoR As Utilidades.Redimensionar = A.Tamaño
    Friend gColorBoton As Object
    Friend gConOdontoLog As OleDbConnection = A.Conexion
    Friend gImagenPrograma As Object = A.Disco
    Friend gRutaAplicacion As Object = A.Carpeta
    Friend gRutaCarpeta As Object
    ''' <summary>Vacía los campos de la ficha para rellenar una tabla nueva.</summary>
    Friend Sub lcProcesarListado()
        mclsVariables.LimpiarControles(Me)
    End Sub

    ''' <summary>Cambiar un campo o una opción pasa la ficha a modificación.</summary>
    Private Sub CampoCifrado_Cambiado(sender As Object, e As EventArgs) Handles cb017c58ec110be8f012259c1f287d389.CheckedChanged, cbe0fe9f544667c911d7a14144be91e93.CheckedChanged,
            cffcadfd6a3300c6a3c1aa506ec0918f0.CheckedChanged
        ModoModificacion()
    End Sub
    ''' <summary>Diagnóstico: como el mismo botón del análisis facial, abre el diagnóstico de la piel y vuelve aquí.</summary>
    Private Sub Diagnostico_Click(sender As Object, e As EventArgs) Handles btnDiagnostico.Click
        Me.Hide()
        Dim fDiagnosisNext As New frmDiagnosticoPiel
        fDiagnosisNext.ShowDialog()
        Me.Show()
        fDiagnosisNext.Dispose()
    End Sub

    ''' <summary>Como el mismo botón del análisis facial (Abrir_Click): lanza un programa cuya ruta no está en el código.</summary>
    Private Sub Abrir_Click(sender As Object, e As EventArgs) Handles btnAbrir.Click
        Dim proceso As Process = Process.Start("")
    End Sub

    ''' <summary>Como el mismo botón del análisis facial (Guardar_Click), no hace nada.</summary>
    Private Sub Guardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
    End Sub
End Class
