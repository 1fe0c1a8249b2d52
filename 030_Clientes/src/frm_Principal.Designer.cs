namespace Clientes
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frm_Principal : System.Windows.Forms.Form
    {
        private Utilidades.Utilidades1 objUtilidades;
        private bool bIndicador1;
        private bool bIndicador2;
        private bool bIndicador3;
        private Utilidades.ConexionBD objConexion;
        private System.Data.DataSet dsDatos;
        private bool bIndicador4;
        private string strTexto1;
        private long lngValor1;
        private string strTexto2;
        private bool bIndicador5;
        private bool bIndicador6;
        private long lngValor2;
        private string strTexto3;
        private string strTexto4;
        private string strTexto5;
        [System.Runtime.CompilerServices.AccessedThroughProperty("objPanel_Empleado")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private PanelTactil.ObjetoPanel _objPanel_Empleado;
        private System.Collections.Generic.List<long> listaCodigos;
        private System.Data.OleDb.OleDbConnection cnConexion1;
        private System.Data.OleDb.OleDbConnection cnConexion2;
        private Utilidades.Redimensionar objRedimensionar;
        private Utilidades.Colorear objColorear;
        private Utilidades.VariablesIniciales objVariablesIniciales;
        private string strTexto6;
        private string strTexto7;
        private double dblValor1;
        private double dblValor2;
        private string strTexto8;
        private string strTexto9;
        private string strTexto10;
        private Utilidades.Idiomas objIdiomas;
        private long lngValor3;
        private string strTexto11;
        private bool bIndicador7;
        private static frm_Principal instanciaPrincipal;
        private System.ComponentModel.IContainer components;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("fr_cabecera")]
        private System.Windows.Forms.Panel _fr_cabecera;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Bandera")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.PictureBox _Bandera;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("lblTitulo")]
        private System.Windows.Forms.Label _lblTitulo;
        [System.Runtime.CompilerServices.AccessedThroughProperty("frHijo")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Panel _frHijo;
        [System.Runtime.CompilerServices.AccessedThroughProperty("fr_SeparacionH1")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Panel _fr_SeparacionH1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtcodigo")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtcodigo;
        [System.Runtime.CompilerServices.AccessedThroughProperty("lblCodigo")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _lblCodigo;
        [System.Runtime.CompilerServices.AccessedThroughProperty("fr_botones")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Panel _fr_botones;
        [System.Runtime.CompilerServices.AccessedThroughProperty("ImagenTitulo")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _ImagenTitulo;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("LblInfo_Zoom1")]
        private System.Windows.Forms.Label _LblInfo_Zoom1;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("LblInfo_Zoom4")]
        private System.Windows.Forms.Label _LblInfo_Zoom4;
        [System.Runtime.CompilerServices.AccessedThroughProperty("LblInfo_Zoom3")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _LblInfo_Zoom3;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("LblInfo_Zoom2")]
        private System.Windows.Forms.Label _LblInfo_Zoom2;
        [System.Runtime.CompilerServices.AccessedThroughProperty("lblInfo_bandera")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _lblInfo_bandera;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmd_Ayuda")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmd_Ayuda;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmd_Salir")]
        private System.Windows.Forms.Button _cmd_Salir;
        [System.Runtime.CompilerServices.AccessedThroughProperty("tmrIdiomas")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Timer _tmrIdiomas;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Frame4")]
        private System.Windows.Forms.Panel _Frame4;
        [System.Runtime.CompilerServices.AccessedThroughProperty("lbIdiomas")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.ListBox _lbIdiomas;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("fr_Zoom4")]
        private System.Windows.Forms.Button _fr_Zoom4;
        [System.Runtime.CompilerServices.AccessedThroughProperty("fr_Zoom3")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _fr_Zoom3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("fr_Zoom2")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _fr_Zoom2;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("fr_Zoom1")]
        private System.Windows.Forms.Button _fr_Zoom1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("picFoto")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.PictureBox _picFoto;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("ch_Etiquetas")]
        private System.Windows.Forms.CheckBox _ch_Etiquetas;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label23")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _Label23;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("dpFechaAlta")]
        private System.Windows.Forms.DateTimePicker _dpFechaAlta;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cbSexo")]
        private System.Windows.Forms.ComboBox _cbSexo;
        [System.Runtime.CompilerServices.AccessedThroughProperty("dpCumpleaños")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DateTimePicker _dpCumpleaños;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtNIF")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtNIF;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label22")]
        private System.Windows.Forms.Label _Label22;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtUltimaVisita")]
        private System.Windows.Forms.TextBox _txtUltimaVisita;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label20")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _Label20;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label21")]
        private System.Windows.Forms.Label _Label21;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label18")]
        private System.Windows.Forms.Label _Label18;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label19")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _Label19;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTarjeta")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtTarjeta;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label16")]
        private System.Windows.Forms.Label _Label16;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAtendidoPor")]
        private System.Windows.Forms.TextBox _txtAtendidoPor;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label17")]
        private System.Windows.Forms.Label _Label17;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label9")]
        private System.Windows.Forms.Label _Label9;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtRecomendadoPor")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtRecomendadoPor;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label15")]
        private System.Windows.Forms.Label _Label15;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTlfFijo")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtTlfFijo;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label13")]
        private System.Windows.Forms.Label _Label13;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtCP")]
        private System.Windows.Forms.TextBox _txtCP;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label14")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _Label14;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtProvincia")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtProvincia;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label11")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _Label11;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPoblacion")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtPoblacion;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label12")]
        private System.Windows.Forms.Label _Label12;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtDireccion")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtDireccion;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label10")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _Label10;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtEmail")]
        private System.Windows.Forms.TextBox _txtEmail;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label8")]
        private System.Windows.Forms.Label _Label8;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTlfMovil")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtTlfMovil;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label6")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _Label6;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Panel1")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Panel _Panel1;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("pnlDocumentos")]
        private System.Windows.Forms.Panel _pnlDocumentos;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("lblDocumentos")]
        private System.Windows.Forms.Label _lblDocumentos;
        [System.Runtime.CompilerServices.AccessedThroughProperty("gridDocumentos")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridView _gridDocumentos;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdSubirDocumento")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdSubirDocumento;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdCerrarDocumentos")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdCerrarDocumentos;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdMostrarDocumentos")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdMostrarDocumentos;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtapellidos")]
        private System.Windows.Forms.TextBox _txtapellidos;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtnombre")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtnombre;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label2")]
        private System.Windows.Forms.Label _Label2;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label4")]
        private System.Windows.Forms.Label _Label4;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdHistorialClinico")]
        private System.Windows.Forms.Button _cmdHistorialClinico;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdFichaTecnica")]
        private System.Windows.Forms.Button _cmdFichaTecnica;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdHistorico")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdHistorico;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdSMS")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdSMS;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmddeposito")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmddeposito;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label24")]
        private System.Windows.Forms.Label _Label24;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("grid_Clientes")]
        private System.Windows.Forms.DataGridView _grid_Clientes;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdUltimo")]
        private System.Windows.Forms.Button _cmdUltimo;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdSiguiente")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdSiguiente;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdAnterior")]
        private System.Windows.Forms.Button _cmdAnterior;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdPrimero")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdPrimero;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdContConfi")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdContConfi;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdEliminar")]
        private System.Windows.Forms.Button _cmdEliminar;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdBuscar")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdBuscar;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdNuevo")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdNuevo;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdRecuperar")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdRecuperar;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("lb_Observaciones")]
        private System.Windows.Forms.DataGridView _lb_Observaciones;
        [System.Runtime.CompilerServices.AccessedThroughProperty("fm_boton")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Panel _fm_boton;
        [System.Runtime.CompilerServices.AccessedThroughProperty("lblMensajeEliminar")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _lblMensajeEliminar;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdCancelar")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdCancelar;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdAceptar")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdAceptar;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdNuevaObservacion")]
        private System.Windows.Forms.Button _cmdNuevaObservacion;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdModificarObservacion")]
        private System.Windows.Forms.Button _cmdModificarObservacion;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtDescuento")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.MaskedTextBox _txtDescuento;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtObservaciones")]
        private System.Windows.Forms.TextBox _txtObservaciones;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("frModObsCaja")]
        private System.Windows.Forms.Panel _frModObsCaja;
        [System.Runtime.CompilerServices.AccessedThroughProperty("frModObs")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Panel _frModObs;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdCancelarMod")]
        private System.Windows.Forms.Button _cmdCancelarMod;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdAceptarMod")]
        private System.Windows.Forms.Button _cmdAceptarMod;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label5")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _Label5;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtobs")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtobs;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label3")]
        private System.Windows.Forms.Label _Label3;
        [System.Runtime.CompilerServices.AccessedThroughProperty("FrameDeposito")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Panel _FrameDeposito;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdAceptarDinDep")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdAceptarDinDep;
        [System.Runtime.CompilerServices.AccessedThroughProperty("lbl_desactivar")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _lbl_desactivar;
        [System.Runtime.CompilerServices.AccessedThroughProperty("lbl_depositodisponible")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _lbl_depositodisponible;
        [System.Runtime.CompilerServices.AccessedThroughProperty("lblCliente")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _lblCliente;
        [System.Runtime.CompilerServices.AccessedThroughProperty("lbl_intro")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _lbl_intro;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdCancelarDinDep")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdCancelarDinDep;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("CodigoCliente")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _CodigoCliente;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Nombre")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _Nombre;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Apellidos")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _Apellidos;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdMascota")]
        private System.Windows.Forms.Button _cmdMascota;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("imgWA")]
        private System.Windows.Forms.PictureBox _imgWA;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPiso")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtPiso;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label7")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _Label7;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtPuerta")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtPuerta;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label1")]
        private System.Windows.Forms.Label _Label1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtNumero")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.TextBox _txtNumero;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label25")]
        private System.Windows.Forms.Label _Label25;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("PanelCitas")]
        private System.Windows.Forms.Panel _PanelCitas;
        [System.Runtime.CompilerServices.AccessedThroughProperty("gridResumen")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridView _gridResumen;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label27")]
        private System.Windows.Forms.Label _Label27;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdWhatsApp")]
        private System.Windows.Forms.Button _cmdWhatsApp;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdEmail")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdEmail;
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdCitasPendientes")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Button _cmdCitasPendientes;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdBonos")]
        private System.Windows.Forms.Button _cmdBonos;
        [System.Runtime.CompilerServices.AccessedThroughProperty("dtpDesde")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DateTimePicker _dtpDesde;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("cmdCerrarCitas")]
        private System.Windows.Forms.Button _cmdCerrarCitas;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label28")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _Label28;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Label26")]
        private System.Windows.Forms.Label _Label26;
        [System.Runtime.CompilerServices.AccessedThroughProperty("dtpHasta")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DateTimePicker _dtpHasta;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("chkSMS")]
        private System.Windows.Forms.CheckBox _chkSMS;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("chkWA")]
        private System.Windows.Forms.CheckBox _chkWA;
        [System.Runtime.CompilerServices.AccessedThroughProperty("BotonAyuda1")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private BotonAyuda.BotonAyuda _BotonAyuda1;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Fecha")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _Fecha;
        [System.Runtime.CompilerServices.AccessedThroughProperty("Hora")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _Hora;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Empleado")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _Empleado;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Servicio")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _Servicio;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("Duracion")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _Duracion;
        [System.Runtime.CompilerServices.AccessedThroughProperty("numcita")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _numcita;
        [System.Runtime.CompilerServices.AccessedThroughProperty("enviarsms")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewCheckBoxColumn _enviarsms;
        [System.Runtime.CompilerServices.AccessedThroughProperty("lblDinDepActivado")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _lblDinDepActivado;
        [System.Runtime.CompilerServices.AccessedThroughProperty("lblSaldoDinDep")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _lblSaldoDinDep;
        [System.Runtime.CompilerServices.AccessedThroughProperty("lblDll")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.Label _lblDll;
        [System.Runtime.CompilerServices.AccessedThroughProperty("rbExtranjero")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.RadioButton _rbExtranjero;
        [System.Runtime.CompilerServices.AccessedThroughProperty("rbNacional")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.RadioButton _rbNacional;
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        [System.Runtime.CompilerServices.AccessedThroughProperty("colFechaDocumento")]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colFechaDocumento;
        [System.Runtime.CompilerServices.AccessedThroughProperty("colNombreDocumento")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewLinkColumn _colNombreDocumento;
        [System.Runtime.CompilerServices.AccessedThroughProperty("colBorrarDocumento")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewImageColumn _colBorrarDocumento;
        [System.Runtime.CompilerServices.AccessedThroughProperty("colImprimirDocumento")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewButtonColumn _colImprimirDocumento;
        [System.Runtime.CompilerServices.AccessedThroughProperty("colRutaDocumento")]
        [System.Diagnostics.DebuggerBrowsable(System.Diagnostics.DebuggerBrowsableState.Never)]
        private System.Windows.Forms.DataGridViewTextBoxColumn _colRutaDocumento;

        public void mMiniVentana()
        {
            Utilidades.Utilidades1.mPosicionControles(this, 100, 0, 10, 0);
            return;
        }
    }
}
