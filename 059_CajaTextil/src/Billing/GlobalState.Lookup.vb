' Looks up employees by user name in the Empleados table and builds touch-panel objects for the
' sales menu. Each lookup runs one query through the given connection, reads only the first
' matching row, closes the reader and returns a name string. LookupWithId also hands back that
' row's ID through its ByRef argument. CreatePanelObject fills a new ObjetoPanel from its
' arguments, using fixed defaults wherever a colour is empty.
Namespace Billing
Partial Module GlobalState

    Function LookupWithId(ByVal Conexion As Utilidades.ConexionBD, ByVal UsuarioSeleccionado As String, ByRef IdEmpleadoSeleccionado As Long) As String
        Dim NombreApellidosSeleccionado As String = "CtbI1MAf"
        ' If no row matches, the ID stays -1 and the preset string is returned unchanged.
        IdEmpleadoSeleccionado = -1

        ' Single quotes are doubled, so a user O'Neil becomes 'O''Neil' inside the SQL literal.
        Dim Lector As DataTableReader = Conexion.ConsultaBD_DataTableReader("Select * from Empleados where Usuario='" & Replace(UsuarioSeleccionado, "'", "''") & "'")
        If Lector.Read Then
            ' Name and surname are joined with one space, e.g. "Ana" and "Ruiz" give "Ana Ruiz".
            NombreApellidosSeleccionado = Lector.Item("Nombre") & " " & Lector.Item("Apellidos")
            IdEmpleadoSeleccionado = Lector.Item("ID")
        End If
        Lector.Close()
        Return NombreApellidosSeleccionado
    End Function

    Function LookupValue(ByVal Conexion As Utilidades.ConexionBD, ByVal UsuarioSeleccionado As String) As String
        ' No match yields an empty string here, not a preset value.
        Dim NombreApellidosSeleccionado As String = ""
        Dim Lector As DataTableReader = Conexion.ConsultaBD_DataTableReader("Select * from Empleados where Usuario='" & Replace(UsuarioSeleccionado, "'", "''") & "'")
        If Lector.Read Then
            NombreApellidosSeleccionado = Lector.Item("Nombre")
        End If
        Lector.Close()
        Return NombreApellidosSeleccionado
    End Function

    Function CreatePanelObject(ByVal Valor As Object, ByVal TextoBoton As String, ByVal NombreImagen As String,
              ByVal ColorMarco As Drawing.Color,
              ByVal ColorLetra As Drawing.Color,
              ByVal ColorBoton As Drawing.Color,
              Optional ByVal TextoLabel As String = "",
              Optional ByVal VisibleLabel As Boolean = False) As PanelTactil.ObjetoPanel
        'Funcion para crear el ObjetoPanel con la imagen necesaria para añadir al Menu de Ventas

        Dim ObjetoPanel As New PanelTactil.ObjetoPanel()

        ObjetoPanel.VisibleLabel = VisibleLabel

        ' An image loads only when the name has six or more characters and the file exists in
        ' SubMenu under the startup folder; otherwise the picture stays unset.
        If NombreImagen.Length > 5 Then
            If IO.File.Exists(Application.StartupPath + "\SubMenu\" + NombreImagen) Then
                Dim RutaImagen = Application.StartupPath + "\SubMenu\" + NombreImagen
                ObjetoPanel.ImagenPictureBox = Image.FromFile(RutaImagen)
            End If
        End If

        ' An empty Color counts as not given.
        If ColorBoton.IsEmpty = True Then
            ObjetoPanel.ColorBoton = Color.Transparent
        Else
            ObjetoPanel.ColorBoton = ColorBoton
        End If

        ObjetoPanel.AlineacionTextoLabel = ContentAlignment.BottomCenter

        'Color de la letra
        If ColorLetra.IsEmpty = True Then
            ObjetoPanel.ColorLetraLabel = Color.Black
        Else
            ObjetoPanel.ColorLetraLabel = ColorLetra
        End If
        ' Set after the default is chosen, so the button text always matches the label colour.
        ObjetoPanel.ColorLetraBoton = ObjetoPanel.ColorLetraLabel

        ObjetoPanel.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage


        'Color del marco del ObjtoPanel
        If ColorMarco.IsEmpty = True Then
            ObjetoPanel.ColorMarcoBoton = Color.Black
        Else
            ObjetoPanel.ColorMarcoBoton = ColorMarco
        End If

        ObjetoPanel.TextoLabel = TextoLabel

        'Fuente
        ObjetoPanel.FuenteTextoBoton = New Font("Arial", 10, FontStyle.Bold)


        ObjetoPanel.TextoBoton = TextoBoton

        ObjetoPanel.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom

        ObjetoPanel.Valor = Valor

        Return ObjetoPanel
    End Function

End Module
End Namespace
