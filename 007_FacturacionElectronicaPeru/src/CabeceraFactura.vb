''' <summary>
''' Private constants fix the JSON property names of the invoice header, so the spelling and casing
''' of each key is kept in one place. Each value is exactly the text after the cNameJson_ prefix.
''' Blank lines split the keys into groups: the operation type, then the fec/hor and local keys, the
''' Usuario keys, the currency, the seven sum keys, and the version identifiers.
''' </summary>
Public Class CabeceraFactura

    Private Const cNameJson_tipOperacion As String = "tipOperacion"

    Private Const cNameJson_fecEmision As String = "fecEmision"
    Private Const cNameJson_horEmision As String = "horEmision"
    Private Const cNameJson_fecVencimiento As String = "fecVencimiento"
    Private Const cNameJson_codLocalEmisor As String = "codLocalEmisor"

    Private Const cNameJson_tipDocUsuario As String = "tipDocUsuario"
    Private Const cNameJson_numDocUsuario As String = "numDocUsuario"
    Private Const cNameJson_rznSocialUsuario As String = "rznSocialUsuario"

    Private Const cNameJson_tipMoneda As String = "tipMoneda"

    Private Const cNameJson_sumTotTributos As String = "sumTotTributos"
    Private Const cNameJson_sumTotValVenta As String = "sumTotValVenta"
    Private Const cNameJson_sumPrecioVenta As String = "sumPrecioVenta"
    Private Const cNameJson_sumDescTotal As String = "sumDescTotal"
    Private Const cNameJson_sumOtrosCargos As String = "sumOtrosCargos"
    Private Const cNameJson_sumTotalAnticipos As String = "sumTotalAnticipos"
    Private Const cNameJson_sumImpVenta As String = "sumImpVenta"

    'Used for identifying the Version of the UBL standard.
    Private Const cNameJson_ublVersionId As String = "ublVersionId"
    ''' <summary>
    ''' Kept next to ublVersionId as the second identifier key of the header.
    ''' </summary>
    Private Const cNameJson_customizationId As String = "customizationId"

End Class
