' Looks up category descriptions and monthly amounts through the shared _connection query helper,
' and turns month numbers into Spanish month names. Each lookup runs one query, reads the row only
' when the reader reports rows, and closes the reader before returning.
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private Function GetMessageForCode(ByVal mes As Integer) As String
        Dim nombremes As String = ""

        ' A number outside 1 to 12 matches no case, so the initial value is returned unchanged.
        Select Case mes
            Case 1
                nombremes = "ENERO"
            Case 2
                nombremes = "FEBRERO"
            Case 3
                nombremes = "MARZO"
            Case 4
                nombremes = "ABRIL"
            Case 5
                nombremes = "MAYO"
            Case 6
                nombremes = "JUNIO"
            Case 7
                nombremes = "JULIO"
            Case 8
                nombremes = "AGOSTO"
            Case 9
                nombremes = "SEPTIEMBRE"
            Case 10
                nombremes = "OCTUBRE"
            Case 11
                nombremes = "NOVIEMBRE"
            Case 12
                nombremes = "DICIEMBRE"
        End Select

        Return nombremes
    End Function
    Public Function ObtenerDescripcion(ByVal cod As Integer) As String
        Dim descripcion As String = ""
        ' The code is placed inside quotes, so 5 is sent as '5'.
        Dim sql As String = String.Format("select descripcion from categoria where cod_categoria='{0}'", cod)
        Dim dr As DataTableReader = _connection.ejecutaConsulta(sql)

        If dr.HasRows Then
            descripcion = dr.Item("descripcion").ToString()
        End If

        dr.Close()
        Return descripcion
    End Function
    ''' <summary>
    ''' mes works as an output and is overwritten only when a row exists; otherwise the caller keeps
    ''' its value and 0 is returned.
    ''' </summary>
    Public Function ObtenerImporte(ByVal cod As Integer, ByRef mes As Integer) As Double
        Dim importe As Double = 0
        Dim sql As String = String.Format("select importe,mes from datos_mensuales where cod_categoria='{0}'", cod)
        Dim dr As DataTableReader = _connection.ejecutaConsulta(sql)

        If dr.HasRows Then
            ' The amount is taken as text and trimmed before CDbl, so padded values still convert.
            importe = CDbl(Trim(CStr(dr.Item("importe"))))
            ' Only the month of the stored date is kept, so a March date gives 3.
            mes = CDate(dr.Item("mes")).Month
        End If

        dr.Close()
        Return importe
    End Function
End Class
