' Textos ocultos de 008: el código lee sus textos, su SQL y los nombres de sus columnas a través de estos accesores
' (Idioma.T(n), transcode.*, aSii260.*, Texto_Com_Npt_*), cuyos datos no están en el repositorio ni se entregan.
' Devuelven "" para que el código compile; nada se descifra.

Friend Class Idioma
    ''' <summary>
    ''' Returns the same value for every n, so a text picked by number does not depend on the number
    ''' passed.
    ''' </summary>
    Friend Shared Function T(n As Integer) As String
        Return ""
    End Function
End Class

Friend Class transcode
    ''' <summary>
    ''' Shared ReadOnly fields are fixed when the class is first used. In frmConsultaFacturasVF, _0
    ''' and _1 wrap a sale number into the Update_BD_Local search criterion, and c5 joins p6 in the
    ''' test for Listado_Ventas_F. F1 gates verfacturapdf, and com_1, Application.StartupPath and
    ''' sql_nom are joined in that order into the connection string.
    ''' </summary>
    Friend Shared ReadOnly F1 As String = "", _0 As String = "", _1 As String = "", c5 As String = "", com_1 As String = "", sql_nom As String = ""
    ''' <summary>
    ''' p2, p3 and p4 form the program-type test that chooses both Listado_Ventas_R and
    ''' EnvioAutomaticoVeriFactu. p5 goes to every listing as idiomaTrad, and p7 and p8 are the
    ''' codigoFactura values of the cancelled and rectified filters.
    ''' </summary>
    Friend Shared ReadOnly p2 As String = "", p3 As String = "", p4 As String = "", p5 As String = "", p6 As String = "", p7 As String = "", p8 As String = ""
    ''' <summary>
    ''' LblRehacer_Click shows p12 and expects p11 back. p13 is the pending-send tipo, and p14 and
    ''' p15 are the columns holding invoice and ticket numbers. p16 is the base update condition,
    ''' and p17 is the first argument of each Update_BD_Local call.
    ''' </summary>
    Friend Shared ReadOnly p11 As String = "", p12 As String = "", p13 As String = "", p14 As String = "", p15 As String = "", p16 As String = "", p17 As String = ""
    ''' <summary>
    ''' p18, p19 and p6 choose EnvioAutomaticoVeriFactu_Facturacion, and p20 and p21 are the text
    ''' and title of the no-connection message. p22, then p23 plus the number, then p24 are joined
    ''' in that order into the pending-invoice query.
    ''' </summary>
    Friend Shared ReadOnly p18 As String = "", p19 As String = "", p20 As String = "", p21 As String = "", p22 As String = "", p23 As String = "", p24 As String = ""
    ''' <summary>
    ''' p25 marks a row after a send without a server error. p26 selects modifications, whose
    ''' criterion ends in p28 and whose query wraps the number in p29 and p30. The reader columns
    ''' p31 and p32 feed ModificacionFacturaVF_R.
    ''' </summary>
    Friend Shared ReadOnly p25 As String = "", p26 As String = "", p28 As String = "", p29 As String = "", p30 As String = "", p31 As String = "", p32 As String = ""
    ''' <summary>
    ''' p33 selects cancellations, whose update condition is p16 followed by p35.
    ''' </summary>
    Friend Shared ReadOnly p33 As String = "", p35 As String = ""
End Class

Friend Class aSii260
    ''' <summary>
    ''' The upper-cased program type is searched for T5 or T2 to load boletas instead of tickets.
    ''' T80 and T79 are the tipoComprobante values of the rejected and received filters.
    ''' </summary>
    Friend Shared ReadOnly T2 As String = "", T5 As String = "", T79 As String = "", T80 As String = ""
End Class

Friend Module TextosOcultosVisor
    Friend ReadOnly Texto_Com_Npt_6c19082 As String = ""
End Module

''' <summary>El SQL, las columnas y los formatos del listado de ventas VeriFactu (constantes.varConsulta(n)).</summary>
Friend Class constantes
    Friend Shared ReadOnly K_Cantidad_cor As String = "", K_formatoFecha As String = "", K_posicionCarpeta As String = "", K_posicionEtiquetaImpresionWord As String = ""
    Friend Shared ReadOnly K_posicionImpresion As String = "", K_posicionimpuestoincluido As String = ""
    ''' <summary>
    ''' Ignores both n and idioma, so every query number in every language yields the same string.
    ''' </summary>
    Friend Shared Function varConsulta(n As Integer, idioma As String) As String
        Return ""
    End Function
End Class

' Los recursos de 008 (My.Resources): sus nombres, cifrados, dan el SQL, las columnas y los textos de la impresión
' de tickets (ImprimirFactura_VF_T.CrearTicket); sus datos no están en el repositorio ni se entregan: devuelven "".
Namespace My.Resources
    ''' <summary>
    ''' Read-only auto-properties of a Module are reached as My.Resources.Name with no instance, and
    ''' they keep the value they were initialized with.
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property CampoNombreLocal As String = ""
        Friend ReadOnly Property CampoSerieClaveHacienda As String = ""
        Friend ReadOnly Property ParametroDescripcionComprobante As String = ""
        Friend ReadOnly Property TextoNumeroManualBuscar As String = ""
        Friend ReadOnly Property f05427f4ea060e81d255410efe84c2854 As String = ""
        Friend ReadOnly Property f08d14b1cf8a0d86336ef9b7b95f08d1c As String = ""
        Friend ReadOnly Property f0beccf7b4f49321d42f75cec308a8e2e As String = ""
        Friend ReadOnly Property f1749b844f8c02b1da24f135528294174 As String = ""
        Friend ReadOnly Property f1c9db0ae6c2f63c1ec2af8649cdf1c37 As String = ""
        Friend ReadOnly Property f2fb2138a461658ee9584c36dcc6a1f5b As String = ""
        Friend ReadOnly Property f37b8fe55632aeea83ea9b569ca29f970 As String = ""
        Friend ReadOnly Property f3c44455d727518638900c6c514a54465 As String = ""
        Friend ReadOnly Property f3e58f9a438dc0ea92f6fc1e872798698 As String = ""
        Friend ReadOnly Property f3f9ca3491b1e4921a32f30971de868a9 As String = ""
        Friend ReadOnly Property f4c53496edce26678926dfb5737cb4ff4 As String = ""
        Friend ReadOnly Property f59a6401dc55f84888393b84b43894f43 As String = ""
        Friend ReadOnly Property f6b33f45d683458119b6e5a506b36f101 As String = ""
        Friend ReadOnly Property f6c199b915fbb952bcafd301a235445f0 As String = ""
        Friend ReadOnly Property f6f35df76677ff40ac34640e5cc06ac8a As String = ""
        Friend ReadOnly Property f7618da4601b6cad65bc9daef7341c2d4 As String = ""
        Friend ReadOnly Property f763fd972e0b3ff2dc8115d2d16351193 As String = ""
        Friend ReadOnly Property f782a9b0d157c6a3c911c8b673b4560df As String = ""
        Friend ReadOnly Property f7aeab6f2afbbd2003dfb23e347e9e25d As String = ""
        Friend ReadOnly Property f8054a1b11422c0a92b41e4dacb73a738 As String = ""
        Friend ReadOnly Property f827c8efc2097e6f6d6335e45df63c320 As String = ""
        Friend ReadOnly Property f89b0460f230fbde39066d4a721cc50ef As String = ""
        Friend ReadOnly Property f8de8cd201b41839105e77a143ea828eb As String = ""
        Friend ReadOnly Property f93e15c550dfd5244345abc5e569ac93b As String = ""
        Friend ReadOnly Property f95117a09948d8f773edb7c6ad1a80fb3 As String = ""
        Friend ReadOnly Property f95dd62e1bdcf3e4cddfcd01a464866e8 As String = ""
        Friend ReadOnly Property fa08f1b06beb2f54914b50a602d17c2ea As String = ""
        Friend ReadOnly Property fab24beb6d670e7356f2b3ef3d9572827 As String = ""
        Friend ReadOnly Property fafe06ba344b181d15604c0a97e6218d3 As String = ""
        Friend ReadOnly Property fb2b64438bf9f9d51a4a44b0aa10bb50d As String = ""
        Friend ReadOnly Property fb3dcffc2a3c50c0f9d28dfca90efaae2 As String = ""
        Friend ReadOnly Property fb91cf28c530fb1dd289e8f2e3c01a7ff As String = ""
        Friend ReadOnly Property fc131424e45440e266075b6596e9be831 As String = ""
        Friend ReadOnly Property fca9d0d0e454b1cc1a8fd4cefa5ca89df As String = ""
        Friend ReadOnly Property fcdaa7d7a763949a53eb5b82646ab28b1 As String = ""
        Friend ReadOnly Property fd048eac87397612b54eb833feaec5f85 As String = ""
        Friend ReadOnly Property fddfcb7ba32ace4353d8a1db21b26203d As String = ""
        Friend ReadOnly Property fe363e5baf8387558cf443d17c81535e2 As String = ""
        Friend ReadOnly Property fe8310e9b131138a077ac7953c6f841f5 As String = ""
        Friend ReadOnly Property fe842a3903838567faeb2fa9a99427ed7 As String = ""
        Friend ReadOnly Property ff5808bf4b5c895683e4b80792f75e8ef As String = ""
        Friend ReadOnly Property ff67f98811e18e9e11b5f99253e9d5b04 As String = ""
        Friend ReadOnly Property ff786006e5fe3c5ce1e95040bcb9f05e2 As String = ""
    End Module
End Namespace

''' <summary>Textos y SQL ocultos del albarán (mLenTexContadoDcha.ObtenerCadena(n)): devuelven "".</summary>
Friend Class mLenTexContadoDcha
    ''' <summary>
    ''' Like Idioma.T, this gives the same string for any n.
    ''' </summary>
    Friend Shared Function ObtenerCadena(n As Integer) As String
        Return ""
    End Function
End Class
