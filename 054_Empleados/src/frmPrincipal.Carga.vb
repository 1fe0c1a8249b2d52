' Runs the employee form's start-up, its read-only display mode and the loading of employee
' records from the empleados table. Both constructors set up the connection, the colour and resize
' helpers, the report connection and the language before calling lanzarPrincipal. Load then wraps
' the connection again, builds the utilities object and calls PantallaInicial. That fills the
' touch panel with one button per employee and locks the detail fields. Clicking a button copies
' that employee's row into the text boxes, photo box and colour button, then calls
' cargardatosempleadoseleccionado.
Imports UtilidadesNet
Imports System.IO
Imports System.Data.OleDb

Partial Public Class frmPrincipal
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Used when the caller already holds an open OleDb connection and knows the drive, install
        ''' folder and language, so nothing is looked up here. The same helpers are built as in the
        ''' parameterless constructor, but marcaColores is built before marcasRedimensionar.
        ''' </summary>
        Public Sub New(ByVal conexion As OleDbConnection, ByVal unidadDisco As String, ByVal proc As String, ByVal idiomaTrad As String)

            RutaFotosPorDefecto = ""
            cn = conexion
            cnNet = New ConexionNet(cn)
            Disco = unidadDisco
            InstallDir = proc
            ' The colour helper is keyed by assembly name, a dot and this form's full type name,
            ' so colour settings apply to this form specifically.
            marcaColores = New ColorearNet(cn, Disco, InstallDir, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
            marcasRedimensionar = New RedimensionarNet(cn, Disco, InstallDir)
            idiomaTraduccion = idiomaTrad
            RutaBotones = Disco & InstallDir
            AbroConexionInformes()
            cadenaconexion = obtenerNombreBD()
            lanzarPrincipal()
        End Sub

        ''' <summary>
        ''' Self-contained start: ObtenerDisco_Procesador supplies the drive and install folder, the
        ''' connection comes from ConexionNet.AbrirConexion, and the language comes from the
        ''' database.
        ''' </summary>
        Sub New()

            RutaFotosPorDefecto = ""
            ObtenerDisco_Procesador(Disco, InstallDir)
            cnNet = ConexionNet.AbrirConexion
            cn = cnNet._conexion
            marcasRedimensionar = New RedimensionarNet(cn, Disco, InstallDir)
            marcaColores = New ColorearNet(cn, Disco, InstallDir, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
            RutaBotones = Disco & InstallDir
            AbroConexionInformes()
            cadenaconexion = obtenerNombreBD()
            ' Default language, kept when no idioma row is marked seleccionado or when that row's
            ' idioma is null.
            idiomaTraduccion = "Spanish"


            ' Only the first row read is used, so if several rows are marked seleccionado, the
            ' first one the reader returns wins.
            Dim consulta = cnNet.ConsultaBD_DataTableReader("select idioma from idioma where seleccionado = true")
            If consulta.Read Then
                idiomaTraduccion = IIf(IsDBNull(consulta("idioma")), "Spanish", consulta("idioma"))
            End If

            lanzarPrincipal()
        End Sub

        Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            ' Replaces cnNet with a new wrapper around cn, so after Load both constructors work
            ' through the same kind of wrapper.
            cnNet = New ConexionNet(cn)
            utilidades = New Utilidades1Net(cnNet, Disco, InstallDir, cadenaconexion, Application.StartupPath)
            PantallaInicial()
            PanelTeclado.BackColor = Me.PanelFondo.BackColor
            LineaHorizontal1.ColorLinea = color_barra
        End Sub

        Public Sub PantallaInicial()
            limpiarcajas()
            cargarempleados()
            PanelTactil_empleados.Visible = True
            ' Code 1 is set before cargardatosempleadoseleccionado runs, so the first detail view
            ' starts from employee code 1 whatever the panel's alphabetical order.
            idempleado = 1

            cargardatosempleadoseleccionado()
            ' Accept and Cancel are hidden while Delete, Modify and New are shown: the form starts
            ' in browse mode, not edit mode.
            bt_aceptar.Visible = False
            bt_cancelar.Visible = False
            cmdeliminar.Visible = True
            cmdmodificar.Visible = True
            cmdnuevo.Visible = True
            deshabilitardatos()
            colorcajatexto()
            lb_proveedores.ForeColor = Color.Black

            bt_color_empleado.FlatAppearance.BorderColor = color_padre
            bt_color_empleado.FlatAppearance.BorderSize = 0
        End Sub
        Public Sub colorcajatexto()

            txt_nombre.BackColor = color_cajatexto
            txt_apellido.BackColor = color_cajatexto
            txt_nif.BackColor = color_cajatexto
            txt_direccion.BackColor = color_cajatexto
            txt_poblacion.BackColor = color_cajatexto
            txt_provincia.BackColor = color_cajatexto
            txt_cp.BackColor = color_cajatexto
            txt_telefono.BackColor = color_cajatexto
            txt_movil.BackColor = color_cajatexto
            txt_ss.BackColor = color_cajatexto
            txt_mail.BackColor = color_cajatexto
            txt_observaciones.BackColor = color_cajatexto
            txt_banco.BackColor = color_cajatexto
            txt_cuenta.BackColor = color_cajatexto

        End Sub

        ''' <summary>
        ''' Browse-mode lock; habilitardatos is its exact mirror. The exit button is shown only
        ''' here, so the form can be closed only while the fields are locked.
        ''' </summary>
        Public Sub deshabilitardatos()
            txt_nombre.Enabled = False
            txt_apellido.Enabled = False
            txt_nif.Enabled = False
            txt_direccion.Enabled = False
            txt_poblacion.Enabled = False
            txt_provincia.Enabled = False
            txt_cp.Enabled = False
            txt_telefono.Enabled = False
            txt_movil.Enabled = False
            txt_ss.Enabled = False
            txt_mail.Enabled = False
            txt_observaciones.Enabled = False
            txt_banco.Enabled = False
            txt_cuenta.Enabled = False
            pic_foto.Enabled = False
            bt_color_empleado.Enabled = False
            chek_repartidor.Enabled = False
            bt_salir.Visible = True
            chkNivelAcceso.Enabled = False
            chkControlHorario.Enabled = False
        End Sub

        Public Sub habilitardatos()
            txt_nombre.Enabled = True
            txt_apellido.Enabled = True
            txt_nif.Enabled = True
            txt_direccion.Enabled = True
            txt_poblacion.Enabled = True
            txt_provincia.Enabled = True
            txt_cp.Enabled = True
            txt_telefono.Enabled = True
            txt_movil.Enabled = True
            txt_ss.Enabled = True
            txt_mail.Enabled = True
            txt_observaciones.Enabled = True
            txt_banco.Enabled = True
            txt_cuenta.Enabled = True
            pic_foto.Enabled = True
            bt_color_empleado.Enabled = True
            chek_repartidor.Enabled = True
            bt_salir.Visible = False
            chkNivelAcceso.Enabled = True
            chkControlHorario.Enabled = True
        End Sub

        ''' <summary>
        ''' Clears the shared _Instance reference before closing, so it no longer points at this
        ''' closed form.
        ''' </summary>
        Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
            _Instance = Nothing
            Me.Close()
        End Sub

        ''' <summary>
        ''' Builds the whole panel list again from the database and hands it to MostrarLista in one
        ''' call; the rows come sorted by nombre_empleado.
        ''' </summary>
        Sub cargarempleados()
            Dim listapanel As New List(Of Object)
            Dim consulta = "select *  from empleados order by nombre_empleado"
            Dim dt = cnNet.ConsultaBD_DataTableReader(consulta)
            While dt.Read
                Dim nuevo As New PanelTactil2017.ObjetoPanel
                nuevo.Valor = dt("cod_empleado")
                nuevo.TextoLabel = dt("nombre_empleado")
                nuevo.TextoBoton = dt("nombre_empleado")
                nuevo.ColorBoton = color_boton
                nuevo.ColorMarcoBoton = color_marcoboton
                ' The photo is looked for only in the f_empleados folder under the application's
                ' start-up path; a null, empty or missing file name leaves the button without an
                ' image.
                If Not IsDBNull(dt("archivo_foto")) Then
                    If dt("archivo_foto").ToString.Length > 0 Then
                        If IO.File.Exists(IO.Path.Combine(Application.StartupPath, "f_empleados", dt("archivo_foto"))) Then

                            ' Errors while reading the image file are suppressed, so a corrupt
                            ' photo does not stop the other employees from loading.
                            On Error Resume Next
                            nuevo.ImagenPictureBox = System.Drawing.Image.FromFile(IO.Path.Combine(Application.StartupPath, "f_empleados", dt("archivo_foto")))
                            nuevo.MostrarImagen = True
                            On Error GoTo 0
                        End If

                    End If

                End If

                ' A null colour gives an empty string from ToString and keeps the default
                ' color_boton. Otherwise the stored integer is read as ARGB and alpha is forced to
                ' 255: a stored 0x00FF0000 becomes opaque red.
                If dt("color_boton_fondo").ToString.Length > 0 Then
                    nuevo.ColorBoton = Color.FromArgb(255, Color.FromArgb(dt("color_boton_fondo")))
                    nuevo.ColorLetraBoton = color_letra
                Else
                End If


                nuevo.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
                ' Sets the text colour for every button, whether or not it has its own background
                ' colour.
                nuevo.ColorLetraBoton = color_letra


                ' Each rebuilt object gets its own handler. Clicks arrive with the object, and its
                ' Valor is the employee code.
                AddHandler nuevo.ClickBoton, AddressOf objPanel_empleado_Click
                listapanel.Add(nuevo)
            End While
            PanelTactil_empleados.MostrarLista(listapanel)

        End Sub

        ''' <summary>
        ''' Receives clicks from the runtime-attached handlers as well as objPanel_empleado;
        ''' contenedor.Valor is the cod_empleado and TextoLabel the name.
        ''' </summary>
        Sub objPanel_empleado_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_empleado.ClickBoton


            idempleado = contenedor.Valor
            nombreempleado = contenedor.TextoLabel

            ' The code is joined directly into the SQL text; it comes from Valor, which
            ' cargarempleados filled from cod_empleado.
            Dim consulta = "select * from empleados where cod_empleado = " & idempleado
            Dim dt = cnNet.ConsultaBD_DataTableReader(consulta)
            While dt.Read
                If dt("color_boton_fondo").ToString.Length > 0 Then
                    bt_color_empleado.BackColor = Color.FromArgb(255, Color.FromArgb(dt("color_boton_fondo")))
                    ' In both branches colorempleado is taken from the button's Tag, not from the
                    ' BackColor just set.
                    colorempleado = bt_color_empleado.Tag
                Else
                    bt_color_empleado.BackColor = color_boton
                    colorempleado = bt_color_empleado.Tag
                End If

                ' When archivo_foto is null, pic_foto and RutaFotos keep whatever the previous
                ' employee left in them. A name whose file is missing clears the picture but still
                ' updates RutaFotos.
                If Not IsDBNull(dt("archivo_foto")) Then
                    If dt("archivo_foto").ToString.Length > 0 Then
                        On Error Resume Next
                        If IO.File.Exists(IO.Path.Combine(Application.StartupPath, "f_empleados", dt("archivo_foto"))) Then

                            pic_foto.Image = System.Drawing.Image.FromFile(IO.Path.Combine(Application.StartupPath, "f_empleados", dt("archivo_foto")))
                        Else
                            pic_foto.Image = Nothing
                        End If
                        On Error GoTo 0


                    End If
                    RutaFotos = dt("archivo_foto")
                Else
                End If
                ' Each null column becomes an empty string, so a field left blank in the database
                ' clears the matching text box instead of keeping the last employee's value.
                txt_nombre.Text = IIf(IsDBNull(dt("nombre_empleado")), "", dt("nombre_empleado"))
                txt_apellido.Text = IIf(IsDBNull(dt("apellido_empleado")), "", dt("apellido_empleado"))
                txt_nif.Text = IIf(IsDBNull(dt("nif")), "", dt("nif"))
                txt_direccion.Text = IIf(IsDBNull(dt("direccion")), "", dt("direccion"))
                txt_poblacion.Text = IIf(IsDBNull(dt("poblacion")), "", dt("poblacion"))
                txt_provincia.Text = IIf(IsDBNull(dt("provincia")), "", dt("provincia"))
                txt_ss.Text = IIf(IsDBNull(dt("ss")), "", dt("ss"))
                txt_cp.Text = IIf(IsDBNull(dt("cod_postal")), "", dt("cod_postal"))
                txt_telefono.Text = IIf(IsDBNull(dt("Telefono")), "", dt("telefono"))
                txt_movil.Text = IIf(IsDBNull(dt("movil")), "", dt("movil"))
                txt_mail.Text = IIf(IsDBNull(dt("mail")), "", dt("mail"))
                txt_observaciones.Text = IIf(IsDBNull(dt("observaciones")), "", dt("observaciones"))
                txt_banco.Text = IIf(IsDBNull(dt("banco")), "", dt("banco"))
                txt_cuenta.Text = IIf(IsDBNull(dt("cuenta")), "", dt("cuenta"))
            End While
            ' Runs after the text boxes and photo are filled, with idempleado already set to the
            ' clicked employee.
            cargardatosempleadoseleccionado()
        End Sub

    End Class
