''' <summary>
''' Pide el intervalo de los correos enviados que se van a ver: FechaInicio a FechaFin (por omisión, del día 1 del mes a hoy).
''' </summary>
Public Class FrmFechas
    Inherits FormularioMenu

    Friend ReadOnly dtpDesde As DateTimePicker = Campo("Desde", New DateTimePicker With {.Format = DateTimePickerFormat.Short})
    Friend ReadOnly dtpHasta As DateTimePicker = Campo("Hasta", New DateTimePicker With {.Format = DateTimePickerFormat.Short})

    Public Sub New(conexion As OleDbConnection, ancho As Double, alto As Double, disco As String, proc As String)
        MyBase.New(conexion, ancho, alto, disco, proc)
        Text = "Correos enviados"
        dtpDesde.Value = Date.Today.AddDays(1 - Date.Today.Day)
        dtpHasta.Value = Date.Today
        AcceptButton = Boton("Aceptar", Sub() DialogResult = DialogResult.OK)
        CancelButton = Boton("Cancelar", Sub() DialogResult = DialogResult.Cancel)
        Preparar()
    End Sub

    Public ReadOnly Property FechaInicio As Date
        Get
            Return dtpDesde.Value.Date
        End Get
    End Property

    Public ReadOnly Property FechaFin As Date
        Get
            Return dtpHasta.Value.Date
        End Get
    End Property
End Class
