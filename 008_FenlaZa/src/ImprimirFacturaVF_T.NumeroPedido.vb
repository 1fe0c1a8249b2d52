' Reads the OBSERVACION column for one invoice id from a print-form table chosen by the document
' type, and returns that text as the invoice's order number or an empty string.
Imports System.Data.SqlClient
Imports CS_PrimeraClase.ComprobantesElectronicos.FEBaseNet
Imports System.Math
Imports ComprobacionQR_PG
Imports ComprobacionQR_PG.datosComprobacion


Partial Public Class ImprimirFacturaVF_T
    Inherits Form


    ''' <summary>
    ''' Connection used for the lookup; it has to be assigned before ObtieneNroPedidoFactura runs,
    ''' because the function calls it with no Nothing check.
    ''' </summary>
    Private rs_LocalBD As ConexionNet
    Private Function ObtieneNroPedidoFactura(ByVal id_Factura As Long, ByVal nombre_CFE As String) As String
        Dim nroPedidoFactura As String = ""
        ' Default table for any nombre_CFE that matches none of the cases below; it is the same
        ' table as the eFactura case.
        Dim nombre_Tabla_Consultar As String = Const_BASE_COMPLEMENTO & Const_ESQ_TRANSACCIONAL & Public_PrefijoBaseComplemento & "IMP_FACTURA_FORM"

        Select Case nombre_CFE
            Case Const_eFactura
                nombre_Tabla_Consultar = Const_BASE_COMPLEMENTO & Const_ESQ_TRANSACCIONAL & Public_PrefijoBaseComplemento & "IMP_FACTURA_FORM"
            Case Const_eTicket, Const_eTicket_Contingencia, Const_Entrante, Const_eTicket_NC, Const_eTicket_ND
                nombre_Tabla_Consultar = Const_BASE_COMPLEMENTO & Const_ESQ_TRANSACCIONAL & Public_PrefijoBaseComplemento & "IMP_TICKET_FORM"
            Case Const_Saliente, Const_eRemito, Const_eRemito_Contingencia
                nombre_Tabla_Consultar = Const_BASE_COMPLEMENTO & Const_ESQ_TRANSACCIONAL & Public_PrefijoBaseComplemento & "IMP_REMITO_FORM"
            Case Const_ContingenciaIT, Const_eFactura_Contingencia
                nombre_Tabla_Consultar = Const_BASE_COMPLEMENTO & Const_ESQ_TRANSACCIONAL & Public_PrefijoBaseComplemento & "IMP_CONTINGENCIA_FORM"
        End Select

        ' id_Factura is joined into the SQL text as a number, so an id of 125 gives "... WHERE <id
        ' column>= 125".
        Dim sql = "SELECT OBSERVACION FROM " & nombre_Tabla_Consultar & " WHERE " & Const_ID_Factura & "= " & id_Factura

        Dim dt = rs_LocalBD.ConsultaBD_DataTableReader(sql)

        ' Only the first row is read; when no row is found or the value is null, the empty string
        ' is returned.
        If dt.Read() Then
            If Not (IsDBNull(dt(Const_OBSERVACION))) Then
                nroPedidoFactura = dt(Const_OBSERVACION)
            End If
        End If

        Return nroPedidoFactura
    End Function


End Class
