Public Class msCounterPruebas

    <Fact>
    Public Sub J1_UnCodigoQueNoCorrespondeALaInstalacionSeRechaza()
        Dim instalacion = New String("1"c, 60)
        Dim activacion = "123456789012345678901234567890123456789012345678901234" & "0000000000000042"
        Assert.False(New Global.msCounter.msDisplayOne().Comprobacion(activacion, instalacion))
    End Sub

    <Fact>
    Public Sub J4_ElNombreDeLaBaseEnMayusculas()
        Using conexion = NuevaBase()
            ' AppHelpers es un módulo Friend de msCounter.dll: se llama por su nombre.
            Dim ayudantes = GetType(Global.msCounter.msCounter).Assembly.GetType("App.Core.AppHelpers")
            Assert.Equal(UCase(conexion.Database), ayudantes.GetMethod("GetDatabaseName").Invoke(Nothing, {conexion}))
        End Using
    End Sub

    <Fact>
    Public Sub J5_ElContratoDelServidorDeLicenciasDaSusOperaciones()
        Dim contrato = System.ServiceModel.Description.ContractDescription.GetContract(GetType(Global.msCounter.BraveVik.IService1))
        Assert.Equal("BraveVik.IService1", contrato.ConfigurationName)
        Assert.Equal(14, contrato.Operations.Count)
        Assert.NotNull(contrato.Operations.Find("RegistrarLicencia"))
    End Sub

End Class
