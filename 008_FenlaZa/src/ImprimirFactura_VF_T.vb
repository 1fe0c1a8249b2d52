Imports System.Data
Imports System.Data.OleDb
Imports System.Data.DataSet
Imports Npgsql
Imports Newtonsoft.Json
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Net.WebRequestMethods
Imports System.Net.WebRequestMethods.File
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports Microsoft.Reporting.WinForms
Imports ComprobacionQR_PG
Imports BotonAyuda

Partial Public Class ImprimirFactura_VF_T

    ''' <summary>
    ''' Public so callers can assign the rows that iniciarInforme hands to the viewer; it stays
    ''' Nothing until assigned.
    ''' </summary>
    Public listaResultado As List(Of DatosListados)

#Region "Variables"
    Dim genFunciones As ConexionNet
    Dim _idioma As String
    Dim ObjConexionPrincipal As NpgsqlConnection
    Private posicionEspera As Point
    Private tamañoEspera As Size
    Private colorEspera As ColorearNet
    Private tamEspera As RedimensionarNet
    Private idiomaTrad As String
    Private logoEmpresa As String
    Private logoPie As String
    Private cop_logo_at As String
    Private cop_leyenda_fact_2 As String
    Private cop_leyenda_fact_at_1 As String
    Private nombreLogo As String
    Private logoDestino As String
    Private logoEstadoFacturacion As String
    Private mostrarTexto As String
    Private logoCertificado As String
    Private cop_leyenda_fact_1 As String
    Private copyLeyenda As String
    Private vai As Boolean
    Private logoAT As String
    Dim ObjConexionInformes As NpgsqlConnection
#End Region


#Region "Constantes"

    Public Const t_Serv As String = "S"
    Public Const t_Prod As String = "P"
    Public Const t_Fam As String = "F"
    Public Const t_Pack = "PSPA"

    Public Const t_BServ As String = "B"
    Public Const t_BFam As String = "BF"
    Public Const t_CBServ As String = "CB"
    Public Const t_CBFam As String = "CBF"

    Public Const t_ServDeFam As String = "SF"
    Public Const t_CServDeFam As String = "CSF"

    Public Const t_CPack = "CPSPA"

