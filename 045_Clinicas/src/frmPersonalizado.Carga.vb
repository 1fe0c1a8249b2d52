' Reads one settings row keyed by the current employee's codigo, turns each numeric column into a
' Boolean flag, and uses some of those flags to show or hide the form's panels. The Load handler
' calls CargarDatos. CargarDatos queries through BD and fills the eighteen Columnas_* fields from
' the first row, or sets them all to True when no row comes back. It then closes the reader and
' sets visibility on five panels. Empleado and BD must be assigned before the form loads, since
' CargarDatos dereferences both.
Partial Public Class frmPersonalizado
    Inherits System.Windows.Forms.Form

    Private Empleado As Empleado
    Private BD As Utilidades.ConexionBD

    ''' <summary>
    ''' Filled by CargarDatos; each flag is True unless its settings column holds zero.
    ''' </summary>
    Private Columnas_Citas As Boolean
    Private Columnas_Pac As Boolean
    Private Columnas_Usus As Boolean
    Private Columnas_Num_Histo As Boolean
    Private Columnas_Num_CV As Boolean
    Private Columnas_Cups_Diag As Boolean
    Private Columnas_FinHistoria As Boolean
    Private Columnas_Firma As Boolean
    Private Columnas_FinCte As Boolean
    Private Columnas_Legal As Boolean
    Private Columnas_TipoCte As Boolean
    Private Columnas_Edad As Boolean
    Private Columnas_Sms As Boolean
    Private Columnas_Laboral As Boolean
    Private Columnas_Circular As Boolean
    Private Columnas_SistProv As Boolean
    Private Columnas_Med As Boolean
    Private Columnas_Falta As Boolean

    Friend WithEvents PnPacientes As Panel
    Friend WithEvents PnUsuarios As Panel
    Friend WithEvents PnGestionSistema As Panel
    Friend WithEvents PnGestionClinica As Panel
    Friend WithEvents PnCitas As Panel

    Private Sub frmPersonalizado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarDatos()
    End Sub

    ''' <summary>
    ''' Public, so it can be called again to re-read settings and reapply panel visibility while the
    ''' form is open.
    ''' </summary>
    Public Sub CargarDatos()
        Dim TablaDatos As DataTableReader
        ' The employee's codigo is appended to the table name, so each employee reads its own
        ' settings table.
        Dim consulta As String = "SELECT * FROM AjustesClinica" + Empleado.codigo
        TablaDatos = BD.ConsultaBD_DataTableReader(consulta)
        ' Only the first row returned is read; any further rows are ignored.
        If TablaDatos.Read Then
            ' Any nonzero value gives True and only zero gives False, e.g. a stored 2 gives True.
            Columnas_Citas = CBool(IIf(TablaDatos("Columnas_Citas") = 0, False, True))
            Columnas_Pac = CBool(IIf(TablaDatos("Columnas_Lista_Clientes") = 0, False, True))
            Columnas_Usus = CBool(IIf(TablaDatos("Columnas_Lista_Empleados") = 0, False, True))
            Columnas_Num_Histo = CBool(IIf(TablaDatos("Columnas_Numeracion_Historial") = 0, False, True))
            Columnas_Num_CV = CBool(IIf(TablaDatos("Columnas_Numeracion_CV") = 0, False, True))
            Columnas_Cups_Diag = CBool(IIf(TablaDatos("Columnas_Cups_Diag") = 0, False, True))
            Columnas_FinHistoria = CBool(IIf(TablaDatos("Columnas_FinHistoria") = 0, False, True))
            Columnas_Firma = CBool(IIf(TablaDatos("Columnas_Firma") = 0, False, True))
            Columnas_FinCte = CBool(IIf(TablaDatos("Columnas_FinCte") = 0, False, True))
            Columnas_Legal = CBool(IIf(TablaDatos("Columnas_Legal") = 0, False, True))
            Columnas_TipoCte = CBool(IIf(TablaDatos("Columnas_TipoCte") = 0, False, True))
            Columnas_Edad = CBool(IIf(TablaDatos("Colunmas_Edad") = 0, False, True))
            Columnas_Sms = CBool(IIf(TablaDatos("Columnas_EditarSMS") = 0, False, True))
            Columnas_Laboral = CBool(IIf(TablaDatos("Columnas_DatosLaborales") = 0, False, True))
            Columnas_Circular = CBool(IIf(TablaDatos("Columnas_Circular") = 0, False, True))
            Columnas_SistProv = CBool(IIf(TablaDatos("Columnas_SistProv") = 0, False, True))
            Columnas_Med = CBool(IIf(TablaDatos("Columnas_Medico") = 0, False, True))
            Columnas_Falta = CBool(IIf(TablaDatos("Columnas_IngDinero") = 0, False, True))
        Else
            ' With no row, every flag defaults to True, so all five panels end up visible.
            Columnas_Citas = True
            Columnas_Pac = True
            Columnas_Usus = True
            Columnas_Num_Histo = True
            Columnas_Num_CV = True
            Columnas_Cups_Diag = True
            Columnas_FinHistoria = True
            Columnas_Firma = True
            Columnas_FinCte = True
            Columnas_Legal = True
            Columnas_TipoCte = True
            Columnas_Edad = True
            Columnas_Sms = True
            Columnas_Laboral = True
            Columnas_Circular = True
            Columnas_SistProv = True
            Columnas_Med = True
            Columnas_Falta = True
        End If
        ' Closed on both branches once the values are copied into the fields.
        TablaDatos.Close()
        ' Only five flags drive visibility here, paired as these lines fix them, e.g. PnUsuarios
        ' follows Columnas_FinHistoria.
        PnPacientes.Visible = Columnas_Pac
        PnCitas.Visible = Columnas_Citas
        PnGestionClinica.Visible = Columnas_Num_CV
        PnGestionSistema.Visible = Columnas_Cups_Diag
        PnUsuarios.Visible = Columnas_FinHistoria
    End Sub
End Class
