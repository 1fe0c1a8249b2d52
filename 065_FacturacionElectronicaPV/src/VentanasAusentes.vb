' Ventanas que abren frmDatosVF y las cajas y no están en ninguna carpeta: la ayuda de VeriFactu, la información de IVA, los datos
' del certificado, la comprobación con Hacienda, la activación de impuestos, el aviso de cliente incompleto y el bono
' Denda. Cada una es la ventana ModuloAusente de stubs/ModulosAusentes, que dice que el módulo no está.

Public Class frmAyudaVF
    Inherits ModuloAusente
    Public Sub New(ByVal bd As Object)
        MyBase.New("Ayuda de VeriFactu")
    End Sub
End Class

Public Class frmInfoIva
    Inherits ModuloAusente
    Public Sub New(ByVal bd As Object, ByVal canarias As Boolean)
        MyBase.New("Información de IVA")
    End Sub
End Class

Public Class frmDatosCertificado
    Inherits ModuloAusente
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idioma As String, ByVal ubicacion As Point, ByVal tamaño As Size,
                   ByVal certificado As String, ByVal clave As String, ByVal otro As Boolean)
        MyBase.New("Datos del certificado")
    End Sub
End Class

Public Class frmComprobarVF
    Inherits ModuloAusente
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idioma As String, ByVal ubicacion As Point, ByVal tamaño As Size,
                   ByVal nombre As String, ByVal nif As String, ByVal tipo As String, ByVal certificado As String, ByVal clave As String, ByVal modo As String, ByVal modoPrueba As Boolean)
        MyBase.New("Comprobación de VeriFactu")
    End Sub
End Class

Public Class frmActivarVF
    Inherits ModuloAusente
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idioma As String, ByVal ubicacion As Point, ByVal tamaño As Size,
                   ByVal canarias As Boolean, ByVal otro As Boolean, ByVal melilla As Boolean)
        MyBase.New("Activar impuestos de VeriFactu")
    End Sub
End Class

''' <summary>El aviso de cliente con datos fiscales incompletos que abren las cajas (020, 038, 059) antes de facturar.</summary>
Public Class frmAvisoClienteIncompleto
    Inherits ModuloAusente
    Public Sub New(ByVal conexion As Object, ByVal dato1 As Object, ByVal dato2 As Object, ByVal dato3 As Object, ByVal ubicacion As Point, ByVal tamaño As Size, ByVal cliente As Object)
        MyBase.New("Aviso de cliente incompleto")
    End Sub
End Class

''' <summary>El bono de comercio (Bono Denda) que piden las cajas 038 y 061 al cobrar; sin él no hay importe de bono.</summary>
Public Class frmBonoDenda
    Inherits ModuloAusente
    Public ReadOnly Property importeBonoDenda As Double = 0
    Public Sub New(ByVal conexion As Object, ByVal dato1 As Object, ByVal dato2 As Object, ByVal dato3 As Object, ByVal ubicacion As Point, ByVal tamaño As Size)
        MyBase.New("Bono Denda")
    End Sub
End Class
