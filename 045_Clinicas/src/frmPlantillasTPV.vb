Imports Utilidades

Partial Public Class frmPlantillasTPV

    Private mColoresForm As Utilidades.Colorear
    Private con As ConexionBD

    Friend Sub New()

        'Decidir de donde vienen los usuarios de todo el programa.
        iniciarVariablesGlobales()

        lanzarPrincipal()

        ' Button1 exists only after InitializeComponent, so this handler must be added after
        ' lanzarPrincipal.
        AddHandler Button1.Click, AddressOf Button1_Click

    End Sub

    Public Sub lanzarPrincipal()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()


        'CONFIGURACIÓN DESIGNER----------------------------------------------
        mColoresForm = New Utilidades.Colorear(A.Conexion, A.Disco, A.Carpeta, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & " - " & Me.GetType.ToString)
        mColoresForm.ColorearFormulario(Me)
        Call Config.gMyRedimensionar.ObtenerDimensiones(Config.gDimensionesAncho, Config.gDimensionesAlto)
        ' Uses the stored dimensions before the next two lines overwrite them with this form's
        ' scaled size.
        Call Config.gMyRedimensionar.CambiarTamaño(Me, Me.Width, Me.Height, Config.gDimensionesAncho, Config.gDimensionesAlto, True)

        'Asignar las nuevas dimensiones en las configuraciones de la aplicación.
        Config.gDimensionesAncho = Me.Width
        Config.gDimensionesAlto = Me.Height

        'Cambiar el tamaño de las letras y los paneles.
        Call Config.TamañoLetra(Me)

        'Cambiar los colores de las letras.
        Config.gColorLetra = mColoresForm.Obtenercolorletra
        Config.gColorBordeBoton = cmd_Salir.FlatAppearance.BorderColor

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        con = New ConexionBD(Config.gString_ConexionAccess)
        If Config.gUsuarioActual.Contains("MBasica") Then
            ' Both panels sit inside fr_SeparacionPaneles, so copying Location places PanelPellarix
            ' exactly over Panel3. Contains is a case-sensitive substring test on the user name.
            PanelPellarix.Location = Panel3.Location
            Panel3.Visible = False
            PanelPellarix.Visible = True
        End If

        Me.BackColor = mColoresForm.ObtenerColor_Barras

    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

End Class
