''' <summary>
''' Checks that msDisplayOne.Comprobacion rejects an activation code that does not match a
''' 60-character installation code, and that GetDatabaseName returns the connection's database name
''' in upper case.
''' </summary>
Public Class msCounterPruebas

    <Fact>
    Public Sub UnCodigoQueNoCorrespondeALaInstalacionSeRechaza()
        Dim instalacion = New String("1"c, 60)
        Dim activacion = "123456789012345678901234567890123456789012345678901234" & "0000000000000042"
        Assert.False(New Global.msCounter.msDisplayOne().Comprobacion(activacion, instalacion))
    End Sub

    <Fact>
    Public Sub ElNombreDeLaBaseEnMayusculas()
        Using conexion = NuevaBase()
            ' AppHelpers es un módulo Friend de msCounter.dll: se llama por su nombre.
            Dim ayudantes = GetType(Global.msCounter.msCounter).Assembly.GetType("App.Core.AppHelpers")
            Assert.Equal(UCase(conexion.Database), ayudantes.GetMethod("GetDatabaseName").Invoke(Nothing, {conexion}))
        End Using
    End Sub

End Class
