' Turns stored sale and customer data into DatosListados rows for printed reports, with most
' queries run through the shared conexion. The two observation builders read the note column of
' sale NumeroVentaImprimir and cut it into 255-character lines ending with a translated closing
' line. They replace listaObservaciones, which CrearListadoPresupuesto later appends payment and
' invoice lines to. CrearListadoSobre and CrearListadoDescuento each replace listaResultado with a
' single row, and DescuentoRectificativo reads one flag from a discount row.
Imports System.Data.OleDb
Imports System.IO
Imports FirmaXadesNet.Algorithms
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports ThoughtWorks.QRCode.Codec
Imports Comprobantes

Partial Public Class GenerarListado
    ''' <summary>
    ''' Every query in this part of the class goes through this connection, so it has to be assigned
    ''' before any of these methods runs.
    ''' </summary>
    Dim conexion As ConexionNet
    ''' <summary>
    ''' A file name relative to the Logotipos folder, read only by CrearListadoSobre.
    ''' </summary>
    Private rutaLogo As String

    ''' <summary>
    ''' Concatenated straight into the customer query in CrearListadoSobre.
    ''' </summary>
    Public codCliente As Long
    ''' <summary>
    ''' Replaced as a whole by CrearListadoSobre and CrearListadoDescuento, never appended to.
    ''' </summary>
    Public listaResultado As List(Of DatosListados)
    ''' <summary>
    ''' These three values are read only by CrearListadoDescuento.
    ''' </summary>
    Friend textoDescuento As String
    Friend fechaDescuento As DateTime
    Friend numeroDescuento As Integer

#Region "Facturas"


  

    '************************************
    '           Observaciones  
    '************************************
    Private Sub CrearObservacionesFacturaBoleta()
        Dim objListado As DatosListados
        Dim lista As New List(Of DatosListados)
        Dim sql As String = ""
        Dim observaciones As String = ""
        Dim ln, i, n As Integer
        Dim descripcion As String
        ' The column read back below is datosVentas.NOMBRECAMPOEXCEL, so the expression in
        ' Cad_Observaciones must return a column under that name.
        sql = "Select " + datosVentas.Cad_Observaciones + _
                    " From Ventas WHERE NumeroVenta =" & NumeroVentaImprimir
        ' The suffix goes right after the WHERE condition, so it must be text that can legally
        ' follow it.
        sql += modListados.selectCadenaEspecifica

        Dim rsCAD As OleDbDataReader = conexion.ConsultaBD(sql)
        ' Every returned row is joined into one string before splitting, so blocks can cross row
        ' boundaries.
        Do While rsCAD.Read()
            observaciones = observaciones & rsCAD.Item(datosVentas.NOMBRECAMPOEXCEL)
        Loop
        rsCAD.Close()

        ln = 255
        i = 0
        n = 0
        ' With no note text, no split lines are made and the list holds only the closing line.
        If observaciones.Length > 0 Then
            If Len(observaciones) > 0 Then
                If Len(observaciones) Mod ln <> 0 Then
                    ' A partial block adds one line: 600 characters give three lines, covering
                    ' characters 1-255, 256-510 and 511-600.
                    n = Len(observaciones) \ ln + 1
                Else
                    ' An exact multiple gives no extra line, so 510 characters make two lines.
                    n = Val(Len(observaciones) / ln)
                End If
                For i = 0 To n - 1
                    ' Trim drops the spaces left at the cut points, so a printed line can be
                    ' shorter than 255.
                    descripcion = Trim(Mid(observaciones, ln * i + 1, ln))
                    objListado = New DatosListados
                    objListado.Texto1 = descripcion
                    lista.Add(objListado)
                Next
            End If
        End If
        objListado = New DatosListados
        ' The closing text goes in Texto2, not Texto1, so the report can print it apart from the
        ' note lines. It is added on every call.
        objListado.Texto2 = traducirTexto(conexion, modCeroGuion.cadenaCeroGuion)
        lista.Add(objListado)
        listaObservaciones = lista
    End Sub

    ''' <summary>
    ''' This works the same way as CrearObservacionesFacturaBoleta and also fills
    ''' listaObservaciones.
    ''' </summary>
    Private Sub CrearObservacionesComprobanteRetencion()
        Dim objListado As DatosListados
        Dim lista As New List(Of DatosListados)
        Dim sql As String = ""
        Dim observaciones As String = ""
        Dim ln, i, n As Integer
        Dim descripcion As String
        ' The query matches CrearObservacionesFacturaBoleta exactly, so both methods print the
        ' same note text for the same sale.
        sql = "Select " + datosVentas.Cad_Observaciones + _
                    " From Ventas WHERE NumeroVenta =" & NumeroVentaImprimir
        sql += modListados.selectCadenaEspecifica

        Dim rsCAD As OleDbDataReader = conexion.ConsultaBD(sql)
        Do While rsCAD.Read()
            observaciones = observaciones & rsCAD.Item(datosVentas.NOMBRECAMPOEXCEL)
        Loop
        rsCAD.Close()

        ln = 255
        i = 0
        n = 0
        If observaciones.Length > 0 Then
            If Len(observaciones) > 0 Then
                If Len(observaciones) Mod ln <> 0 Then
                    n = Len(observaciones) \ ln + 1
                Else
                    n = Val(Len(observaciones) / ln)
                End If
                For i = 0 To n - 1
                    descripcion = Trim(Mid(observaciones, ln * i + 1, ln))
                    objListado = New DatosListados
                    objListado.Texto1 = descripcion
                    lista.Add(objListado)
                Next
            End If
        End If
        objListado = New DatosListados
        objListado.Texto2 = traducirTexto(conexion, modCeroGuion.cadenaCeroGuion)
        lista.Add(objListado)
        listaObservaciones = lista
    End Sub

