Imports Configuracion.ModCargarConfiguracion
Imports Configuracion.ModFacturasRectificativas
Imports Configuracion.ModVariables
Imports Configuracion.ModVariablesExtra
Imports Configuracion.ClasesParametros
Imports System.IO
Partial Public Class frm_Principal
    Inherits Form

    ''' <summary>
    ''' Fills the settings screen from the database and creates any missing per-terminal settings
    ''' with defaults. IsInitialized stays False for the whole load and becomes True only at the
    ''' very end.
    ''' </summary>
    Sub MostrarConfiguracion()
        IsInitialized = False
        Dim mRead As DataTableReader
        'datos empresa
        mRead = ConsultaBD_DataTableReader(C_CargaConfiguracion)
        If mRead.Read Then
            txtnombre.Text = IIf(IsDBNull(mRead.Item("DiNom")) = True, "", mRead.Item("DiNom"))
            txtDireccion.Text = IIf(IsDBNull(mRead.Item("DiDir")) = True, "", mRead.Item("DiDir"))
            txtPoblacion.Text = IIf(IsDBNull(mRead.Item("DiPob")) = True, "", mRead.Item("DiPob"))
            txtProvincia.Text = IIf(IsDBNull(mRead.Item("DiPro")) = True, "", mRead.Item("DiPro"))
            txtCP.Text = IIf(IsDBNull(mRead.Item("DiCP")) = True, "", mRead.Item("DiCP"))
            txtCIF.Text = IIf(IsDBNull(mRead.Item("DiCif")) = True, "", mRead.Item("DiCif"))
            txtTelefono.Text = IIf(IsDBNull(mRead.Item("DiTel")) = True, "", mRead.Item("DiTel"))
            txtEmail.Text = IIf(IsDBNull(mRead.Item("DiEmail")) = True, "", mRead.Item("DiEmail"))
            'Importante la ruta completa y comprueba que existe si esta vacia no puede mostrar
            If IsDBNull(mRead.Item("EmpLogo")) = False And mRead.Item("EmpLogo").ToString.Length > 5 Then
                If File.Exists(Application.StartupPath & StrCarpetaLogo & mRead.Item("EmpLogo")) = True Then
                    Try
                        piclogo.Load(Application.StartupPath & StrCarpetaLogo & mRead.Item("EmpLogo"))
                    Catch
                    End Try
                    ' Tag gets the full path even when Load failed, because the file was found to
                    ' exist.
                    piclogo.Tag = Application.StartupPath & StrCarpetaLogo & mRead.Item("EmpLogo")
                End If
            End If
            'Numero de copias
            txtNumCopias.Text = IIf(IsDBNull(mRead.Item("CaNume")) = True, 1, mRead.Item("CaNume"))
            'Tipos de facturacion
            If mRead.Item("CaFNor") = 1 Then
                optFacturas.Checked = True
            ElseIf mRead.Item("CaFAlb") = 1 Then
                optAlbaran.Checked = True
            Else
                optTickets.Checked = True
            End If
            'configuracion de ventas 18/07/2020 ventasincluidoiva
            If mRead.Item("CaVInc") = 1 Then
                optIncluido.Checked = True
                ' IsDirty mirrors the tax-included choice: True only when CaVInc is 1.
                IsDirty = True
            Else
                optNoIncluido.Checked = True
                IsDirty = False
            End If
            'Configuracion de claves y contraseñas 20/07/2020
            chkContraseñas.Checked = mRead.Item("CaClav")
            'configuracion de texto entrada administracion
            chkEspDinDep.Checked = mRead.Item("CaEspDinDep")
            'activar politica de privacidad
            chkPrivacidad.Checked = mRead.Item("PolPrivacidad")
            'Locucion Entrada
            If BackupFolder.ToLower = "Velada Tocho Horneado".ToLower Then
                If chkEspDinDep.Checked = False Then
                    chkEspDinDep.Visible = False
                    LocucionVozMini2.Visible = False
                End If
            End If
        End If
        mRead.Close()

        'Animaciones
        mRead = ConsultaBD_DataTableReader(
     C_CargaConfiguracionClave & "'" & DatabasePath & "'" &
     C_CargaConfiguracionClave1)
        If mRead.Read Then
            chkAnimaciones.Checked = mRead.Item("ValBool")
            ' PageWidth holds the animations value. PageHeight holds the message bubble time, 10
            ' when null.
            PageWidth = mRead.Item("ValEnt") 'Animaciones
            'Tiempo de mostrar bocadillo de mensaje
            PageHeight = IIf(IsDBNull(mRead.Item("ValEnt1")) = True, 10, mRead.Item("ValEnt1"))
        End If
        mRead.Close()

        '28/07/2020 activar filtro datos facturas por terminal
        chkActivarFiltroTerminal.Checked = False

        ' The general configuration is read only when the table count is above zero.
        mRead = ConsultaBD_DataTableReader(C_ExisteTabla & "'configuration_general'") 'NO DROP
        If mRead.Read Then
            If mRead.Item(0) > 0 Then
                mRead = ConsultaBD_DataTableReader(C_CargaConfiguracionGeneral)
                If mRead.Read Then
                    If mRead.Item("Valor") = "SI" Then
                        chkActivarFiltroTerminal.Checked = True
                        mRead = ConsultaBD_DataTableReader(C_CargaMaxParametroN1 & "'" & ParamNSerieMaquina & "'")
                        If mRead.Read Then
                            ' An empty counter for this terminal's serial parameter is stored as
                            ' 0, so later numeric reads do not see an empty string.
                            If mRead.Item("Valor") = "" Then
                                'dejar a cero 30/07/2020
                                Dim iRes As Integer
                                iRes = GrabacionBD(C_UpdateMaxParamN1 & "0 Where Nombre ='" & ParamNSerieMaquina & "'")
                            End If
                        End If
                    End If
                End If
            End If
        End If
        mRead.Close()

        '01/08/2020 cargar el contador de filtro de datos de facturas
        'revisamos si tiene max (Parametro) ampliado
        mRead = ConsultaBD_DataTableReader(C_BuscaMaxParametro)
        If mRead.Read Then
            ' With a counter row present, the last invoice number is shown only when the stored
            ' value equals Maquina_Config. Otherwise txtUltimoNum keeps its current text.
            If mRead.Item("Valor") > 0 Then
                mRead = ConsultaBD_DataTableReader(C_CargaMaxParametroN1 & "'" & ParamNContFacturaAlb & "'")
                If mRead.Read Then
                    If mRead.Item("Valor") = Maquina_Config Then
                        txtUltimoNum.Text = UltimoNumFactura()
                    End If
                End If
                txtUltBoleta.Text = UltimoNumBoleta()
                txtUltimoRect.Text = UltimoNumRect()
            Else
                'max grabar lis campos
                ''SOLO PARA MAS DE UNA MAQUINA CUANDo se tiene que diferenciar el numero de facturas
                'YA QUE SE INSERTO UN CAMPO EN LA TABLA parametros N1 que guarda el ultimo numero 24/07/2020
                Dim igrabar As Integer
                'grabamos el numserie publicacion en el sqlight de la maquina
                igrabar = GrabacionBD(C_GrabaMaxParametroN1 & "('" & ParamNContFacturaAlb & "','" & Maquina_Config &
                                      "','" & UltimoNumFactura() & "','" & Date_Sistema_Actual_sin_Hora & "','ultimo número de factura para el filtro de facturas para cada maquina')")
            End If

        Else
            ' With no max parameter row at all, the three last numbers are shown directly.
            txtUltimoNum.Text = UltimoNumFactura()
            txtUltBoleta.Text = UltimoNumBoleta()
            txtUltimoRect.Text = UltimoNumRect()
        End If
        mRead.Close()

        '16/08/2020 carga el numero de Factura Inicial, para que se guarde en la tabla parametros, ya que el ultimo num ya no se va a calcular 
        'o no se va a pasar variable strFacInicial por contener MaxParametros contador=0, si existe contador si pasa strfacinicial
        mRead = ConsultaBD_DataTableReader(C_CargaParametros & "'" & ParamNfacinicial & "'")
        If mRead.Read Then
            txtNumFacInicial.Text = mRead.Item("Valor")
        Else
            ' The first run stores the next number, so a last invoice of 120 gives 121. Later
            ' loads read the stored value back instead of recalculating.
            txtNumFacInicial.Text = UltimoNumFactura() + 1 'incrementar el numero!!! al utilizar este 21/07/2020
            Dim igrabafac As Integer
            ' Valor is written unquoted here, while the receipt start below is quoted so its
            ' leading zeros survive.
            igrabafac = GrabacionBD(C_GrabarParametros & "'" & ParamNfacinicial & "'," & txtNumFacInicial.Text &
                                    ",'" & Date_Sistema_Actual_sin_Hora & "','numero de factura inicial utilizada cuando se inicia la gestion de facturas por terminal')")
        End If
        mRead.Close()
        'carga el numero de Factura Rectificativa Inicial, para que se guarde en la tabla parametros
        mRead = ConsultaBD_DataTableReader(C_CargaParametros & "'" & ParamNRectinicial & "'")
        If mRead.Read Then
            txtNumRectInicial.Text = mRead.Item("Valor")
        Else
            txtNumRectInicial.Text = UltimoNumRect() + 1 'incrementar el numero!!! al utilizar este 21/07/2020
            Dim igrabafac As Integer
            igrabafac = GrabacionBD(C_GrabarParametros & "'" & ParamNRectinicial & "'," & txtNumRectInicial.Text &
                                    ",'" & Date_Sistema_Actual_sin_Hora & "','numero de factura rectificativa inicial utilizada cuando se inicia la gestion de facturas por terminal')")
        End If
        mRead.Close()
        'carga el numero de Boleta Inicial, para que se guarde en la tabla parametros 09/09/2020
        Dim strBoleta As String = "000001"
        mRead = ConsultaBD_DataTableReader(C_CargaParametros & "'" & ParamNBoletainicial & "'")
        If mRead.Read Then
            ' A null stored value falls back to "000001".
            Me.txtBoletaInicial.Text = IIf(IsDBNull(mRead.Item("Valor")), "000001", mRead.Item("Valor"))
        Else
            Me.txtBoletaInicial.Text = "000001" 'incrementar el numero!!! al utilizar este 21/07/2020
            Dim igrabaBoleta As Integer = GrabacionBD(C_GrabarParametros & "'" & ParamNBoletainicial & "','" & strBoleta &
                "','" & Date_Sistema_Actual_sin_Hora & "','numero de factura simplificada no corresponde a un libro de IVA, inicial utilizada cuando se inicia la gestion de facturas por terminal')")
        End If
        mRead.Close()

        'Controla si es caja diaria para que salga la ventana de total venta por caja 16/08/2020 Y YA NO
        mRead = ConsultaBD_DataTableReader(C_CargaConfiguracionClave & "'" & ParamNCajaDiaria & "'" & C_CargaConfiguracionClave1)
        If mRead.Read Then
            'habilita si la caja es diaria, no tiene en cuenta el numero de cierres de caja
            If mRead.Item("ValBool") = 1 Then
                chkCajaDiaria.Checked = True
            Else
                chkCajaDiaria.Checked = False
            End If
        Else
            chkCajaDiaria.Checked = False
        End If
        mRead.Close()

        'revisar si existe la clave si se requiere chapear un empleado al iniciar
        'AÑADIDO 28 Ago 2020 mod configuracion
        'tabla configuration
        mRead = ConsultaBD_DataTableReader(C_CargaConfiguracionClave & "'" & ParamNPedirEmpleado & "'" & C_CargaConfiguracionClave1)
        If mRead.Read Then
            If mRead.Item("ValBool") = 1 Then
                ChkPedirEmpleado.Checked = True
            Else
                ChkPedirEmpleado.Checked = False
            End If
        Else
            ' The key is created with ValBool 1 although the box shows unchecked now, so the next
            ' load shows it checked.
            ChkPedirEmpleado.Checked = False
            'crear de nuevo el parametro activar si se pide chapear empleado
            Dim igrabaCajaDiaria As Integer
            igrabaCajaDiaria = GrabacionBD(C_GrabarConfiguracionClave & "'" & ParamNPedirEmpleado & "',1,'titulo venta caja diaria'")
        End If
        mRead.Close()
        'revisa si exite la clave para facturar con o sin logo de ticketbai 13/06/2020
        mRead = ConsultaBD_DataTableReader(C_CargaConfiguracionClave & "'" & ParamNTicketBai & "'" & C_CargaConfiguracionClave1)
        If mRead.Read Then
            If mRead.Item("ValBool") = 1 Then
                chkTicketBai.Checked = True
            Else
                chkTicketBai.Checked = False
            End If
        Else
            chkTicketBai.Checked = False
            'crear de nuevo el parametro facturar con o sin ticketBai
            Dim igrabaTicketBai As Integer = GrabacionBD(C_GrabarConfiguracionClave & "'" & ParamNTicketBai & "',0,'logo tiket Bai por defecto en facturas'")
        End If
        mRead.Close()
        'comprueba si esta Activo El Veri Factu
        mRead = ConsultaBD_DataTableReader(C_CargaConfiguracionClave & "'" & ParamNVeriFactu & "'" & C_CargaConfiguracionClave1)
        If mRead.Read Then
            If mRead.Item("ValBool") = 1 Then
                chkVeriFactu.Checked = True
            Else
                chkVeriFactu.Checked = False
            End If
        Else
            chkVeriFactu.Checked = False
            ' crear de nuevo el parametro facturar con o sin veri factu
            Dim igrabaVeriFactu As Integer
            igrabaVeriFactu = GrabacionBD(C_GrabarConfiguracionClave & "'" & ParamNVeriFactu & "',0,'Veri Factu por defecto en facturas'")
        End If
        mRead.Close()

        'si requiere control de Stock positivo en el script de ventas
        mRead = ConsultaBD_DataTableReader(C_CargaConfiguracionClave & "'" & ParamcontrolStockBloqueo & "'" &
                                            C_CargaConfiguracionClave1)
        If mRead.Read Then
            If mRead.Item("ValBool") = 1 Then 'no hay que controlar si stocktype4=1
                chkBloqueoSinStock.Checked = True
            Else
                chkBloqueoSinStock.Checked = False
            End If
        Else
            chkBloqueoSinStock.Checked = False
        End If
        mRead.Close()
        'no cambiar la fecha de facturacion, a lectura de factura para control fecha aumentando linea venta 18122024
        mRead = ConsultaBD_DataTableReader(C_CargaConfiguracionClave & "'" & ParamNCambiarFechaFromTabla & "'" &
                                            C_CargaConfiguracionClave1)
        If mRead.Read Then
            ' This box is only ever set True here. If the row exists but the value is null, empty
            ' or not 1, the box keeps its previous state.
            If IsDBNull(mRead.Item("ValBool")) = False Then
                If mRead.Item("ValBool").ToString.Length > 0 Then
                    If mRead.Item("ValBool").ToString = 1 Then
                        chkNoCambiarFechaVenta.Checked = True
                    End If
                End If
            End If
        Else
            chkNoCambiarFechaVenta.Checked = False
        End If
        mRead.Close()
        'leemos si existe el fichero miServidor.txt al mismo nivel del ejecutable
        If System.IO.File.Exists(Application.StartupPath & StrFileSQLServer) = True Then
            bSQLServer = True
            chkSqlServer.Checked = True
            txtServidorSqlServer.Text = System.IO.File.ReadAllText(Application.StartupPath & StrFileSQLServer)
        End If

        CargarCheckDobleNumeracion() 'para leer el fichero si esta añadido doblenumeracion
        'pasa el valor del chk para usarlo en modFacturasClientes al imprimirlas
        CargarCheckFacturasRect()
        IsFirstRun = chkFacturasRect.Checked
        ShowHelp = chkTicketBai.Checked
        'cargar CajaInicial para cerrar con el mismo numero rellenado txtNumFacInicial. TITULO EN VENTAS
        ElapsedTicks = txtNumFacInicial.Text
        IsSaving = optIncluido.Checked
        IsLocked = chkVeriFactu.Checked
        ' This is set last, after every control and shared value has been filled.
        IsInitialized = True
    End Sub

End Class