#End Region


    ''' <summary>
    ''' Stays empty when the constructor's optional file name argument is omitted.
    ''' </summary>
    Private nombreArchivoPDF As String = ""
    Private textoProteccionDatos As String = ""
    ''' <summary>
    ''' Starts False and is set only from the general parameters row read in the constructor.
    ''' </summary>
    Private opcImpresion As Boolean = False

    Public Sub New(ByVal _conexion As NpgsqlConnection, _conexionInformes As NpgsqlConnection, _posicionEspera As Point, _tamañoEspera As Size, _colorEspera As ColorearNet, _tamEspera As RedimensionarNet, _idiomaTrad As String, Optional ByVal _nomArchivoPDF As String = "")

        genFunciones = New ConexionNet(_conexion)
        ObjConexionInformes = _conexionInformes
        ObjConexionPrincipal = _conexion
        posicionEspera = _posicionEspera
        tamañoEspera = _tamañoEspera
        colorEspera = _colorEspera
        tamEspera = _tamEspera
        idiomaTrad = _idiomaTrad
        nombreArchivoPDF = _nomArchivoPDF
        CompartirConexion()

        ' Read returns True only if the query gave a row, and only that first row is used;
        ' otherwise these fields keep their defaults.
        Dim dtrLogos As DataTableReader = genFunciones.ConsultaBD_DataTableReader(C_Select.t_CARGA_LOGO)

        If dtrLogos.Read = True Then
            logoEmpresa = ""

            ' Or evaluates both sides, but DBNull's ToString returns an empty string, so the
            ' length test does not throw on a null column.
            If IsDBNull(dtrLogos(C_Select.c_cop_logo)) Or dtrLogos(C_Select.c_cop_logo).ToString.Length = 0 Then
            Else

                ' The full path is the startup folder, then the report images folder, then the
                ' stored file name. The logo is kept only if that file exists, so a missing file
                ' leaves logoEmpresa empty.
                If System.IO.File.Exists(Application.StartupPath + C_Global.d_ImagenesInformes & dtrLogos(C_Select.c_cop_logo)) Then
                    logoEmpresa = Application.StartupPath + C_Global.d_ImagenesInformes & dtrLogos(C_Select.c_cop_logo)
                End If

            End If

            ' IIf evaluates both branches, which is harmless here because reading a null column
            ' yields DBNull rather than throwing.
            cop_logo_at = IIf(IsDBNull(dtrLogos(C_Select.c_cop_logo_at)), "", dtrLogos(C_Select.c_cop_logo_at))
            cop_leyenda_fact_at_1 = IIf(IsDBNull(dtrLogos(C_Select.c_cop_leyenda_fact_at_1)), "", dtrLogos(C_Select.c_cop_leyenda_fact_at_1))
            vai = dtrLogos(C_Select.c_pla_ref_cat)
            logoDestino = IIf(IsDBNull(dtrLogos(C_Select.c_cms_ens_logoDestino)), "", dtrLogos(C_Select.c_cms_ens_logoDestino))
            logoEstadoFacturacion = IIf(IsDBNull(dtrLogos(C_Select.c_cop_logoEstadoFacturacion)), "", dtrLogos(C_Select.c_cop_logoEstadoFacturacion))
            mostrarTexto = IIf(IsDBNull(dtrLogos(C_Select.c_mostrarTextoFirma)), "", dtrLogos(C_Select.c_mostrarTextoFirma))
            logoCertificado = IIf(IsDBNull(dtrLogos(C_Select.c_logoCertificado)), "", dtrLogos(C_Select.c_logoCertificado))
            cop_leyenda_fact_1 = IIf(IsDBNull(dtrLogos(C_Select.c_cop_leyenda_fact_1)), "", dtrLogos(C_Select.c_cop_leyenda_fact_1))
            cop_leyenda_fact_2 = IIf(IsDBNull(dtrLogos(C_Select.c_cop_leyenda_fact_2)), "", dtrLogos(C_Select.c_cop_leyenda_fact_2))
        End If
        dtrLogos.Close()

        ' The same reader variable is reused for each query, so every reader is closed before the
        ' next one is opened.
        dtrLogos = genFunciones.ConsultaBD_DataTableReader(C_Select.t_CARGA_COPYRIGHT)
        If dtrLogos.Read = True Then
            copyLeyenda = IIf(IsDBNull(dtrLogos(C_Select.c_copyright)), "", dtrLogos(C_Select.c_copyright))
        End If

        dtrLogos.Close()

        dtrLogos = genFunciones.ConsultaBD_DataTableReader(C_Select.t_CARGA_LOGO_MARCA_WEB)
        If dtrLogos.Read Then
            ' A null column falls back to "NO.BMP"; if there is no row at all, logoAT stays
            ' Nothing.
            logoAT = IIf(IsDBNull(dtrLogos(C_Select.c_logoMarcaWeb)), "NO.BMP", dtrLogos(C_Select.c_logoMarcaWeb))
        End If
        dtrLogos.Close()

        logoPie = ""
        Dim dtrLogoPie As DataTableReader = genFunciones.ConsultaBD_DataTableReader(C_Select.t_CARGA_LOGO_PIE)
        If dtrLogoPie.Read Then
            ' The footer image name comes from the column named by c_opcImpresion, and logoPie is
            ' set only if that file exists under the report images folder.
            Dim archivoLogo As String = IIf(IsDBNull(dtrLogoPie(C_Select.c_opcImpresion)), "", dtrLogoPie(C_Select.c_opcImpresion))
            If System.IO.File.Exists(Application.StartupPath + C_Global.d_ImagenesInformes + archivoLogo) Then
                logoPie = Application.StartupPath + C_Global.d_ImagenesInformes + archivoLogo
            End If
        End If
        dtrLogoPie.Close()

        dtrLogos = genFunciones.ConsultaBD_DataTableReader(C_Select.t_CARGA_PARAMETROS_GENERALES)
        If dtrLogos.Read = True Then
            ' The flag is True only when the stored value equals C_Global.v_Si; any other value
            ' gives False.
            If dtrLogos(C_Select.c_opcImpresion) = C_Global.v_Si Then
                opcImpresion = True
            Else
                opcImpresion = False
            End If
        Else
            ' With no parameters row, printing defaults to off and a parameters row is inserted.
            opcImpresion = False
            genFunciones.GrabacionBD(C_Insert_Update.t_Inserta_Parametros)
        End If
        dtrLogos.Close()

        ' textoProteccionDatos is replaced only by a non-empty text; otherwise it keeps its
        ' initial empty string.
        If MostarTextoProteccionDatos() Then
            Dim Proteccion As String = ObtenerTextoProteccionDatos()
            If Proteccion.Length > 0 Then
                textoProteccionDatos = Proteccion
            End If
        End If
    End Sub


    Private Sub iniciarInforme(ByVal c_Formato As String)
        ' Create a new instance of the dialog.
        Dim frm As New frmEspera(ObjConexionPrincipal, posicionEspera, tamañoEspera, colorEspera, tamEspera, idiomaTrad)

        ' ShowDialog blocks until the waiting dialog closes. The form is disposed right after,
        ' because a modal form is not disposed automatically when it closes.
        Dim dr As DialogResult = frm.ShowDialog()
        frm.Dispose()
        Dim frmGrafico As New frmGrafico

        frmGrafico.tabla = listaResultado

        frmGrafico.ReportViewer1.LocalReport.ReportEmbeddedResource = c_Formato

        ' Allows the local report to load images from outside the report resources.
        frmGrafico.ReportViewer1.LocalReport.EnableExternalImages = True
        frmGrafico.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)

        ' Show is non-modal, so this method returns while the viewer stays open.
        frmGrafico.Show()

    End Sub

End Class
