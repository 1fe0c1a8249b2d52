' Builds the printable data for a customer quote and looks up line references by document type.
' CrearPresupuesto reads the quote header, then the customer's type '1' address when a customer is
' linked, then every quote line, producing one DatosListados per line. Each row repeats the
' header, address and class-level texts, then gets translated captions. The rows are stored in
' listaResultado before ImprimirFacturaPDF is called with "Presupuesto". ObtenerReferenciaCliente
' picks the line table from a document-type code and returns that line's referencia.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports ThoughtWorks.QRCode.Codec
Imports System.Data
Imports Microsoft.Reporting.WinForms

Partial Public Class ImprimirFactura_T

    ''' <summary>
    ''' These class-level texts are copied unchanged into every row by CrearPresupuesto and are not
    ''' assigned in this file, so they need values before it runs.
    ''' </summary>
    Private texto35 As String
    Private texto1 As String
    Private texto2 As String
    Private nifCliente As String
    Private texto3 As String
    Private texto26 As String
    Private codigoPostal As String
    Private nombreCliente As String

    ''' <summary>
    ''' When True, rows show the net price and a no-discount caption; when False, gross price plus
    ''' discount and a discount caption.
    ''' </summary>
    Private obsComprobarImp As Boolean

    ''' <summary>
    ''' numero is the quote ID and is used both for the header query and as the line filter.
    ''' </summary>
    Public Sub CrearPresupuesto(numero As Long)

        Dim listaResultadoAux As New List(Of DatosListados)

        Dim query As String = ""
        Dim dr As DataTableReader
        Dim fecha As Date
        Dim importeTotalFila As Double
        Dim poblacion As String = ""
        Dim provincia As String = ""
        Dim pais As String = ""
        Dim telefono As String = ""
        Dim email As String = ""
        Dim direccion As String = ""

        ' If no quote has this ID, fecha keeps the default Date, the total and address stay empty,
        ' and the line query still runs.
        query = "select VP.*, CS.codigo CodigoSerie, CS.nombre NombreSerie from VEN_PRESUPUESTOCLI as VP inner join GEN_SERIES as GS on VP.IDSERIE=GS.ID " _
             + " inner join CAJ_SERIES as CS on GS.CODIGO=CS.CODIGO where VP.ID=" & numero

        dr = conexion.ConsultaBD_DataTableReader(query)

        If dr.Read Then
            fecha = dr("FECHA")

            ' A NULL header total is shown as 0 rather than failing the Double conversion.
            If IsDBNull(dr("TOTAL")) Then
                importeTotalFila = 0
            Else
                importeTotalFila = dr("TOTAL")
            End If

            ' The header reader is replaced by the address reader here, so no header column can be
            ' read after this point.
            If dr("IDENTIDADCLIENTE") > 0 Then

                ' DIRECCION is the street number, trimmed, then a space and the street name. Only
                ' the first address row returned is used.
                query = "select  rtrim(cast (B.NUMEROCAMPO AS CHAR VARYING ) ) ||' ' || B.NOMBRECAMPO as DIRECCION ,B.* from GEN_ENTIDADESDIRECCIONES as B where B.TIPO='1' and B.IDENTIDAD=" & dr("IDENTIDADCLIENTE")
                dr = conexion.ConsultaBD_DataTableReader(query)

                If dr.Read Then

                    ' For ZIPCODE 28001 and CITY Madrid this gives "28001 Madrid". Unlike the
                    ' fields below, it has no NULL check.
                    poblacion = dr("ZIPCODE") & " " & dr("CITY")
                    provincia = IIf(IsDBNull(dr("STATE")), "", dr("STATE"))
                    pais = IIf(IsDBNull(dr("COUNTRY")), "", dr("COUNTRY"))
                    telefono = IIf(IsDBNull(dr("PHONE")), "", dr("PHONE"))
                    email = IIf(IsDBNull(dr("EMAIL")), "", dr("EMAIL"))
                    direccion = IIf(IsDBNull(dr("DIRECCION")), "", dr("DIRECCION"))

                End If
            End If
        End If

        ' CARGO LA LISTA DE DATOS A IMPRIMIR
        query = "select A.* from VEN_LINEASPRESUPUESTOCLI as A where A.IDPRESUPUESTOCLI=" & numero
        dr = conexion.ConsultaBD_DataTableReader(query)

        Dim dato As DatosListados

        While dr.Read

            dato = New DatosListados

            dato.Texto1 = texto1
            ' With a customer name this is "name - NIF"; with an empty name it is only the NIF.
            dato.Texto2 = IIf(nombreCliente <> "", nombreCliente & " - " & nifCliente, nifCliente)

            dato.Texto20 = IIf(nombreCliente <> "", nombreCliente & " - ", "")

            dato.Texto3 = texto2
            dato.Texto4 = texto3
            dato.Texto5 = texto26

            dato.Texto6 = poblacion
            ' The prefix is always added, so an empty codigoPostal prints "CP: ".
            dato.Texto11 = "CP: " & codigoPostal

            dato.Texto12 = pais
            dato.Texto13 = ""
            dato.Texto14 = provincia
            dato.Texto15 = direccion
            dato.Texto16 = telefono
            dato.Texto17 = email

            dato.Fecha1 = fecha
            dato.Numerico1 = numero

            dato.Texto9 = dr("REFERENCIAARTICULO")

            dato.Numerico4 = dr("UNIDADESPEDIDAS")
            dato.Numerico5 = dr("TOTAL")
            dato.Numerico20 = dr("TOTALLINEA")

            ' The whole-quote total is repeated on every line row.
            dato.Numerico21 = importeTotalFila

            dato.Numerico3 = dr("PRECIOBRUTOSINIVA")

            If obsComprobarImp Then
                dato.Numerico2 = dr("PRECIONETOSINIVA")
                dato.Texto29 = "No aplicamos descuento comercial"
            Else
                ' The shown price is gross plus the DESCUENTO column, for example 10 + 5 = 15.
                dato.Numerico2 = dr("PRECIOBRUTOSINIVA") + dr("DESCUENTO")
                dato.Texto29 = "% descuento: "
            End If

            dato.Numerico6 = dr("BULTOS")

            dato.Texto35 = texto35

            listaResultadoAux.Add(dato)

        End While

        ' Captions are set only after all rows exist, so every row gets the same translated texts;
        ' a row's Texto29 keeps the discount text set above.
        For Each registro As DatosListados In listaResultadoAux

            registro.Texto27 = Principal.traducirTexto(conexion, "Referencia Artículo")
            registro.Texto28 = Principal.traducirTexto(conexion, "Descripción Producto")
            If registro.Texto29 = "" Then registro.Texto29 = Principal.traducirTexto(conexion, "Motivo Piezas")
            registro.Texto30 = Principal.traducirTexto(conexion, "Num Factura")
            registro.Texto31 = Principal.traducirTexto(conexion, "Num Pedido Mig")
            registro.Texto32 = Principal.traducirTexto(conexion, "Num Pedido SAP")
            registro.Texto33 = Principal.traducirTexto(conexion, "Num Ticket")
            registro.Texto21 = Principal.traducirTexto(conexion, "Uds.")
            registro.Texto22 = Principal.traducirTexto(conexion, "Precio")
            registro.Texto23 = Principal.traducirTexto(conexion, "Dto.")
            registro.Texto24 = Principal.traducirTexto(conexion, "Total")
            registro.Texto44 = Principal.traducirTexto(conexion, "Descuento Global")
            registro.Texto36 = Principal.traducirTexto(conexion, "Datos Factura")
            registro.Texto37 = Principal.traducirTexto(conexion, "Fecha")
            registro.Texto38 = Principal.traducirTexto(conexion, "Factura")
            registro.Texto39 = Principal.traducirTexto(conexion, "Cliente")
            registro.Texto40 = Principal.traducirTexto(conexion, "Dirección Entrega")
            registro.Texto41 = Principal.traducirTexto(conexion, "Cod. Postal")
            registro.Texto42 = Principal.traducirTexto(conexion, "Población")
            registro.Texto43 = Principal.traducirTexto(conexion, "Provincia")

        Next

        ' The class-level list is replaced rather than appended to, so rows from an earlier
        ' document do not carry over.
        listaResultado = listaResultadoAux

        ImprimirFacturaPDF("Presupuesto")

    End Sub

    ''' <summary>
    ''' Returns an empty string when the line ID matches no row or its referencia is NULL.
    ''' </summary>
    Private Function ObtenerReferenciaCliente(ByVal numLinea As Long, ByVal tipoDocumento As String) As String

        Dim referencia = ""

        ' Any tipoDocumento not matched below, including Nothing, falls back to the customer order
        ' lines table.
        Dim tabla As String = " VEN_LINEASPEDIDOCLI "
        Dim query As String
        Dim dr As DataTableReader

        Select Case tipoDocumento

            Case "FRAC_PRESUPUESTO"
                tabla = " VEN_LINEASPRESUPUESTOCLI "

            Case "FRAC_ALBARAN", "FRAC_DEVOLUCION", "FRAC_NOCONFORME", "ALBARAN", "DEVOLUCION"
                tabla = " FRA_LINEASALBARANCLI "

            Case "FRAC_FACTURA", "FACTURA", "FRAC_RECTIFICATIVA"
                tabla = " FRA_LINEASFACTURACLI "

            Case "FRAC_TICKET", "TICKET"
                tabla = " CAJ_LINEASTICKET "

        End Select

        ' The table names are padded with spaces so the concatenation keeps "from" and "where" as
        ' separate SQL words.
        query = "select referencia from " & tabla _
                    & " where id=" & numLinea

        dr = conexion.ConsultaBD_DataTableReader(query)

        If dr.Read Then

            If Not IsDBNull(dr("referencia")) Then referencia = dr("referencia")

        End If

        Return referencia

    End Function

End Class
