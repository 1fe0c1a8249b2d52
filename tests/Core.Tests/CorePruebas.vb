Imports System.Reflection

Public Class CorePruebas

    <Fact>
    Public Sub J1_LosGlobalesDanLaEtiquetaDelIdiomaYLaDejanComoEstaSiNoLaConocen()
        ' GlobalState es un módulo Friend de Core.dll: se llega a él por su nombre, como lo comparten sus ventanas.
        Dim globales = Assembly.Load("Core").GetType("Core.GlobalState")
        Dim campos = BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public
        Assert.IsType(Of Utilidades.VariablesIniciales)(globales.GetField("InitialValues", campos).GetValue(Nothing))
        globales.GetField("LanguageCode", campos).SetValue(Nothing, "xx")
        ' Las etiquetas conocidas están ocultas (StringTable): un código que no está entre ellas vuelve igual.
        Assert.Equal("xx", globales.GetMethod("GetLanguageTag", campos).Invoke(Nothing, Nothing))
    End Sub

End Class
