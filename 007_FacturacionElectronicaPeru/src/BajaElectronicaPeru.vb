' Turns one voided-document record into a pipe-delimited line and appends it to a text file in a
' given folder. The constructor stores the header values. GenerarDocumento copies them into a
' BajaPeru.Cabecera, flattens it with crearCadena and writes it through crearArchivoTexto.
' GeneraraCadena builds the same line and returns it without writing anything.
Imports FacturacionElectronicaPeru.PagoPeru
Imports System.IO
Imports FirmaXadesNet
Public Class BajaElectronicaPeru

    Dim _fecGeneracion As String
    Dim _fecComunicacion As String
    Dim _tipDocBaja As String
    Dim _numDocBaja As String
    Dim _desMotivoBaja As String
    Dim _emisor As EmisorPV
    Dim _carpeta As String

    Sub New(fecGeneracion As String, fecComunicacion As String, tipDocBaja As String, numDocBaja As String, desMotivoBaja As String, emisor As EmisorPV, carpeta As String)
        Me._fecGeneracion = fecGeneracion
        Me._fecComunicacion = fecComunicacion
        Me._tipDocBaja = tipDocBaja
        Me._numDocBaja = numDocBaja
        Me._desMotivoBaja = desMotivoBaja
        Me._emisor = emisor
        Me._carpeta = carpeta
    End Sub

    Public Sub GenerarDocumento()

        Dim documentoElectronico As New BajaPeru.DocumentoElectronico
        Dim cabecera As New BajaPeru.Cabecera
        cabecera.fecGeneracion = Me._fecGeneracion
        cabecera.fecComunicacion = Me._fecComunicacion
        cabecera.tipDocBaja = Me._tipDocBaja
        cabecera.numDocBaja = Me._numDocBaja
        cabecera.desMotivoBaja = Me._desMotivoBaja

        documentoElectronico.cabecera = cabecera


        ' The name uses today's date rather than _fecGeneracion, giving issuer-yyyyMMdd-number
        ' plus ".txt".
        Dim nomArchivo As String = Me._emisor.Identificacion_Numero & "-" & Date.Now.ToString("yyyyMMdd") & "-" & Me._numDocBaja

        Me.crearArchivoTexto(nomArchivo & ".txt", Me.crearCadena(documentoElectronico.cabecera))

    End Sub
    Public Function crearCadena(obj As Object) As String
        Dim cadena As String = ""
        Dim tipo As Type = obj.GetType
        Dim propiedades() As Reflection.PropertyInfo = tipo.GetProperties()

        For Each pi In propiedades
            ' Every public property value is followed by "|", so values A and B give "A|B|", with
            ' a trailing pipe. A property holding Nothing makes ToString throw.
            cadena = cadena & pi.GetValue(obj, Nothing).ToString & "|"
        Next
        Return cadena
    End Function
    Public Function GeneraraCadena() As String

        Dim documentoElectronico As New BajaPeru.DocumentoElectronico
        Dim cabecera As New BajaPeru.Cabecera
        cabecera.fecGeneracion = Me._fecGeneracion
        cabecera.fecComunicacion = Me._fecComunicacion
        cabecera.tipDocBaja = Me._tipDocBaja
        cabecera.numDocBaja = Me._numDocBaja
        cabecera.desMotivoBaja = Me._desMotivoBaja

        documentoElectronico.cabecera = cabecera
        GeneraraCadena = Me.crearCadena(documentoElectronico.cabecera)
    End Function

    Public Sub crearArchivoTexto(ByVal nomArchivo As String, texto As String)
        ' The True argument opens the file in append mode. Repeated calls with the same issuer,
        ' day and number therefore add lines to one file.
        Dim ar As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(_carpeta & "\" & nomArchivo, True)

        ar.WriteLine(texto)
        ar.Close()
    End Sub
End Class
