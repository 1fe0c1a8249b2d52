' Loads the main form's invoice-printing check and its scale and barcode options from the
' configuration table. Each setting is first read through getVariableConfig and numToBoolean. A
' direct query on the same variable can then override it when its "valor" column equals
' stringToCodigo("si"). The results go into the shared flags venderConBalanza, codigocode128,
' codigoean13 and codigoean13_nuevo, and from them into the form's check boxes.
Imports System.Drawing.Printing
Imports Utilidades.Funciones
Imports ConfRegional
Imports LocucionVoz.clsLocucion
Imports Utilidades.theme
Imports BotonAyuda
Imports CopiaSeguridad
Imports Utilidades
Imports System
Imports System.Data.SqlClient
Imports Ticket
Imports CambioIdiomas.cambiaIdioma
Imports Avisos
Imports Incidencias
Imports Retiradas
Imports Facturas
Imports Precios
Imports PermisosUsuarios
Imports Visor
Imports FacturacionElectronicaPV
Imports Microsoft.Win32
Imports CodigoBarras
Imports System.Drawing.Imaging
Imports CodigoQR

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkBalanza As CheckBox
    Friend WithEvents check_code128 As CheckBox
    Friend WithEvents check_ean13 As CheckBox

    'Cargamos el check del "Imprimir facturas rectificativas"
    Public Sub CargarCheckFacturasRect()
        ' Two settings feed this one check: this variable sets it first, and FACTURA_SIMPLIFICADA
        ' below can then force it on.
        chkFacturasRect.Checked = numToBoolean(getVariableConfig("SELECT_IMPRIMIR_FACTURA_RECT"))

        'Cargamos si imprimimos factura simplificada o completa
        Dim dtr As DataTableReader = _database.ConsultaBD_DataTableReader(queryVariableConfig("FACTURA_SIMPLIFICADA"), "FACTURA_SIMPLIFICADA")

        ' A missing row, a null or empty valor, or any value other than the coded "si" leaves the
        ' check as set above, so this block can only turn it on, never off.
        If dtr.Read Then
            If IsDBNull(dtr.Item("valor")) = False Then
                If dtr.Item("valor").ToString.Length > 0 Then
                    If dtr.Item("valor").ToString = stringToCodigo("si") = True Then
                        chkFacturasRect.Checked = True
                    End If
                End If
            End If

        End If

        dtr.Close()

    End Sub

    'Cargamos el check de tipo de venta con balanza
    Public Sub CargardatosBalanza()
        Dim consulta As String
        consulta = queryVariableConfig("BALANZA_ACTIVAR")
        venderConBalanza = numToBoolean(getVariableConfig("BALANZA_ACTIVAR"))
        Dim dtr As DataTableReader = _database.ConsultaBD_DataTableReader(queryVariableConfig("BALANZA_ACTIVAR"), "BALANZA_ACTIVAR")

        ' With no row, the value from getVariableConfig is kept; with a row, the row decides in
        ' both directions.
        If dtr.Read = True Then
            If dtr.Item("valor") = stringToCodigo("si") Then
                venderConBalanza = numToBoolean(secuencia_SI)
            Else
                venderConBalanza = numToBoolean(secuencia_NO)
            End If
        End If
        dtr.Close()

        'cargamos si existe o no la variable y si existe y esta a si.
        If venderConBalanza Then
            chkBalanza.Checked = secuencia_SI
        Else
            chkBalanza.Checked = secuencia_NO
        End If

        ' CODE128 comes only from getVariableConfig; no row is read for it here.
        consulta = queryVariableConfig("CODE128")
        codigocode128 = numToBoolean(getVariableConfig("CODE128"))

        consulta = queryVariableConfig("EAN13")
        codigoean13 = numToBoolean(getVariableConfig("EAN13"))
        dtr = _database.ConsultaBD_DataTableReader(consulta, "EAN13")

        ' A coded "si" on EAN13 turns on all three barcode flags, not just codigoean13.
        If dtr.Read Then
            If dtr.Item("valor") = stringToCodigo("si") Then
                codigoean13_nuevo = numToBoolean(secuencia_SI)
                codigoean13 = numToBoolean(secuencia_SI)
                codigocode128 = numToBoolean(secuencia_SI)
            End If
        End If
        dtr.Close()


        consulta = queryVariableConfig("EAN13_NUEVO")
        ' This overwrites any codigoean13_nuevo set true by the EAN13 block, so only EAN13_NUEVO's
        ' own setting or row keeps it true.
        codigoean13_nuevo = numToBoolean(getVariableConfig("EAN13_NUEVO"))
        dtr = _database.ConsultaBD_DataTableReader(consulta, "EAN13_NUEVO")

        If dtr.Read Then
            If dtr.Item("valor") = stringToCodigo("si") Then
                codigoean13_nuevo = numToBoolean(secuencia_SI)
                codigoean13 = numToBoolean(secuencia_SI)
                codigocode128 = numToBoolean(secuencia_SI)
            End If
        End If

        dtr.Close()

        ' codigoean13_nuevo ticks all three boxes; otherwise codigoean13 ticks only check_ean13
        ' and clears the other two; with both false the boxes stay as they were. Example: EAN13
        ' row "si" and EAN13_NUEVO off gives codigocode128 true, yet check_code128 is unchecked.
        If codigoean13_nuevo Then
            check_code128.Checked = numToBoolean(secuencia_SI)
            check_ean13.Checked = numToBoolean(secuencia_SI)
            chk_ean13_nuevo.Checked = numToBoolean(secuencia_SI)
        Else
            If codigoean13 Then
                check_code128.Checked = numToBoolean(secuencia_NO)
                check_ean13.Checked = numToBoolean(secuencia_SI)
                chk_ean13_nuevo.Checked = numToBoolean(secuencia_NO)
            End If
        End If


    End Sub

End Class
