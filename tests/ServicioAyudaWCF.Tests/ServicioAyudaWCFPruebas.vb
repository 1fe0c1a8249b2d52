''' <summary>
''' Sin pruebas: 017 sólo trae el contrato IService1 del servicio de textos de ayuda, sin cliente ni dirección, y
''' ninguna parte lo llama: no hay trabajo que probar.
''' </summary>
Public Class ServicioAyudaWCFPruebas
End Class
