' Lo que usa el código de frmDiagnosticos y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan, escritos desde sus llamadas.
Partial Class frmDiagnosticos
    ''' <summary>La configuración de la ficha, del contexto del menú (A); aún no hay controles.</summary>
    Friend Sub CargarConfiguracion()
        vbEmpresa = A.Disco
        vbUsuario = A.Carpeta
        vbRedimensionar = A.Tamaño
    End Sub

    ''' <summary>Los diagnósticos del cliente del menú (tabla Diagnosticos), el primero a la vista.</summary>
    Private Sub frmDiagnosticos_Load(sender As Object, e As EventArgs) Handles Me.Load
        colorear = cf
        dtDiagnosticos = New DataTable
        Dim adaptador As New OleDb.OleDbDataAdapter("SELECT * FROM Diagnosticos WHERE idcliente = ? ORDER BY Fecha, idDiagnostico", A.Conexion)
        adaptador.SelectCommand.Parameters.AddWithValue("idcliente", CLng(A.codcliente))
        adaptador.Fill(dtDiagnosticos)
        posicion = 0
        btnAnterior.Visible = False
        btnSiguiente.Visible = dtDiagnosticos.Rows.Count > 1
        cargando = True
        CargarDiagnostico()
        cargando = False
    End Sub
    ''' <summary>El diagnóstico de la posición actual en los campos txtCampo1 a txtCampo19 (Campo1 a Campo19).</summary>
    Friend Sub CargarDiagnostico()
        If posicion >= dtDiagnosticos.Rows.Count Then Exit Sub
        Dim fila As DataRow = dtDiagnosticos.Rows(posicion)
        For n = 1 To 19
            Controls.Find("txtCampo" & n, True)(0).Text = If(IsDBNull(fila("Campo" & n)), "", fila("Campo" & n).ToString)
        Next
        lbl_Fecha.Text = If(IsDBNull(fila("Fecha")), "", fila("Fecha").ToString)
    End Sub
    ''' <summary>Sin diseñador: crea los controles declarados (Diseno).</summary>
    Friend Sub InitializeComponent()
        CrearControles(Me)
    End Sub
    ''' <summary>En modificación se ven Aceptar y Cancelar (frOKCancel).</summary>
    Friend Sub ModoModificacion()
        If cargando Then Exit Sub
        frOKCancel.Visible = enModificacion
    End Sub
    ''' <summary>Los textos de la ventana en el idioma del menú.</summary>
    Friend Sub Traducir(formulario As Form)
        A.CambiarIdioma(formulario)
    End Sub
    Friend WithEvents btnAyuda As Button
    Friend WithEvents txtCampo1 As TextBox
    Friend WithEvents txtCampo10 As TextBox
    Friend WithEvents txtCampo11 As TextBox
    Friend WithEvents txtCampo12 As TextBox
    Friend WithEvents txtCampo13 As TextBox
    Friend WithEvents txtCampo14 As TextBox
    Friend WithEvents txtCampo15 As TextBox
    Friend WithEvents txtCampo16 As TextBox
    Friend WithEvents txtCampo17 As TextBox
    Friend WithEvents txtCampo18 As TextBox
    Friend WithEvents txtCampo19 As TextBox
    Friend WithEvents txtCampo2 As TextBox
    Friend WithEvents txtCampo3 As TextBox
    Friend WithEvents txtCampo4 As TextBox
    Friend WithEvents txtCampo5 As TextBox
    Friend WithEvents txtCampo6 As TextBox
    Friend WithEvents txtCampo7 As TextBox
    Friend WithEvents txtCampo8 As TextBox
    Friend WithEvents txtCampo9 As TextBox
    Friend vbAlto As Object
    Friend vbAncho As Object
    Friend vbColorBorde As Object
    Friend vbColorLetra As Object
    Friend vbConfig As OleDbConnection = A.Conexion
    Friend vbEmpresa As Object
    Friend vbRedimensionar As Utilidades.Redimensionar
    Friend vbUsuario As Object

    ''' <summary>El campo con el foco toma el color de foco del esquema.</summary>
    Private Sub CampoCifrado_GotFocus(sender As Object, e As EventArgs) Handles c259e7dcaeecd026a1a7049f658012df3.GotFocus, c31baf68305be793683444973ee04d021.GotFocus,
            c7d8757a864e90ab82fd7d5b6cf4f0aed.GotFocus, cb3d5c77afd00bd3a2b75bec86f529cd1.GotFocus
        sender.BackColor = colorear.ObtenerColor_Foco
    End Sub

    ''' <summary>Al dejarlo, el campo vuelve al color de los cuadros de texto.</summary>
    Private Sub CampoCifrado_LostFocus(sender As Object, e As EventArgs) Handles c259e7dcaeecd026a1a7049f658012df3.LostFocus, c31baf68305be793683444973ee04d021.LostFocus,
            c7d8757a864e90ab82fd7d5b6cf4f0aed.LostFocus, cb3d5c77afd00bd3a2b75bec86f529cd1.LostFocus
        sender.BackColor = colorear.ObtenercolorTextBox
    End Sub

    ''' <summary>Los campos numéricos sólo admiten números.</summary>
    Private Sub CampoCifrado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles c259e7dcaeecd026a1a7049f658012df3.KeyPress
        e.KeyChar = New Utilidades.Comprobaciones().textoSoloNumeros(e.KeyChar)
    End Sub

    ''' <summary>Cambiar un campo o una opción pasa la ficha a modificación.</summary>
    Private Sub CampoCifrado_Cambiado(sender As Object, e As EventArgs) Handles c259e7dcaeecd026a1a7049f658012df3.TextChanged, c31baf68305be793683444973ee04d021.TextChanged,
            c7d8757a864e90ab82fd7d5b6cf4f0aed.TextChanged,
            cb3d5c77afd00bd3a2b75bec86f529cd1.TextChanged
        enModificacion = True
        ModoModificacion()
    End Sub
    ''' <summary>Un diagnóstico atrás, como el mismo botón del análisis corporal; en el primero no hay anterior.</summary>
    Private Sub DiagnosticoAnterior_Click(sender As Object, e As EventArgs) Handles btnRetroceder.Click
        If posicion = 0 Then Exit Sub
        posicion -= 1
        cargando = True
        CargarDiagnostico()
        cargando = False
    End Sub

    ''' <summary>Cancelar la modificación, como el mismo botón del análisis corporal: sin Aceptar ni Cancelar y los diagnósticos otra vez.</summary>
    Private Sub CancelarModificacion_Click(sender As Object, e As EventArgs) Handles btnCancelarModificacion.Click
        enModificacion = False
        frOKCancel.Visible = False
        frmDiagnosticos_Load(Me, EventArgs.Empty)
    End Sub

    ''' <summary>Buscar cliente, como el mismo botón del análisis corporal: el elegido pasa a ser el del menú y se ven sus diagnósticos.</summary>
    Private Sub BuscarCliente_Click(sender As Object, e As EventArgs) Handles btnBuscarCliente.Click
        Dim elegido As String = New Buscar.Clientes().Buscar(A.Conexion)
        If Val(elegido) > 0 Then
            A.codcliente = CLng(Val(elegido))
            frmDiagnosticos_Load(Me, EventArgs.Empty)
        End If
    End Sub
End Class
