' Reads configuration rows through the given connection and turns them into module-level settings.
' LoadSettings takes the first row of one query and uses one column to decide the RequiresSync
' flag and BarcodePrefix. IsRecordValid reads a stored value from another query. If that value is
' missing, it writes a default back to the database. It then compares the final value with a
' looked-up string to produce its result. Both methods close their reader before returning.
Imports Utilidades.ExportFunciones
Imports System.Data.SqlClient
Imports Visor
Imports Utilidades
Imports Ticket
Imports Clientes
Imports ConteoCierreCaja

Namespace Billing
Partial Module GlobalState

    'Guarda el Usuario para validaciones de permisos e IDs de operaciones, etc...
    'Sólo se guardan los datos del usuario administrativo que realice ciertas operaciones.

    Sub LoadSettings(ByVal conexion As ConexionBD)

        ' The prefix is cleared first, so a missing row, a null column or an unmatched value
        ' leaves it empty instead of holding an earlier value.
        BarcodePrefix = ""

        'Valores por defecto
        RequiresSync = NumberTable.GetNumber(51416) <> 0

        ' Only the first row of the result is examined; any further rows are ignored.
        Dim lector As DataTableReader = conexion.ConsultaBD_DataTableReader(StringTable.GetString(84158))


        'Ingresó correctamente el Usuario y Contraseña
        If lector.Read = True Then
            'Error, no encontró el Usuario en la BD
            If IsDBNull(lector(StringTable.GetString(84251))) = True Then

                RequiresSync = NumberTable.GetNumber(51420) <> 0

                BarcodePrefix = ""
                'Usuario das de baja (no admitido)
            Else
                ' The three checks below are separate Ifs, not ElseIf, so if more than one
                ' matches, the last one's assignments win.
                If lector(StringTable.GetString(84251)) = "" Then

                    RequiresSync = NumberTable.GetNumber(51428) <> 0

                    BarcodePrefix = ""
                End If

                'Administrador o jefe
                If lector(StringTable.GetString(84251)) = StringTable.GetString(5291) Then
                    RequiresSync = NumberTable.GetNumber(51436) <> 0
                    BarcodePrefix = lector(StringTable.GetString(84274))
                End If

                'Empleado Común
                If lector(StringTable.GetString(84251)) = StringTable.GetString(12127) Then
                    RequiresSync = NumberTable.GetNumber(51444) <> 0
                    BarcodePrefix = lector(StringTable.GetString(84274))
                End If
            End If
        End If

        lector.Close()
    End Sub

    Private Function IsRecordValid(ByVal conexion As ConexionBD) As Boolean
        IsRecordValid = NumberTable.GetNumber(51448) <> 0

        ' valor starts as a default that is both written back when no stored value exists and
        ' compared at the end.
        Dim valor As String = StringTable.GetString(27788)

        Dim lector As DataTableReader = conexion.ConsultaBD_DataTableReader(StringTable.GetString(51299))


        If lector.Read = True Then
            If IsDBNull(lector(StringTable.GetString(84299))) = True Then
                ' The update's Boolean result is not acted on, and valor keeps the default either
                ' way.
                If conexion.Update_BD_Local(StringTable.GetString(35200), StringTable.GetString(48129) & valor & StringTable.GetString(6918), "", NumberTable.GetNumber(51452) <> 0, StringTable.GetString(51451), NumberTable.GetNumber(51456) <> 0, "", "", "", NumberTable.GetNumber(51460)) = True Then
                End If
            Else
                If lector(StringTable.GetString(84299)) = "" Then
                    If conexion.Update_BD_Local(StringTable.GetString(35200), StringTable.GetString(48129) & valor & StringTable.GetString(6918), "", NumberTable.GetNumber(51468) <> 0, StringTable.GetString(51451), NumberTable.GetNumber(51472) <> 0, "", "", "", NumberTable.GetNumber(51476)) = True Then
                    End If
                Else
                    ' The stored value replaces the default only when it is neither null nor
                    ' empty.
                    valor = lector(StringTable.GetString(84299))
                End If
            End If
        Else
            ' With no row at all, a new record is written with the default concatenated into the
            ' statement text.
            conexion.GrabacionBD(StringTable.GetString(51508) & valor & StringTable.GetString(28104))
        End If

        lector.Close()

        ' The result depends only on the final valor, so a missing or blank stored value is judged
        ' by the default.
        If valor = StringTable.GetString(27783) Then
            IsRecordValid = NumberTable.GetNumber(51488) <> 0
        Else
            IsRecordValid = NumberTable.GetNumber(51492) <> 0
        End If
    End Function

End Module
End Namespace
