' Lo que usa el código de frmAnalisisFacial y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan, escritos desde sus llamadas.
Partial Class frmAnalisisFacial
    Friend WithEvents AnalisisFacialAnterior As Label
    ''' <summary>Sin diseñador: crea los controles declarados (Diseno) y los traduce al idioma del menú.</summary>
    Friend Sub CargarIdioma()
        ' Controls are created first and then passed to the language change, so each control
        ' declared here must exist before the translation runs.
        CrearControles(Me)
        A.CambiarIdioma(Me)
    End Sub
    ''' <summary>Lectura de un análisis grabado: sin Aceptar ni Cancelar.</summary>
    Friend Sub ModoLectura()
        ' Hiding the OK and Cancel frame leaves a saved analysis on view with no way to accept or
        ' cancel it; CargarDatosGrabados and the step past the last row both call this.
        frOKCancel.Visible = False
    End Sub
    ''' <summary>Con un cliente elegido se ven Aceptar y Cancelar; sin él, se busca uno. Nada mientras se carga una fila.</summary>
    Friend Sub ModoModificacion()
        ' The flag is an Object that starts as Nothing, which reads as False here.
        ' CargarDatosGrabados sets it to True while it fills the controls from a row, so change
        ' events raised by that filling do not switch the form into modification mode.
        If _blnCambioFila Then Exit Sub
        ' After a search this holds the text split from the search result, so the comparison
        ' converts that text to a number.
        If gLngNumId > -1 Then
            frOKCancel.Visible = True
        Else
            ' If the search is cancelled, gLngNumId keeps its value and the form stays as it was;
            ' otherwise the handler loads the chosen client through NavegarDatosCliente.
            btnBuscarCliente_Click(btnBuscarCliente, Nothing)
        End If
    End Sub
    Friend Resolucion As Utilidades.Redimensionar = A.Tamaño
    ''' <summary>
    ''' Set to True when the client has no saved rows or the form has stepped past the last one, and
    ''' to False while a saved row is shown.
    ''' </summary>
    Friend _blnAbreNavegador As Object
    Friend _blnCambioFila As Object
    ''' <summary>
    ''' Zero-based row in datcstDTTLect, newest first. It ranges from 0 to Rows.Count: with 3 rows,
    ''' values 0 to 2 show saved analyses and 3 is the current record.
    ''' </summary>
    Friend _intNumFilaActual As Integer
    Friend WithEvents btnAnterior As Button
    Friend WithEvents btnBuscarCliente As Button
    Friend WithEvents btnCerrar As Button
    Friend WithEvents btnClientes As Button
    Friend WithEvents btnConfiguracion As Button
    Friend WithEvents btnSiguiente As Button
    Friend WithEvents c0487966b6e65ae555ad08afcd2a2ba78 As CheckBox
    ''' <summary>Vacía las opciones y los textos del análisis para uno nuevo.</summary>
    Friend Sub LimpiarCampos()
        mclsVariables.LimpiarControles(Me)
    End Sub
    Friend WithEvents c0d488eb254816b320de28075d699f24e As CheckBox
    Friend WithEvents c12df27f1e0b91bc69981c28affa27103 As CheckBox
    Friend WithEvents c2236ef817c2b11e4ece9eca5a83fc784 As CheckBox
    Friend WithEvents c34290543605538e94f4c4083d395d17a As CheckBox
    Friend WithEvents btnGuardar As Button
    Friend WithEvents c5e7b396099142ac32eabcbf9afb4ec94 As CheckBox
    Friend WithEvents c692796096ae25bb93357da34b8f89925 As CheckBox
    Friend WithEvents c7a1e1812cd7f0b7cac35985652f8a936 As CheckBox
    Friend WithEvents c7a1e3fa38f61a6b44a1dec746e502cce As CheckBox
    Friend WithEvents c7a218da4fb2903332749af22fa6aaa9a As CheckBox
    Friend WithEvents btnDiagnostico As Button
    Friend WithEvents c818f0d646f78473e2932b3d65717180f As CheckBox
    Friend WithEvents c8566a1817d0c867fc039501950e22b3b As CheckBox
    Friend WithEvents c971d01833c7f75e74f159ff7fd0025e3 As CheckBox
    Friend WithEvents c9b0b6b9622a53f7a16dbe1565223c245 As CheckBox
    Friend WithEvents ca23399a4c636c58dd42d71b5f7584de5 As CheckBox
    Friend WithEvents btnRepetir As Button
    Friend WithEvents cab623b37df101715a2130c86a460bb2e As CheckBox
    Friend WithEvents cc8048154e890010bece002f18418c6d8 As CheckBox
    Friend WithEvents cca220976b96b2f0d071c515ed88695ca As CheckBox
    Friend WithEvents ccf33b68c3164fc37967b60800e6f99f8 As CheckBox
    Friend ccstDB As Utilidades.ConexionBD
    Friend ccstHist As Object
    Friend WithEvents cd1aacdd6749ddd581931dc98a930ed5a As CheckBox
    Friend WithEvents cd663a8fb1299d27e852a735700d03f2f As CheckBox
    Friend WithEvents btnAbrir As Button
    Friend WithEvents cdd7c6409e545d8f90fff2dbd761d1bcc As CheckBox
    Friend WithEvents ce1300083840f0b11855ffbe843ad77c5 As CheckBox
    Friend WithEvents ce608080317c3c25e3af7834cbbb1dcd9 As CheckBox
    Friend WithEvents cecaa25153f3f997f2008fe49f88a75cd As CheckBox
    Friend WithEvents cef8b10bbbfb7336803804ee7b2721d08 As CheckBox
    Friend WithEvents cf277ef33f6bb7b4c44b4bed33fa39064 As CheckBox
    Friend WithEvents cf38277b8c373eee52f40d13cd365fc28 As CheckBox
    Friend WithEvents cf3f5f69e8e6dad8937fcf6d95db74413 As CheckBox
    Friend WithEvents chkAcidezEstomagoMomentos As CheckBox
    Friend WithEvents chkAdrenales As CheckBox
    Friend WithEvents chkAlergias As CheckBox
    Friend WithEvents chkCaidaPelo As CheckBox
    Friend WithEvents chkColaIzquierda As CheckBox
    Friend WithEvents chkDermografismoRoto As CheckBox
    Friend WithEvents chkEspejo As CheckBox
    Friend WithEvents chkFatigaMala As CheckBox
    Friend WithEvents chkFurunculosis As CheckBox
    Friend WithEvents chkInflamaciones As CheckBox
    Friend WithEvents chkIntestinoDeshidratado As CheckBox
    Friend WithEvents chkMalestarAgrava As CheckBox
    Friend WithEvents chkMdepresión As CheckBox
    Friend WithEvents chkOvarios As CheckBox
    Friend WithEvents chkPielSeca As CheckBox
    Friend WithEvents chkPrimera As CheckBox
    Friend WithEvents chkRaquis As CheckBox
    Friend WithEvents chkReflejoCruzado As CheckBox
    Friend WithEvents chkResey As CheckBox
    Friend WithEvents chkSegunda As CheckBox
    Friend WithEvents chkTercera As CheckBox
    Friend WithEvents chkTiroides As CheckBox
    Friend WithEvents chkUñasFragiles As CheckBox
    Friend WithEvents chkVientreHincha As CheckBox
    Friend dapcstDTP As Object
    Friend dapcstDTPLect As Object
    Friend datcstDTT As Object
    ''' <summary>
    ''' Rebuilt by each CargarDatos call from the client's own table, sorted by FECHA descending.
    ''' </summary>
    Friend datcstDTTLect As Object
    ''' <summary>El historial del cliente empieza vacío: lo llena CargarDatos desde su tabla.</summary>
    Friend Sub gCargarTablasHistorial(bd As Utilidades.ConexionBD, ByRef tabla As Object, ByRef adaptador As Object)
        ' The connection argument is not read. Because both other parameters are ByRef, the
        ' caller's fields are replaced: the table with a new empty DataTable and the adapter with
        ' Nothing.
        tabla = New DataTable
        adaptador = Nothing
    End Sub
    ''' <summary>Cierra (oculta) las subpantallas que hay dentro del panel.</summary>
    Friend Sub gCerrarSubPantalla(panel As Control)
        ' Only direct children that are panels are hidden; other controls, and panels nested
        ' deeper, keep their visibility.
        For Each c As Control In panel.Controls
            If TypeOf c Is Panel Then c.Visible = False
        Next
    End Sub
    ''' <summary>
    ''' A value of -1 or less means no client is chosen, and PantallaInicial and ModoModificacion
    ''' then open the search. CargarDatos puts the value in square brackets as the table name.
    ''' </summary>
    Friend gLngNumId As Object = A.codcliente
    ''' <summary>Abre la conexión del historial si está cerrada.</summary>
    Friend Sub gRealizarConexionHistorial(bd As Utilidades.ConexionBD)
        ' OleDbConnection.Open throws on a connection that is already open, so the state is
        ' checked first. The connection argument is not read.
        If gstrPathDBHistorial.State <> ConnectionState.Open Then gstrPathDBHistorial.Open()
    End Sub
    ''' <summary>
    ''' Search results are split on this character: the text before it becomes gLngNumId and the
    ''' text after it is the second field.
    ''' </summary>
    Friend glstrSeparador As Object = "·"
    Friend gobjCnfDB As OleDbConnection = A.Conexion
    Friend gstrAppPath As Object
    Friend gstrBloqueaConfRegional As Object
    Friend gstrClave As Object
    ''' <summary>
    ''' A connection, not a path text: it is the one opened by gRealizarConexionHistorial and
    ''' wrapped in ccstHist when the form loads.
    ''' </summary>
    Friend gstrPathDBHistorial As OleDbConnection = A.Conexion
    Friend gstrRutaImagen As Object
    Friend gstrUsuario As Object
    Friend WithEvents lblNumAnagramas As Label
    Friend WithEvents lblWeb As Label
    ''' <summary>
    ''' Shows the one-based page, so index 0 shows 1; it is hidden in the current-record state.
    ''' </summary>
    Friend WithEvents numPagina As Label
    Friend WithEvents parrComentarios As Label
    Friend WithEvents pnNavegacion As Panel
    Friend WithEvents pnPrincipal As Panel
    Friend WithEvents txtCiliaNuclear As TextBox
    Friend WithEvents txtNariz As TextBox
    Friend WithEvents txtOjoDerecho As TextBox
    Friend WithEvents txtOjoIzquierdo As TextBox
    Friend WithEvents txtOrejas As TextBox
    Friend WithEvents txtRodillaIzquierda As TextBox
    Friend WithEvents txtWeb As TextBox
End Class
