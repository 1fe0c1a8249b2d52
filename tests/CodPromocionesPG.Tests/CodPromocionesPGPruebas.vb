' Tests ComprobarPromocion and ComprobarActualizacion against a PostgreSQL database that exists
' only for one test. The constructor creates a uniquely named database through the maintenance
' database, opens a connection to it and runs the schema file copied beside the test assembly.
' Dispose closes that connection before dropping the database. Sql runs statements on it and
' returns the first value, while TextoDeVentana reads a label from a modal window and closes it so
' that the blocked call can return. Rows are keyed by company and article codes joined together,
' as the queries on "d1p1" show.
Imports CodPromociones_PG

''' <summary>
''' 004 sobre el PostgreSQL de esta máquina (el de los ajustes del arranque): cada prueba en una base nueva creada
''' desde db/esquema_postgres.sql, con la clave empresa+artículo "d1" & "p1" (003 pasa el SQL a minúsculas).
''' </summary>
Public Class CodPromocionesPGPruebas
    Implements IDisposable

    ''' <summary>
    ''' Pooling is off so that Close really ends the session; DROP DATABASE in Dispose fails while
    ''' any session is still connected to the database.
    ''' </summary>
    Private Const Servidor As String = "Host=localhost;Port=5432;Username=postgres;Password=postgres;Persist Security Info=true;Pooling=false"
    ''' <summary>
    ''' The N format gives 32 hex digits without hyphens, so the name is a valid unquoted identifier
    ''' and is unique to each test instance.
    ''' </summary>
    Private ReadOnly nombre As String = "prueba_" & Guid.NewGuid().ToString("N")
    Private ReadOnly pg As NpgsqlConnection

    Public Sub New()
        ' A database cannot be created from a connection to itself, so this goes through the
        ' postgres database on its own short-lived connection.
        Ejecutar(Servidor & ";Database=postgres", "CREATE DATABASE " & nombre)
        pg = New NpgsqlConnection(Servidor & ";Database=" & nombre)
        pg.Open()
        Sql(IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(CodPromocionesPGPruebas).Assembly.Location), "esquema_postgres.sql")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        pg.Close()
        ' Runs after pg.Close, because PostgreSQL refuses to drop a database with open sessions.
        Ejecutar(Servidor & ";Database=postgres", "DROP DATABASE " & nombre)
    End Sub

    Private Shared Sub Ejecutar(cadena As String, sql As String)
        Using c As New NpgsqlConnection(cadena)
            c.Open()
            Using orden As New NpgsqlCommand(sql, c)
                orden.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function Sql(texto As String) As Object
        Using orden As New NpgsqlCommand(texto, pg)
            ' Returns the first column of the first row, which is Int64 for count(*). It also
            ' serves for statements that return nothing.
            Return orden.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Abre la ventana modal con la acción dada y devuelve el texto del control nombrado antes de cerrarla.</summary>
    Private Function TextoDeVentana(accion As Action, control As String) As String
        Dim texto As String = Nothing
        ' A Windows Forms Timer ticks through the message loop, which keeps running while a modal
        ' window is shown. The tick can therefore find and close the modal that accion opened, and
        ' without it accion would never return.
        Dim temporizador As New Timer With {.Interval = 200}
        AddHandler temporizador.Tick,
            Sub()
                For Each ventana As Form In Application.OpenForms.Cast(Of Form).ToList()
                    ' The label is read before Close, since it goes away with the window. Only
                    ' modal windows are touched, so other open forms stay.
                    If ventana.Modal Then texto = Comun.Control(Of Label)(ventana, control).Text : ventana.Close()
                Next
            End Sub
        temporizador.Start()
        accion()
        temporizador.Stop()
        Return texto
    End Function

    <Fact>
    Public Sub DiaDePromocionGrabaUnaSolaPromocionDe48HorasY24EnDomingo()
        Dim promocion As New ComprobarPromocion(pg, "d1", "p1", "")
        Assert.False(promocion.EsDiaPromocion(#12/15/2026#))
        Assert.Equal(0L, Sql("SELECT count(*) FROM Promocion"))
        ' Only some dates are promotion days: the first date writes nothing. This one creates one
        ' promotion, and asking again on the same day must not add a second.
        Assert.True(promocion.EsDiaPromocion(#12/28/2026#))
        Assert.True(promocion.EsDiaPromocion(#12/28/2026#))
        Assert.Equal(1L, Sql("SELECT count(*) FROM Promocion WHERE empresa='d1p1'"))
        Assert.Equal(48, Sql("SELECT codpromo FROM PromoHoraInicio WHERE empresa='d1p1'"))
        Assert.True(New ComprobarPromocion(pg, "d2", "p1", "").EsDiaPromocion(#12/27/2026#))
        ' The date that the test name treats as a Sunday gets 24 hours for the second company,
        ' against 48 for the first.
        Assert.Equal(24, Sql("SELECT codpromo FROM PromoHoraInicio WHERE empresa='d2p1'"))
    End Sub

    <Fact>
    Public Sub LaPromocionDuraLasHorasDesdeLasDiezDelDiaDeInicio()
        ' Traced with the start at ten on fecha_desde: starting yesterday, 48 hours end tomorrow
        ' at ten, so the promotion is active, but only for its own key. Starting three days back,
        ' they ended yesterday at ten.
        Sql("INSERT INTO Promocion VALUES (1, '2', current_date - 1, 'd1p1'); INSERT INTO PromoDesc VALUES (1, 20, 'd1p1'); INSERT INTO PromoHoraInicio VALUES (1, current_date, 'd1p1', 48)")
        Assert.True(New ComprobarPromocion(pg, "d1", "p1", "").HayPromocionActiva())
        Assert.False(New ComprobarPromocion(pg, "d2", "p1", "").HayPromocionActiva())
        Sql("UPDATE Promocion SET fecha_desde = current_date - 3")
        Assert.False(New ComprobarPromocion(pg, "d1", "p1", "").HayPromocionActiva())
    End Sub

    <Fact>
    Public Sub LaVentanaDePromocionMuestraSuPrecioYBorrarLaQuita()
        Dim promocion As New ComprobarPromocion(pg, "d1", "p1", "")
        promocion.EsDiaPromocion(#12/28/2026#)
        Assert.Equal("Precio: 20", TextoDeVentana(Sub() promocion.MostrarPromocion(Drawing.Point.Empty, Drawing.Size.Empty), "lblPrecio"))
        ' A row under another key is added before BorrarPromocion, so the two counts show that the
        ' delete removes only this key's rows.
        Sql("INSERT INTO Promocion VALUES (1, '2', current_date, 'OTRA')")
        promocion.BorrarPromocion()
        Assert.Equal(0L, Sql("SELECT count(*) FROM Promocion WHERE empresa='d1p1'"))
        Assert.Equal(1L, Sql("SELECT count(*) FROM Promocion"))
    End Sub

    <Fact>
    Public Sub ElAvisoDeActualizacionSeMuestraTresVecesYPasaAMañana()
        Dim aviso As New ComprobarActualizacion(pg, "d1", "p1")
        ' On an empty table the first check is expected to create the notice dated tomorrow, as
        ' dd/MM/yy text, and not show it.
        Assert.False(aviso.EsDiaDeActualizacion())
        Assert.Equal(Date.Now.AddDays(1).ToString("dd/MM/yy"), Sql("SELECT fecha_apar FROM ACTUALIZACION"))
        ' With importancia 90 and two showings already made, the next check shows a third time.
        ' The one after that resets num_aparicion to 0 instead of showing.
        Sql("UPDATE ACTUALIZACION SET importancia = 90, num_aparicion = 2")
        Assert.True(aviso.EsDiaDeActualizacion())
        Assert.Equal(3, Sql("SELECT num_aparicion FROM ACTUALIZACION"))
        Assert.False(aviso.EsDiaDeActualizacion())
        Assert.Equal(0, Sql("SELECT num_aparicion FROM ACTUALIZACION"))
        Assert.StartsWith("comprueba que esta instalada", TextoDeVentana(Sub() aviso.MostrarActualizcion(Drawing.Point.Empty, New Drawing.Size(502, 212)), "lblLinea1"))
    End Sub

    <Fact>
    Public Sub ElAvisoNormalDeHoySeMuestraCuentaUnaVezYPasaAMañana()
        Dim aviso As New ComprobarActualizacion(pg, "d1", "p1")
        aviso.EsDiaDeActualizacion()
        ' Moving fecha_apar to today makes an ordinary notice due. It shows once, counts one
        ' showing and moves the date to tomorrow, so a second check on the same day returns False.
        Sql("UPDATE ACTUALIZACION SET fecha_apar = to_char(current_date, 'DD/MM/YY')")
        Assert.True(aviso.EsDiaDeActualizacion())
        Assert.Equal(1, Sql("SELECT num_aparicion FROM ACTUALIZACION"))
        Assert.Equal(Date.Now.AddDays(1).ToString("dd/MM/yy"), Sql("SELECT fecha_apar FROM ACTUALIZACION"))
        Assert.False(aviso.EsDiaDeActualizacion())
    End Sub
End Class
