''' <summary>
''' Los datos del informe de frmGrafico: las tablas Informes y SubInformes de ConfRegional.mdb, que GuardarDatos
''' llena antes de abrirlo. El DataSet tipado de esta parte no está en los ficheros (045 guarda sólo un trozo del
''' suyo, sin constructor ni columnas y con los nombres de columna ocultos); cada tabla toma sus columnas al llenarse.
''' </summary>
Public Class InformesDataSet
    Inherits DataSet
    Public ReadOnly Property Informes As DataTable = Tables.Add("Informes")
    Public ReadOnly Property SubInformes As DataTable = Tables.Add("SubInformes")
End Class
