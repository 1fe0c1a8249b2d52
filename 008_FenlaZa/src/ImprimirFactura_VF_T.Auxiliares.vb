' Lo que usa la impresión de facturas (ImprimirFactura_VF_T): los nombres con que sus ficheros muestran el
' informe (es iniciarInforme), la conexión que leen con otros nombres y los textos de importes e impuestos.
Partial Public Class ImprimirFactura_VF_T

    ''' <summary>Todas las partes de la clase leen la conexión que abre el constructor (genFunciones).</summary>
    Private Sub CompartirConexion()
        oConexionNet = genFunciones
        cnn = genFunciones
        miConexionBD = genFunciones
        con = genFunciones
        cn = genFunciones
        conAdoGeneral = genFunciones
        conexion = genFunciones
    End Sub

    Private Sub MostrarFactura(formato As String)
        iniciarInforme(formato)
    End Sub
    Private Sub MostrarListado(formato As String)
        iniciarInforme(formato)
    End Sub
    Private Sub MostrarReport(formato As String)
        iniciarInforme(formato)
    End Sub
    Private Sub AbrirInforme(formato As String)
        iniciarInforme(formato)
    End Sub
    Private Sub ImprimirComp(formato As String)
        iniciarInforme(formato)
    End Sub
    Private Sub salida(formato As String)
        iniciarInforme(formato)
    End Sub

    ''' <summary>El formato de los importes: tantos decimales como la moneda y su código, p. ej. "#,##0.00 EUR".</summary>
    Private Function ObtenTexto_FormatoDecimal(decimales As Long, moneda As String) As String
        Return "#,##0" & If(decimales > 0, "." & New String("0"c, CInt(decimales)), "") & " " & moneda
    End Function

    ''' <summary>Los vencimientos pendientes de la factura en la tabla de líneas dada (fecha e importe, uno por línea).</summary>
    Private Function ObtenerVencimientosFacturaPendiente(numero As Long, tabla As String) As String
        Dim texto As String = ""
        Dim filas As New DataTable
        Using orden As New Npgsql.NpgsqlCommand("SELECT FechaVencimiento, Importe FROM " & tabla & " WHERE idFactura = @numero AND Pagado=0 ORDER BY FechaVencimiento", cnn._conexion)
            orden.Parameters.AddWithValue("numero", numero)
            Call New Npgsql.NpgsqlDataAdapter(orden).Fill(filas)
        End Using
        Dim lector As DataTableReader = filas.CreateDataReader()
        While lector.Read
            texto &= Format(lector("FechaVencimiento"), "dd/MM/yyyy") & ": " & Format(lector("Importe"), "#,##0.00") & vbNewLine
        End While
        lector.Close()
        Return texto
    End Function

    ''' <summary>El impuesto de la línea: su nombre y su porcentaje, p. ej. "IVA 21%".</summary>
    Private Function ObtenerTextoImpuesto(nombre As Object, porcentaje As Object) As String
        Return Trim(If(IsDBNull(nombre), "", CStr(nombre)) & " " & If(IsDBNull(porcentaje), "", CStr(porcentaje) & "%"))
    End Function

    ''' <summary>El número de factura como se ve: empresa y número separados por un guion.</summary>
    Private Function formatearFacNumeroVentaVisualizacion(empresa As Object, numero As Object) As String
        Return CStr(empresa) & "-" & CStr(numero)
    End Function

    ''' <summary>Entrada o salida según el signo del importe.</summary>
    Private Function IngSalSing(importe As Object, signo As Object) As String
        Return If(CStr(signo) = "-" OrElse Val(importe) < 0, "Salida", "Entrada")
    End Function

    Private Function NumeroALetra(numero As Double, moneda As String) As String
        Return ImporteEnLetras(numero) & " " & moneda
    End Function

    Private Function NumerosALetras(numero As Object, signo As Object) As String
        Return If(CStr(signo) = "-", "menos ", "") & ImporteEnLetras(Math.Abs(CDbl(numero)))
    End Function

    ''' <summary>El importe en letras, en castellano: la parte entera y los céntimos, p. ej. 21,50 da "veintiuno con cincuenta".</summary>
    Private Shared Function ImporteEnLetras(importe As Double) As String
        Dim entero As Long = CLng(Math.Floor(Math.Abs(importe)))
        Dim centimos As Integer = CInt(Math.Round((Math.Abs(importe) - entero) * 100))
        Return EnLetras(entero) & If(centimos > 0, " con " & EnLetras(centimos), "")
    End Function

    Private Shared Function EnLetras(n As Long) As String
        Dim unidades() As String = {"cero", "uno", "dos", "tres", "cuatro", "cinco", "seis", "siete", "ocho", "nueve", "diez", "once", "doce", "trece", "catorce",
            "quince", "dieciséis", "diecisiete", "dieciocho", "diecinueve", "veinte", "veintiuno", "veintidós", "veintitrés", "veinticuatro", "veinticinco",
            "veintiséis", "veintisiete", "veintiocho", "veintinueve"}
        Dim decenas() As String = {"", "", "", "treinta", "cuarenta", "cincuenta", "sesenta", "setenta", "ochenta", "noventa"}
        Dim centenas() As String = {"", "ciento", "doscientos", "trescientos", "cuatrocientos", "quinientos", "seiscientos", "setecientos", "ochocientos", "novecientos"}
        If n < 30 Then Return unidades(CInt(n))
        If n < 100 Then Return decenas(CInt(n \ 10)) & If(n Mod 10 > 0, " y " & unidades(CInt(n Mod 10)), "")
        If n = 100 Then Return "cien"
        If n < 1000 Then Return centenas(CInt(n \ 100)) & If(n Mod 100 > 0, " " & EnLetras(n Mod 100), "")
        If n < 1000000 Then Return If(n \ 1000 = 1, "mil", EnLetras(n \ 1000) & " mil") & If(n Mod 1000 > 0, " " & EnLetras(n Mod 1000), "")
        Return If(n \ 1000000 = 1, "un millón", EnLetras(n \ 1000000) & " millones") & If(n Mod 1000000 > 0, " " & EnLetras(n Mod 1000000), "")
    End Function
End Class
