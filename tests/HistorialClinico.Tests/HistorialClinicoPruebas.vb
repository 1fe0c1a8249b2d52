''' <summary>
''' Los trabajos de 041_HistorialClinico sobre la base de prueba. Al cargarse, frmPrincipal lee primero una SQL oculta
''' (LeerPrimerValor, StringDecoder 7435) que aquí no se suministra, y la carga se detiene: las secciones, medidas,
''' fotos y edad no se prueban. Lo que no pasa por la carga se prueba en la ventana construida como la abre 045.
''' </summary>
Public Class HistorialClinicoPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    ''' <summary>
    ''' formulario is built once in the constructor, after the Empleado and Cliente rows exist. It
    ''' is never shown; the tests drive its handlers directly through Pulsar.
    ''' </summary>
    Private ReadOnly formulario As frmPrincipal

    Public Sub New()
        Ejecutar(conexion, "INSERT INTO Empleado VALUES (1, 'Ana', 'Ruiz')")
        Ejecutar(conexion, "INSERT INTO Cliente VALUES (7, 'Luis', 'Pérez', '1980-03-14')")
        formulario = frmPrincipal.Instance(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "es-ES", -1)
    End Sub

    ' Cuando se abre una ventana del tipo dado (un diálogo modal), hace con ella lo que se pide.
    Private Function AlAbrir(Of T As Form)(accion As Action(Of T)) As Timer
        ' AlAbrir generalises the timer approach for any form type T. Every 200 ms it looks for
        ' open forms of type T, stops the timer and runs the action on the form, while the call
        ' that opened the modal is still blocked.
        Dim temporizador As New Timer With {.Interval = 200}
        AddHandler temporizador.Tick,
            Sub()
                For Each ventana In Application.OpenForms.OfType(Of T)().ToList()
                    temporizador.Stop()
                    accion(ventana)
                Next
            End Sub
        temporizador.Start()
        Return temporizador
    End Function

    ''' <summary>
    ''' Clicks the dialog's AcceptButton, accepting whatever the dialog has selected when it opens.
    ''' </summary>
    Private Sub Aceptar(dialogo As Form)
        dialogo.AcceptButton.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The exit handler runs before the connection is closed.
        Pulsar(formulario, "OnExitClick")
        conexion.Close()
    End Sub

    <Fact>
    Public Sub EligeProfesionalYBuscaElPaciente()
        ' Each Using scope wraps only the call that opens its own modal, so a timer cannot act on
        ' the next test step's dialog.
        Using AlAbrir(Of frmSeleccionEmpleados)(AddressOf Aceptar)
            Pulsar(formulario, "OnSelectProfessional")
        End Using
        Using AlAbrir(Of Buscar.Clientes)(AddressOf Aceptar)
            Pulsar(formulario, "OnSearchClick")
        End Using
        ' The expected text is "Profesional: " with the first name Ana and the first letter of the
        ' surname Ruiz.
        Assert.Equal("Profesional: Ana R", Control(Of Button)(formulario, "cmdProfesional").Text)
        Assert.Equal("Luis Pérez", Control(Of Label)(formulario, "lblNomPaciente").Text)
    End Sub

    <Fact>
    Public Sub AceptarLaEdadEscritaCambiaElAñoDeNacimiento()
        ' After age 40 is typed and saved, the birth date keeps month 3 and day 14 and only the
        ' year changes. For a current year Y, the result is (Y - 40)-03-14.
        Ejecutar(conexion, "INSERT INTO Clientes (IdCliente, FechaNacCliente) VALUES (7, '1980-03-14')")
        Using AlAbrir(Of Buscar.Clientes)(AddressOf Aceptar)
            Pulsar(formulario, "OnSearchClick")
        End Using
        Control(Of TextBox)(formulario, "txtEdad").Text = "40"
        Pulsar(formulario, "OnSaveSectionClick")
        Assert.Equal(New Date(Date.Now.Year - 40, 3, 14), CDate(Valor(conexion, "SELECT FechaNacCliente FROM Clientes WHERE IdCliente = 7")))
    End Sub

    <Fact>
    Public Sub UnProfesionalSinApellidosSeElige()
        Ejecutar(conexion, "INSERT INTO Empleado VALUES (2, 'Aitor', '')")
        Using AlAbrir(Of frmSeleccionEmpleados)(AddressOf Aceptar)
            Pulsar(formulario, "OnSelectProfessional")
        End Using
        ' With an empty surname, the expected button text is the name followed by a single space.
        Assert.Equal("Profesional: Aitor ", Control(Of Button)(formulario, "cmdProfesional").Text)
    End Sub

    <Fact>
    Public Sub ElInformeMuestraLasFilasDeLaBaseDeInformes()
        ' frmGrafico is expected to read ConfRegional.mdb from the folder given by Carpeta(). The
        ' Informes and SubInformes tables are created there, with one Informes row.
        Using informes As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & IO.Path.Combine(Carpeta(), "ConfRegional.mdb"))
            informes.Open()
            Ejecutar(informes, "CREATE TABLE Informes (Texto1 TEXT); CREATE TABLE SubInformes (Texto1 TEXT); INSERT INTO Informes VALUES ('Luis Pérez')")
        End Using
        Using grafico As New frmGrafico
            grafico.Show()
            ' The rows are read from the first DataGridView inside ReportViewer1, which is found
            ' by searching child controls recursively.
            Dim rejilla = grafico.Controls.Find("ReportViewer1", True)(0).Controls.OfType(Of DataGridView).First()
            Assert.Equal("Luis Pérez", rejilla.Rows(0).Cells("Texto1").Value)
        End Using
    End Sub

    <Fact>
    Public Sub NuevoClienteSeGrabaEnLaFichaDeClientes()
        ' Los manejadores son de Clientes.frmPrincipal (030), la clase base de la ficha que abre cmdNuevo.
        Dim ficha As Action(Of Form, String) = Sub(d, m) GetType(Clientes.frmPrincipal).GetMethod(m, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(d, {d, EventArgs.Empty})
        Using AlAbrir(Of Clientes.frm_Principal)(Sub(d)
                                                     ficha(d, "cmdnuevo_Click")
                                                     Control(Of TextBox)(d, "txt_nombre").Text = "Marta"
                                                     Control(Of TextBox)(d, "txt_apellidos").Text = "Gil"
                                                     ficha(d, "bt_aceptar_Click")
                                                     ' Closing the dialog ends its modal loop, so the
                                                     ' OpenPrincipalForm call returns and the count can
                                                     ' be checked.
                                                     d.Close()
                                                 End Sub)
            Pulsar(formulario, "OpenPrincipalForm")
        End Using
        Assert.Equal(1L, CLng(Valor(conexion, "SELECT COUNT(*) FROM Clientes WHERE nombre = 'Marta' AND apellidos = 'Gil'")))
    End Sub

    <Fact>
    Public Sub LaBanderaAbreLaConfiguracionRegional()
        Pulsar(formulario, "OnConfigClick")
        ' Single() fails unless exactly one configuration window is open. That window is then
        ' closed so it does not remain open after the test.
        Application.OpenForms.OfType(Of ConfiguracionRegional.frmPrincipal).Single().Close()
    End Sub

    <Fact>
    Public Sub SinFicheroDeAyudaLoAvisa()
        Dim aviso As String = Nothing
        ' This timer is never stopped. It closes every modal form it finds and records its
        ' caption, until the Using block disposes it after OnHelpClick returns.
        Using temporizador As New Timer With {.Interval = 200}
            AddHandler temporizador.Tick,
                Sub()
                    For Each ventana In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                        aviso = ventana.Text
                        ventana.Close()
                    Next
                End Sub
            temporizador.Start()
            Pulsar(formulario, "OnHelpClick")
        End Using
        Assert.Equal("Video", aviso)
    End Sub
End Class
