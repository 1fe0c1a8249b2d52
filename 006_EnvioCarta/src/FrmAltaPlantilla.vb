''' <summary>
''' Las plantillas de correo guardadas: crear una nueva o modificar la elegida con el editor frmPlantillas. Al cerrarse
''' el editor (guardada o borrada la plantilla) la lista se vuelve a leer.
''' </summary>
Public Class FrmAltaPlantilla
    Inherits FormularioMenu

    Friend ReadOnly lstPlantillas As ListBox = Campo("Plantillas", New ListBox)

    Public Sub New(conexion As OleDbConnection, ancho As Double, alto As Double, disco As String, proc As String)
        MyBase.New(conexion, ancho, alto, disco, proc)
        Text = "Plantillas"
        Boton("Modificar", AddressOf btnModificar_Click)
        Boton("Nueva", AddressOf btnNueva_Click)
        Preparar()
        CargarPlantillas(lstPlantillas)
    End Sub

    Friend Sub btnNueva_Click(sender As Object, e As EventArgs)
        AbrirEditor(New frmPlantillas(Cn, ancho, alto, disco_num, procesador))
    End Sub

    Friend Sub btnModificar_Click(sender As Object, e As EventArgs)
        If lstPlantillas.SelectedItem IsNot Nothing Then AbrirEditor(New frmPlantillas(Cn, ancho, alto, disco_num, procesador, True, lstPlantillas.SelectedItem.ToString))
    End Sub

    Private Sub AbrirEditor(editor As frmPlantillas)
        AddHandler editor.FormClosed, Sub() CargarPlantillas(lstPlantillas)
        editor.Show()
    End Sub
End Class
