''' <summary>
''' Holds, as private string constants, the key names for one invoice detail line: quantity and
''' unit, product codes and description, unit value, a total-tax key, one key group per tax, and
''' line-level price and value keys. Being Const, each value is fixed at compile time and visible
''' only inside this class. Each tax group repeats one pattern of code, amount, name and type-code
''' keys, plus its own extra keys.
''' </summary>
Public Class DetalleFactura

    ''' <summary>
    ''' Private key-name constants for one invoice line; each string value equals its name after the
    ''' cNameJson_ prefix.
    ''' </summary>
    Private Const cNameJson_codUnidadMedida As String = "codUnidadMedida"
    ''' <summary>
    ''' Changing a value here changes the key text itself, so the constant name must change with it
    ''' to keep the naming rule above.
    ''' </summary>
    Private Const cNameJson_ctdUnidadItem As String = "ctdUnidadItem"
    Private Const cNameJson_codProducto As String = "codProducto"
    Private Const cNameJson_codProductoSUNAT As String = "codProductoSUNAT"
    Private Const cNameJson_desItem As String = "desItem"
    Private Const cNameJson_mtoValorUnitario As String = "mtoValorUnitario"
    ''' <summary>
    ''' This single total-tax key is separate from the per-group amount keys that follow.
    ''' </summary>
    Private Const cNameJson_sumTotTributosItem As String = "sumTotTributosItem"

    'Código de tributo IGV
    Private Const cNameJson_codTriIGV As String = "codTriIGV"
    Private Const cNameJson_mtoIgvItem As String = "mtoIgvItem"
    Private Const cNameJson_mtoBaseIgvItem As String = "mtoBaseIgvItem"
    Private Const cNameJson_nomTributoIgvItem As String = "nomTributoIgvItem"
    Private Const cNameJson_codTipTributoIgvItem As String = "codTipTributoIgvItem"
    ''' <summary>
    ''' IGV adds an affectation-type key and a rate key to the shared pattern.
    ''' </summary>
    Private Const cNameJson_tipAfeIGV As String = "tipAfeIGV"
    Private Const cNameJson_porIgvItem As String = "porIgvItem"

    'Código de tributo ISC
    Private Const cNameJson_codTriISC As String = "codTriISC"
    Private Const cNameJson_mtoIscItem As String = "mtoIscItem"
    Private Const cNameJson_mtoBaseIscItem As String = "mtoBaseIscItem"
    Private Const cNameJson_nomTributoIscItem As String = "nomTributoIscItem"
    Private Const cNameJson_codTipTributoIscItem As String = "codTipTributoIscItem"
    ''' <summary>
    ''' ISC differs from IGV only here, with a system-type key in place of tipAfeIGV.
    ''' </summary>
    Private Const cNameJson_tipSisISC As String = "tipSisISC"
    Private Const cNameJson_porIscItem As String = "porIscItem"

    'Código de otro tributo
    Private Const cNameJson_codTriOtro As String = "codTriOtro"
    Private Const cNameJson_mtoTriOtroItem As String = "mtoTriOtroItem"
    Private Const cNameJson_mtoBaseTriOtroItem As String = "mtoBaseTriOtroItem"
    Private Const cNameJson_nomTributoOtroItem As String = "nomTributoOtroItem"
    Private Const cNameJson_codTipTributoOtroItem As String = "codTipTributoOtroItem"
    ''' <summary>
    ''' The other-tax group has a rate key but no type key of its own.
    ''' </summary>
    Private Const cNameJson_porTriOtroItem As String = "porTriOtroItem"

    'Código de tributo ICBPER
    Private Const cNameJson_codTriIcbper As String = "codTriIcbper"
    Private Const cNameJson_mtoTriIcbperItem As String = "mtoTriIcbperItem"
    ''' <summary>
    ''' ICBPER has no base or rate key; a count key and a per-unit amount key take their place.
    ''' </summary>
    Private Const cNameJson_ctdBolsasTriIcbperItem As String = "ctdBolsasTriIcbperItem"
    Private Const cNameJson_nomTributoIcbperItem As String = "nomTributoIcbperItem"
    Private Const cNameJson_codTipTributoIcbperItem As String = "codTipTributoIcbperItem"
    Private Const cNameJson_mtoTriIcbperUnidad As String = "mtoTriIcbperUnidad"

    Private Const cNameJson_mtoPrecioVentaUnitario As String = "mtoPrecioVentaUnitario"
    Private Const cNameJson_mtoValorVentaItem As String = "mtoValorVentaItem"
    ''' <summary>
    ''' A second unit-value key, apart from mtoValorUnitario.
    ''' </summary>
    Private Const cNameJson_mtoValorReferencialUnitario As String = "mtoValorReferencialUnitario"

End Class
