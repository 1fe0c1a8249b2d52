' Holds the data of one electronic invoice as plain nested classes with no logic, to be filled by
' calling code and passed along as a single object. DocumentoElectronico is the root: it holds one
' Cabecera plus lists of global variables, item lines, legends, extra line properties and tax
' totals. Every field is a String, so numbers, dates and codes are formatted by whoever fills the
' object. Nothing here validates, computes or cross-checks totals, so the caller must keep header
' sums consistent with the item lines.
Imports System.Collections.Generic

''' <summary>
''' The outer class has no members of its own and only groups the nested types, so outside code
''' refers to them as FacturaPeru.Cabecera, FacturaPeru.Detalle and so on.
''' </summary>
Public Class FacturaPeru

    ''' <summary>
    ''' There is one instance per document. Amounts such as sumImpVenta are kept as text and are not
    ''' derived from Detalle or Tributo, so they must be computed and formatted before assignment.
    ''' </summary>
    Public Class Cabecera

        Public Property tipOperacion As String
        Public Property fecEmision As String
        Public Property horEmision As String
        Public Property fecVencimiento As String
        Public Property codLocalEmisor As String
        Public Property tipDocUsuario As String
        Public Property numDocUsuario As String
        Public Property rznSocialUsuario As String
        Public Property tipMoneda As String
        Public Property sumTotTributos As String
        Public Property sumTotValVenta As String
        Public Property sumPrecioVenta As String
        Public Property sumDescTotal As String
        Public Property sumOtrosCargos As String
        Public Property sumTotalAnticipos As String
        Public Property sumImpVenta As String

        Public Property ublVersionId As String
        Public Property customizationId As String

    End Class

    ''' <summary>
    ''' Entries go in DocumentoElectronico.variablesGlobales, and no limit on their count is set
    ''' here.
    ''' </summary>
    Public Class VariablesGlobale

        Public Property tipVariableGlobal As String
        Public Property codTipoVariableGlobal As String
        Public Property porVariableGlobal As String
        Public Property monMontoVariableGlobal As String
        Public Property mtoVariableGlobal As String
        Public Property monBaseImponibleVariableGlobal As String
        Public Property mtoBaseImpVariableGlobal As String

    End Class

    ''' <summary>
    ''' Each instance is one item line. The IGV, ISC, other and ICBPER tax groups each carry a code,
    ''' amount, name and type code. The ICBPER group uses a bag count and per-unit amount where the
    ''' others carry a base and percentage.
    ''' </summary>
    Public Class Detalle

        Public Property codUnidadMedida As String
        Public Property ctdUnidadItem As String
        Public Property codProducto As String
        Public Property codProductoSUNAT As String
        Public Property desItem As String
        Public Property mtoValorUnitario As String
        Public Property sumTotTributosItem As String
        Public Property codTriIGV As String
        Public Property mtoIgvItem As String
        Public Property mtoBaseIgvItem As String
        Public Property nomTributoIgvItem As String
        Public Property codTipTributoIgvItem As String
        Public Property tipAfeIGV As String
        Public Property porIgvItem As String
        Public Property codTriISC As String
        Public Property mtoIscItem As String
        Public Property mtoBaseIscItem As String
        Public Property nomTributoIscItem As String
        Public Property codTipTributoIscItem As String
        Public Property tipSisISC As String
        Public Property porIscItem As String
        Public Property codTriOtro As String
        Public Property mtoTriOtroItem As String
        Public Property mtoBaseTriOtroItem As String
        Public Property nomTributoOtroItem As String
        Public Property codTipTributoOtroItem As String
        Public Property porTriOtroItem As String
        Public Property codTriIcbper As String
        Public Property mtoTriIcbperItem As String
        Public Property ctdBolsasTriIcbperItem As String
        Public Property nomTributoIcbperItem As String
        Public Property codTipTributoIcbperItem As String
        Public Property mtoTriIcbperUnidad As String
        Public Property mtoPrecioVentaUnitario As String
        Public Property mtoValorVentaItem As String
        Public Property mtoValorReferencialUnitario As String

    End Class

    Public Class Leyenda

        Public Property codLeyenda As String
        Public Property desLeyenda As String

    End Class

    Public Class AdicionalDetalle

        Public Property idLinea As String
        Public Property nomPropiedad As String
        Public Property codPropiedad As String
        Public Property valPropiedad As String
        Public Property fecInicioPropiedad As String
        Public Property horInicioPropiedad As String
        Public Property fecFinPropiedad As String
        Public Property numDiasPropiedad As String
        Public Property codBienPropiedad As String

    End Class

    ''' <summary>
    ''' One tax total for the whole document, stored in DocumentoElectronico.tributos.
    ''' </summary>
    Public Class Tributo

        Public Property ideTributo As String
        Public Property nomTributo As String
        Public Property codTipTributo As String
        Public Property mtoBaseImponible As String
        Public Property mtoTributo As String

    End Class

    ''' <summary>
    ''' All six properties start as Nothing. The caller must assign a Cabecera and a new List for
    ''' each collection before adding items, or Add throws NullReferenceException.
    ''' </summary>
    Public Class DocumentoElectronico

        Public Property cabecera As Cabecera
        Public Property variablesGlobales As List(Of VariablesGlobale)
        Public Property detalle As List(Of Detalle)
        Public Property leyendas As List(Of Leyenda)
        Public Property adicionalDetalle As List(Of AdicionalDetalle)
        Public Property tributos As List(Of Tributo)

    End Class

End Class
