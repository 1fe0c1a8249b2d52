' Nombres que los formularios de producto usan para piezas que están en otras carpetas con otro nombre,
' y el diálogo de borrar código de barras, que no está en ninguna.

Namespace ConfRegional
    ''' <summary>La configuración regional de 043 (ConfiguracionRegional.frmPrincipal) con el nombre y los argumentos que usan estos formularios.</summary>
    Public Class frm_Principal
        Inherits Global.ConfiguracionRegional.frmPrincipal
        Private Shared _instancia As frm_Principal

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
            MyBase.New(conexion, disco, proc, idiomaTrad)
        End Sub

        Public Shared Shadows ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_Principal
            Get
                If _instancia Is Nothing OrElse _instancia.IsDisposed Then
                    _instancia = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
                Else
                    _instancia.Activate()
                End If
                Return _instancia
            End Get
        End Property
    End Class
End Namespace

''' <summary>Confirma el borrado de un código de barras; se abre sobre el panel de códigos (posición y tamaño del que llama).</summary>
Public Class frmEliminarCBarras
    Inherits Form

    Public Sub New(ByVal conexion As OleDbConnection, ByVal posicion As Point, ByVal tamaño As Size, ByVal redimensionar As Object, ByVal colores As Object, ByVal codigo As String)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.Manual
        Location = posicion
        Size = tamaño
        Text = "Eliminar código de barras"
        Dim pregunta As New Label With {.Text = "¿Eliminar el código " & codigo & "?", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
        Dim aceptar As New Button With {.Text = "Aceptar", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
        Dim cancelar As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Dock = DockStyle.Bottom}
        Controls.Add(pregunta)
        Controls.Add(aceptar)
        Controls.Add(cancelar)
        AcceptButton = aceptar
        CancelButton = cancelar
        If colores IsNot Nothing Then CType(colores, Utilidades.Colorear).ColorearFormulario(Me)
    End Sub
End Class

''' <summary>Textos de los módulos: la parte de la clave de colores entre ensamblado y tipo, y el idioma de los diseños.</summary>
Public Class Etiq_Modulos
    Public Const Formularios As String = ""
    Public Class Nombre_Idioma
        Public Const Español As String = ""
    End Class
End Class

Public Class InisMensajes
    Public Class Etiq_Modulos
        Inherits Global.Productos.Etiq_Modulos
    End Class
End Class

Namespace CodigoBarras
    ''' <summary>El Redimensionar de 012 con el nombre que usan las etiquetas.</summary>
    Public Class Redimensionar
        Inherits Global.Utilidades.Redimensionar
        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String)
            MyBase.New(conexion, disco, proc)
        End Sub
    End Class

    ''' <summary>
    ''' Etiquetas de un producto (no está en ninguna carpeta): lista sus códigos de barras
    ''' (CodigoBarrasArtProd) y los manda a la impresora predeterminada.
    ''' </summary>
    Public Class frmImprimirProductos
        Inherits Form
        Private ReadOnly codigos As New ListBox With {.Dock = DockStyle.Fill}

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Global.Utilidades.Redimensionar,
                       ByVal idiomaTrad As String, ByVal posicion As Point, ByVal dimension As Size, ByVal idProducto As Integer, Optional ByVal conPrecio As Boolean = False)
            StartPosition = FormStartPosition.Manual
            Location = posicion
            Size = dimension
            Text = "Imprimir etiquetas"
            Using orden As New OleDbCommand("SELECT CBArtProd FROM CodigoBarrasArtProd WHERE codigo = ? ORDER BY CBArtProd", conexion)
                orden.Parameters.AddWithValue("@id", idProducto)
                Using lector = orden.ExecuteReader()
                    While lector.Read()
                        codigos.Items.Add(lector(0).ToString)
                    End While
                End Using
            End Using
            Dim botonImprimir As New Button With {.Text = "Imprimir", .Dock = DockStyle.Bottom}
            AddHandler botonImprimir.Click, Sub() Imprimir()
            Controls.Add(codigos)
            Controls.Add(botonImprimir)
        End Sub

        Private Sub Imprimir()
            Using documento As New System.Drawing.Printing.PrintDocument
                AddHandler documento.PrintPage,
                    Sub(s, e)
                        Dim y As Single = 0
                        For Each codigo As String In codigos.Items
                            e.Graphics.DrawString(codigo, Font, Brushes.Black, 0, y)
                            y += Font.GetHeight(e.Graphics) * 2
                        Next
                    End Sub
                documento.Print()
            End Using
            DialogResult = DialogResult.OK
        End Sub
    End Class
End Namespace

''' <summary>Pregunta si un cambio (precio, stock, impuesto, coste, margen) se aplica a todas las tallas y colores: Sí / No.</summary>
Public Class frmPreguntasTallaColor
    Inherits Form

    Public Sub New(ByVal mensaje As String)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Size = New Size(420, 180)
        Dim pregunta As New Label With {.Text = mensaje, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
        Dim si As New Button With {.Text = "Sí", .DialogResult = DialogResult.Yes, .Dock = DockStyle.Bottom}
        Dim no As New Button With {.Text = "No", .DialogResult = DialogResult.No, .Dock = DockStyle.Bottom}
        Controls.Add(pregunta)
        Controls.Add(si)
        Controls.Add(no)
        AcceptButton = si
        CancelButton = no
    End Sub
End Class
