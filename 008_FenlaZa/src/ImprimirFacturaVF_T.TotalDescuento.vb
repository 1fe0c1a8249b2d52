' Reads a delivery note's discount amount from the Facturas table in the schema named by inCajaPV,
' using the shared connection field, and returns it as text.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data

Partial Public Class ImprimirFacturaVF_T

    ''' <summary>
    ''' Must be assigned before fnObtenerTotalDescuento runs, since the query goes through it.
    ''' </summary>
    Private cConexionNet As ConexionNet




    Private Function fnObtenerTotalDescuento(inAlbaran As Long, inCajaPV As String) As String
        ' Stays empty when no matching row exists.
        fnObtenerTotalDescuento = ""

        ' The self-join keeps only the matching row with no later FacturaID, so the newest
        ' nonzero, zero-unit line wins.
        Dim sSQL As String = "SELECT Facturas.Importe FROM " & inCajaPV & ".Facturas LEFT JOIN " & inCajaPV & ".Facturas AS Posterior ON Posterior.Alb = Facturas.Alb AND Posterior.Importe <> 0 AND Posterior.UnidadesVenta = 0 AND Posterior.FacturaID > Facturas.FacturaID WHERE Posterior.FacturaID IS NULL AND Facturas.Importe <> 0 AND Facturas.UnidadesVenta = 0 AND " & inCajaPV & ".Facturas.Alb = " & inAlbaran

        Dim myReader As DataTableReader = cConexionNet.ConsultaBD_DataTableReader(sSQL)
        If myReader.Read Then
            fnObtenerTotalDescuento = CStr(myReader("Importe"))

            ' Any Importe text containing "off", in any case, becomes "0.01".
            If LCase(fnObtenerTotalDescuento).Contains("off") Then
                fnObtenerTotalDescuento = "0.01"
            End If

            myReader.Close()
        End If

    End Function


End Class
