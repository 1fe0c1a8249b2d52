''' <summary>
''' Una toma de medidas corporales del paciente (fila de DeterminacionesCorporales), como la leen
''' LoadDeterminaciones y ShowDeterminaciones.
''' </summary>
Public Class Determinaciones
    Public ReadOnly talla, peso, imc, grasa, bi, tri, cuadri, subes, suprai, area As String
    Public ReadOnly fecha As Date
    Public ReadOnly idObj As Long
    Public ReadOnly autor As String

    Public Sub New(talla, peso, imc, grasa, bi, tri, cuadri, subes, suprai, area, fecha, idObj, autor)
        Me.talla = talla & "" : Me.peso = peso & "" : Me.imc = imc & "" : Me.grasa = grasa & ""
        Me.bi = bi & "" : Me.tri = tri & "" : Me.cuadri = cuadri & "" : Me.subes = subes & ""
        Me.suprai = suprai & "" : Me.area = area & ""
        Me.fecha = CDate(fecha)
        Me.idObj = CLng(idObj)
        Me.autor = autor & ""
    End Sub
End Class
