Imports System.ServiceModel.Description

Public Class ServicioAyudaWCFPruebas

    <Fact>
    Public Sub J1_ElContratoDeLosTextosDeAyudaDaSusOperacionesConLasAccionesDelServicio()
        Dim contrato = ContractDescription.GetContract(GetType(ServicioAyuda.ServicioAyudaWCF.IService1))
        Assert.Equal("ServicioAyudaWCF.IService1", contrato.ConfigurationName)
        Assert.Equal({"EliminarTexto", "EstaActivo", "InsertarTexto", "ModificarTexto", "ObtenerTexto", "UltimoId"}, contrato.Operations.Select(Function(o) o.Name).OrderBy(Function(n) n))
        Dim obtener = contrato.Operations.Find("ObtenerTexto")
        Assert.Equal("http://tempuri.org/IService1/ObtenerTexto", obtener.Messages(0).Action)
        Assert.Equal("http://tempuri.org/IService1/ObtenerTextoResponse", obtener.Messages(1).Action)
    End Sub

End Class
