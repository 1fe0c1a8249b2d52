' Turns one input code into five tax attributes: a category, a percentage rate, a tribute code, a
' tribute name and an international code. Each attribute comes from its own Select Case over
' strings fetched by number from Cadenas.Obtener. The functions share no state and can be called
' in any order. Each checks its Case lists in sequence and returns the first match. Every function
' has a Case Else, so an unrecognized code raises no error and gets the same result as the code
' from Cadenas.Obtener(5981).
Imports FacturacionElectronicaPeru
Namespace Global.A
Module Tributos
    ''' <summary>
    ''' Returns one of three category strings. Every code that ObtenerPorcentaje rates at zero lands
    ''' in a category other than Cadenas.Obtener(6481). For example, the code from
    ''' Cadenas.Obtener(64261) gets Cadenas.Obtener(64301) here and 0 there, while the code from
    ''' Cadenas.Obtener(56517) gets Cadenas.Obtener(6481) here and 18 there.
    ''' </summary>
    Function ObtenerCategoria(codigo As String) As String
        Dim resultado As String
        Select Case codigo
            Case Cadenas.Obtener(5981), Cadenas.Obtener(56517), Cadenas.Obtener(64226), Cadenas.Obtener(64231), Cadenas.Obtener(64236), Cadenas.Obtener(64241), Cadenas.Obtener(64246), Cadenas.Obtener(64251)
                resultado = Cadenas.Obtener(6481)
            Case Cadenas.Obtener(1905)
                resultado = Cadenas.Obtener(6481) 'BASE IMPONIBLE
            Case Cadenas.Obtener(64256)
                resultado = Cadenas.Obtener(48972)
            Case Cadenas.Obtener(64261), Cadenas.Obtener(64266), Cadenas.Obtener(64271), Cadenas.Obtener(64276), Cadenas.Obtener(64281), Cadenas.Obtener(64286), Cadenas.Obtener(64291)
                resultado = Cadenas.Obtener(64301)
            Case Cadenas.Obtener(64296)
                resultado = Cadenas.Obtener(48972)
            ' Unlisted codes share the category of the first two cases, so a new code belonging
            ' there needs no Case of its own.
            Case Else
                resultado = Cadenas.Obtener(6481)
        End Select
        Return resultado
    End Function
    ''' <summary>
    ''' The rate is a whole percentage, so 18 means eighteen percent rather than 0.18. The integer
    ''' literals convert to the Decimal result exactly.
    ''' </summary>
    Function ObtenerPorcentaje(codigo As String) As Decimal
        Dim resultado As Decimal
        Select Case codigo
            Case Cadenas.Obtener(5981)
                resultado = 18 'IGV
            Case Cadenas.Obtener(1905)
                resultado = 18 'IGV
            ' Only these codes give a zero rate; every other code, known or not, gets 18.
            Case Cadenas.Obtener(64256), Cadenas.Obtener(64261), Cadenas.Obtener(64266), Cadenas.Obtener(64271), Cadenas.Obtener(64276), Cadenas.Obtener(64281), Cadenas.Obtener(64286), Cadenas.Obtener(64291), Cadenas.Obtener(64296)
                resultado = 0.00D
            Case Else
                resultado = 18 'IGV
        End Select
        Return resultado
    End Function
    ''' <summary>
    ''' The code from Cadenas.Obtener(64304) is matched only here; the other four functions send it
    ''' to their Case Else.
    ''' </summary>
    Function ObtenerCodigoTributo(codigo As String) As String
        Dim resultado As String
        Select Case codigo
            Case Cadenas.Obtener(5981)
                resultado = Cadenas.Obtener(6063)
            Case Cadenas.Obtener(56517), Cadenas.Obtener(64226), Cadenas.Obtener(64231), Cadenas.Obtener(64236), Cadenas.Obtener(64241), Cadenas.Obtener(64246)
                resultado = Cadenas.Obtener(64309)
            Case Cadenas.Obtener(64251)
                resultado = Cadenas.Obtener(64318)
            Case Cadenas.Obtener(1905) 'BASE IMPONIBLE
                resultado = Cadenas.Obtener(64327)
            Case Cadenas.Obtener(64256), Cadenas.Obtener(64266)
                resultado = Cadenas.Obtener(64309)
            Case Cadenas.Obtener(64261)
                resultado = Cadenas.Obtener(64336)
            Case Cadenas.Obtener(64271), Cadenas.Obtener(64276), Cadenas.Obtener(64281), Cadenas.Obtener(64286), Cadenas.Obtener(64291), Cadenas.Obtener(64304)
                resultado = Cadenas.Obtener(64309)
            Case Cadenas.Obtener(64296)
                resultado = Cadenas.Obtener(64345)
            Case Else
                resultado = Cadenas.Obtener(6063)
        End Select
        Return resultado
    End Function
    ''' <summary>
    ''' The groupings here differ from ObtenerCodigoTributo. The codes from Cadenas.Obtener(64246)
    ''' and Cadenas.Obtener(64251) share the name given to Cadenas.Obtener(5981), yet they receive
    ''' different tribute codes, Cadenas.Obtener(64309) and Cadenas.Obtener(64318). A change to one
    ''' table should be checked against the other.
    ''' </summary>
    Function ObtenerNombreTributo(codigo As String) As String
        Dim resultado As String
        Select Case codigo
            Case Cadenas.Obtener(5981)
                resultado = Cadenas.Obtener(64354)
            Case Cadenas.Obtener(56517), Cadenas.Obtener(64226), Cadenas.Obtener(64231), Cadenas.Obtener(64236), Cadenas.Obtener(64241)
                resultado = Cadenas.Obtener(64361)
            Case Cadenas.Obtener(64246), Cadenas.Obtener(64251)
                resultado = Cadenas.Obtener(64354)
            Case Cadenas.Obtener(1905) 'BASE IMPONIBLE
                resultado = Cadenas.Obtener(64368)
            Case Cadenas.Obtener(64256)
                resultado = Cadenas.Obtener(64361)
            Case Cadenas.Obtener(64261)
                resultado = Cadenas.Obtener(64375)
            Case Cadenas.Obtener(64266)
                resultado = Cadenas.Obtener(64361)
            Case Cadenas.Obtener(64271), Cadenas.Obtener(64276), Cadenas.Obtener(64281), Cadenas.Obtener(64286), Cadenas.Obtener(64291)
                resultado = Cadenas.Obtener(64375)
            Case Cadenas.Obtener(64296)
                resultado = Cadenas.Obtener(64382)
            Case Else
                resultado = Cadenas.Obtener(64354)
        End Select
        Return resultado
    End Function
    ''' <summary>
    ''' Only two results are possible: Cadenas.Obtener(64389) or Cadenas.Obtener(64396). Each listed
    ''' code appears in exactly one Case, so the many separate blocks that return
    ''' Cadenas.Obtener(64396) could be merged without changing any result.
    ''' </summary>
    Function ObtenerCodigoInternacional(codigo As String) As String
        Dim resultado As String
        Select Case codigo
            Case Cadenas.Obtener(5981)
                resultado = Cadenas.Obtener(64389)
            Case Cadenas.Obtener(56517), Cadenas.Obtener(64226), Cadenas.Obtener(64231), Cadenas.Obtener(64236), Cadenas.Obtener(64241)
                resultado = Cadenas.Obtener(64396)
            Case Cadenas.Obtener(64246), Cadenas.Obtener(64251)
                resultado = Cadenas.Obtener(64389)
            Case Cadenas.Obtener(1905)
                resultado = Cadenas.Obtener(64389)
            Case Cadenas.Obtener(64256)
                resultado = Cadenas.Obtener(64396)
            Case Cadenas.Obtener(64261)
                resultado = Cadenas.Obtener(64396)
            Case Cadenas.Obtener(64266)
                resultado = Cadenas.Obtener(64396)
            Case Cadenas.Obtener(64271), Cadenas.Obtener(64276)
                resultado = Cadenas.Obtener(64396)
            Case Cadenas.Obtener(64281), Cadenas.Obtener(64286)
                resultado = Cadenas.Obtener(64396)
            Case Cadenas.Obtener(64291)
                resultado = Cadenas.Obtener(64396)
            Case Cadenas.Obtener(64296)
                resultado = Cadenas.Obtener(64396)
            Case Else
                resultado = Cadenas.Obtener(64389)
        End Select
        Return resultado
    End Function
End Module
End Namespace
