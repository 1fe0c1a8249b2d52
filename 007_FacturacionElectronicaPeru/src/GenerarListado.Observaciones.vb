' Builds the observation lines for a printout from text stored in the database, with one builder
' per kind of document, and each builder writes its result into the shared listaObservaciones
' field. Each builder runs a query through cConexion.ConsultaBD, gathers the returned text, cuts
' it into pieces of 255 characters and puts each piece in its own DatosListados entry. The three
' builders keyed by a document number then add one last entry whose Texto2 holds a translated
' caption. The number and flag fields must be set before a builder runs, because its query text is
' built from them.
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class GenerarListado

    ''' <summary>
    ''' Whichever builder ran last replaces the whole list. It holds the chunked text lines, and for
    ''' the first three builders a final caption entry as well.
    ''' </summary>
    Public listaObservaciones As List(Of DatosListados)

    Public NumeroAbonoImprimir As Long
    Public NumeroVentaImprimir As Long
    ''' <summary>
    ''' Chooses between two query fragments in CrearObservacionesVenta. It has no effect there when
    ''' esOrdenTrabajo or esRecogida is set, because either of those replaces the whole query.
    ''' </summary>
    Public esPresupuesto As Boolean
    ''' <summary>
    ''' Each of these two flags swaps in a different query. esRecogida is tested second, so its
    ''' query wins when both flags are true.
    ''' </summary>
    Public esOrdenTrabajo As Boolean
    Public esRecogida As Boolean

    Private Sub CrearObservacionesAbono()
        Dim lista As New List(Of DatosListados)
        Dim texto As String = ""
        Dim s2 As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35814) & NumeroAbonoImprimir & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35911)
        s2 = s2 + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35946)
        Dim reader2 As OleDb.OleDbDataReader = cConexion.ConsultaBD(s2)
        ' Each returned row's field is appended with no separator, so text stored across several
        ' rows becomes one string before it is chunked.
        Do While reader2.Read()
            texto = texto & reader2(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35987))
        Loop
        reader2.Close()

        Dim struct2 As New DatosListados
        Dim lenEtiqueta = 255
        Dim etiqueta = ""
        Dim iEt = 0
        Dim totEt = 0
        If texto.Length > 0 Then
            If Len(texto) > 0 Then
                ' Ceiling division: 600 characters give 600 Mod 255 = 90, so the count is 600 \
                ' 255 + 1 = 3 pieces. 510 characters divide evenly and give 510 / 255 = 2 pieces.
                If Len(texto) Mod lenEtiqueta <> 0 Then
                    totEt = (Val(Len(texto) \ lenEtiqueta + 1))
                Else
                    totEt = (Val(Len(texto) / lenEtiqueta))
                End If

                For iEt = 0 To totEt - 1
                    ' Mid is 1-based, so piece iEt starts at 255*iEt+1 and the last piece may be
                    ' shorter. Trim drops spaces at the edges of each piece, so a space that falls
                    ' exactly at a cut is lost.
                    etiqueta = Trim(Mid(texto, (lenEtiqueta * iEt) + 1, lenEtiqueta))
                    Dim struct As New DatosListados
                    struct.Texto1 = etiqueta
                    lista.Add(struct)
                Next
            End If
        End If
        ' This entry is added even when no text was found, so this builder's list always ends with
        ' the caption entry and is never empty.
        struct2.Texto2 = traducirTexto(cConexion, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35998))
        lista.Add(struct2)
        listaObservaciones = lista
    End Sub

    Private Sub CrearObservacionesVenta()
        Dim lista As New List(Of DatosListados)
        Dim texto As String = ""
        ' Follows the same flow as CrearObservacionesAbono but is keyed by NumeroVentaImprimir,
        ' and esPresupuesto selects the middle fragment of the query.
        Dim s2 As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35814) & NumeroVentaImprimir & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(36027) & IIf(esPresupuesto, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21193), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9633)) & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(333)
        If esOrdenTrabajo Then
            s2 = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35814) & NumeroVentaImprimir & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(36058)
        End If
        If esRecogida Then
            s2 = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35814) & NumeroVentaImprimir & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(36093)
        End If
        ' The common trailing fragment is appended after any override, so all three query shapes
        ' end with it.
        s2 = s2 + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35946)
        Dim reader2 As OleDb.OleDbDataReader = cConexion.ConsultaBD(s2)
        Do While reader2.Read()
            texto = texto & reader2(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35987))
        Loop
        reader2.Close()

        Dim struct2 As New DatosListados
        Dim lenEtiqueta = 255
        Dim etiqueta = ""
        Dim iEt = 0
        Dim totEt = 0
        If texto.Length > 0 Then
            If Len(texto) > 0 Then
                If Len(texto) Mod lenEtiqueta <> 0 Then
                    totEt = (Val(Len(texto) \ lenEtiqueta + 1))
                Else
                    totEt = (Val(Len(texto) / lenEtiqueta))
                End If

                For iEt = 0 To totEt - 1
                    etiqueta = Trim(Mid(texto, (lenEtiqueta * iEt) + 1, lenEtiqueta))
                    Dim struct As New DatosListados
                    struct.Texto1 = etiqueta
                    lista.Add(struct)
                Next
            End If
        End If
        struct2.Texto2 = traducirTexto(cConexion, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35998))
        lista.Add(struct2)
        listaObservaciones = lista
    End Sub

    ''' <summary>
    ''' Follows the same flow for NumeroVentaImprimir with a third query shape and no flag checks.
    ''' </summary>
    Private Sub cf0f34837ae4e8169a0876f403b1f0d64()
        Dim lista As New List(Of DatosListados)
        Dim texto As String = ""
        Dim s2 As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35814) & NumeroVentaImprimir & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(36128)
        s2 = s2 + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35946)
        Dim reader2 As OleDb.OleDbDataReader = cConexion.ConsultaBD(s2)
        Do While reader2.Read()
            texto = texto & reader2(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35987))
        Loop
        reader2.Close()

        Dim struct2 As New DatosListados
        Dim lenEtiqueta = 255
        Dim etiqueta = ""
        Dim iEt = 0
        Dim totEt = 0
        If texto.Length > 0 Then
            If Len(texto) > 0 Then
                If Len(texto) Mod lenEtiqueta <> 0 Then
                    totEt = (Val(Len(texto) \ lenEtiqueta + 1))
                Else
                    totEt = (Val(Len(texto) / lenEtiqueta))
                End If

                For iEt = 0 To totEt - 1
                    etiqueta = Trim(Mid(texto, (lenEtiqueta * iEt) + 1, lenEtiqueta))
                    Dim struct As New DatosListados
                    struct.Texto1 = etiqueta
                    lista.Add(struct)
                Next
            End If
        End If
        struct2.Texto2 = traducirTexto(cConexion, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(35998))
        lista.Add(struct2)
        listaObservaciones = lista
    End Sub

    Private Sub cffc68e24d126cf6a5f7178bb80949b4a()
        Dim lista As New List(Of DatosListados)
        Dim texto As String = ""
        ' The query includes no document number, so the result does not depend on which number
        ' fields are set.
        Dim s2 As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(36163)

        Dim reader2 As OleDb.OleDbDataReader = cConexion.ConsultaBD(s2)
        ' Only the first row is read, unlike the builders above, which join the text of all rows.
        If reader2.Read() Then
            texto = reader2(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(36212)).ToString()
        End If
        reader2.Close()

        Dim lenEtiqueta = 255
        Dim etiqueta = ""
        Dim iEt = 0
        Dim totEt = 0
        If texto.Length > 0 Then
            If Len(texto) > 0 Then
                If Len(texto) Mod lenEtiqueta <> 0 Then
                    totEt = (Val(Len(texto) \ lenEtiqueta + 1))
                Else
                    totEt = (Val(Len(texto) / lenEtiqueta))
                End If

                For iEt = 0 To totEt - 1
                    etiqueta = Trim(Mid(texto, (lenEtiqueta * iEt) + 1, lenEtiqueta))
                    Dim struct As New DatosListados
                    ' Pieces go into Texto49 rather than Texto1, and no caption entry follows.
                    ' When the text is empty, listaObservaciones ends up as an empty list.
                    struct.Texto49 = etiqueta
                    lista.Add(struct)
                Next
            End If
        End If
        listaObservaciones = lista
    End Sub

End Class
