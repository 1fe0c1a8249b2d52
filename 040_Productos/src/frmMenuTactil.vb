''' <summary>
''' El menú táctil de cuyos recursos toma frmMenuSinli las imágenes de sus botones. El formulario no está en el
''' repositorio ni sus imágenes: sus recursos (frmMenuTactil.resx) van vacíos y los botones quedan sin imagen.
''' </summary>
Public Class frmMenuTactil
    Inherits System.Windows.Forms.Form
End Class