#End Region
#Region "anulaciones"
    Public Sub CrearListadoSobre()
        Dim lista As New List(Of DatosListados)
        ' The logo.jpg in the startup folder is used unless the customer's logo file exists under
        ' Logotipos.
        Dim rutalogoSobreCliente As String = Application.StartupPath + "\logo.jpg"
        If IsDBNull(rutaLogo) Or rutaLogo.Length > 0 Then
            ' For example, a rutaLogo of cliente.png is looked up as the file cliente.png under
            ' the Logotipos folder of the startup path.
            If File.Exists(Application.StartupPath + "\Logotipos\" + rutaLogo) Then
                rutalogoSobreCliente = Application.StartupPath + "\Logotipos\" + rutaLogo
            End If
        End If
        Dim sql As String = "Select ReportSocial,ContAgente,ContBuen,Campo4,Campo5,Campo6,Campo7,Campo8 from Clientes WHERE CodigoCliente =" & codCliente
        Dim rsCLI As OleDbDataReader = conexion.ConsultaBD(sql)
        ' Only the first customer row is used; with no match, listaResultado is left empty.
        If rsCLI.Read Then
            Dim objListado As New DatosListados
            ' Each null column becomes an empty string, so Texto8 to Texto15 always hold text for
            ' the report.
            objListado.Texto8 = IIf(IsDBNull(rsCLI.Item("ReportSocial")), "", rsCLI.Item("ReportSocial"))
            objListado.Texto9 = IIf(IsDBNull(rsCLI.Item("ContAgente")), "", rsCLI.Item("ContAgente"))
            objListado.Texto10 = IIf(IsDBNull(rsCLI.Item("ContBuen")), "", rsCLI.Item("ContBuen"))
            objListado.Texto11 = IIf(IsDBNull(rsCLI.Item("Campo4")), "", rsCLI.Item("Campo4"))
            objListado.Texto12 = IIf(IsDBNull(rsCLI.Item("Campo5")), "", rsCLI.Item("Campo5"))
            objListado.Texto13 = IIf(IsDBNull(rsCLI.Item("Campo6")), "", rsCLI.Item("Campo6"))
            objListado.Texto14 = IIf(IsDBNull(rsCLI.Item("Campo7")), "", rsCLI.Item("Campo7"))
            objListado.Texto15 = IIf(IsDBNull(rsCLI.Item("Campo8")), "", rsCLI.Item("Campo8"))
            ' Texto35 carries the logo path, the same field CrearListadoPresupuesto uses for its
            ' document logo.
            objListado.Texto35 = rutalogoSobreCliente
            lista.Add(objListado)
        End If
        rsCLI.Close()
        listaResultado = lista
    End Sub

#End Region

#Region "Descuentos"
    ''' <summary>
    ''' delQue must include the IncluyeIVA column. When no discount row matches, the result defaults
    ''' to True.
    ''' </summary>
    Private Function DescuentoRectificativo(ByVal delQue As String, ByVal ventacod As Long) As Boolean
        Dim incluyeIVA As Boolean = True
        ' delQue is inserted as the column list and ventacod is compared with Numero, both as raw
        ' SQL text.
        Dim sql As String = "Select " & delQue & " from Descuento where Numero=" & ventacod
        Dim r As OleDbDataReader = conexion.ConsultaBD(sql)
        If r.Read Then
            ' The column value is converted implicitly to Boolean, so a null IncluyeIVA would make
            ' this conversion throw.
            incluyeIVA = r.Item("IncluyeIVA")
        End If
        r.Close()
        Return incluyeIVA
    End Function

    ''' <summary>
    ''' This builds one row from textoDescuento, fechaDescuento and numeroDescuento, so they must be
    ''' set before the call.
    ''' </summary>
    Public Sub CrearListadoDescuento()
        Dim lista As New List(Of DatosListados)
        Dim objListado As New DatosListados
        ' The date goes to Fecha1, the text to Texto10 and the number to Numerico1.
        objListado.Fecha1 = fechaDescuento
        objListado.Texto10 = textoDescuento
        objListado.Numerico1 = numeroDescuento
        lista.Add(objListado)
        ' The list always holds exactly one row, even when the three fields were never set.
        listaResultado = lista
    End Sub

#End Region

End Class
