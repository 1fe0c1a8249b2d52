' Reads one invoice row found by its number and joins its column values, with the current date and
' time and a computed sale day, into a single value string. It then hands that string to the
' connection's local insert. AsignarDiaVenta is called before the row is read, so the sale day is
' ready when the string is built.
Imports System.Data
Imports System.Data.SqlClient
Imports UtilidadesNet
Imports Clientes
Imports Reservas
Imports CrearSalones
Imports Impresoras
Imports ConexionAndroid
Imports Visor
Imports System.Net.Mail
Imports GastosRetiradas
Imports Listados_Principal
Imports App

Partial Public Class Venta

	''' <summary>
	''' Only the first row of the query result is used, and when the query returns none nothing is
	''' inserted. The identificador argument feeds only the sale-day lookup.
	''' </summary>
	Public Sub AnularCabecera_Factura_Temp(bd As ConexionNet, identificador As String, NumFactura As Long, Optional codEmpleadoElimina As Long = -1)
		Dim consul As String
		Dim dr3 As DataTableReader
		Dim consultaSql As String
		Dim f As Date
		' This business day is written separately from the wall-clock date taken from Now further
		' down, so the two stored dates can differ.
		f = AsignarDiaVenta(bd, identificador)
		consultaSql = StringTable.GetText(62494) & NumFactura
		' The invoice number is appended directly after the string-table text, so it enters the
		' query as its plain digits.
		dr3 = bd.ConsultaBD_DataTableReader(consultaSql)
		If dr3.Read() Then
			consul = StringTable.GetText(81796) & dr3(StringTable.GetText(8331)) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(81811) & Now.ToShortDateString() & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(81835) & dr3(StringTable.GetText(75403)) & StringTable.GetText(4143)
			' A null column here, and in each similar IIf step below, is written as 0 instead of
			' being left empty.
			consul = consul & StringTable.GetText(43757) & IIf(IsDBNull(dr3(StringTable.GetText(25321))), 0, dr3(StringTable.GetText(25321))) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(77494) & IIf(IsDBNull(dr3(StringTable.GetText(81852))), 0, dr3(StringTable.GetText(81852))) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(81873) & dr3(StringTable.GetText(25653)) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(43877) & IIf(IsDBNull(dr3(StringTable.GetText(81892))), 0, dr3(StringTable.GetText(81892))) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(81913) & IIf(IsDBNull(dr3(StringTable.GetText(862))), 0, dr3(StringTable.GetText(862))) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(4252) & IIf(IsDBNull(dr3(StringTable.GetText(713))), 0, dr3(StringTable.GetText(713))) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(43714) & Now.ToShortTimeString() & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(43844) & dr3(StringTable.GetText(81926)) & StringTable.GetText(4143)
			' Appends fixed text with no column value, as do two later steps.
			consul = consul & StringTable.GetText(109430)
			consul = consul & StringTable.GetText(81966) & dr3(StringTable.GetText(25738)) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(66333) & dr3(StringTable.GetText(1208)) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(82173) & dr3(StringTable.GetText(58846)) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(82190) & dr3(StringTable.GetText(82209)) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(4201) & dr3(StringTable.GetText(954)) & StringTable.GetText(4143)
			' Any value other than -1 is written as 0, so this flag is stored only as -1 or 0; for
			' example, 1 becomes 0.
			consul = consul & StringTable.GetText(81991) & IIf(dr3(StringTable.GetText(82026)) = -1, -1, 0) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(82059) & f.ToShortDateString() & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(82082) & dr3(StringTable.GetText(29514)) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(82101) & IIf(dr3(StringTable.GetText(82116)) = -1, -1, 0) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(82129) & dr3(StringTable.GetText(82152)) & StringTable.GetText(4143)
			consul = consul & StringTable.GetText(109396)
			consul = consul & StringTable.GetText(109126)
			consul = consul & StringTable.GetText(53563) & dr3(StringTable.GetText(94225)) & StringTable.GetText(4143)

			' The whole string built above goes in as one argument, next to another string-table
			' text.
			bd.Insert_BD_Local(StringTable.GetText(109445), consul, "", False, "")
		End If
		' Runs on both paths, so the reader is released even when no row matched.
		dr3.Close()

	End Sub

End Class
