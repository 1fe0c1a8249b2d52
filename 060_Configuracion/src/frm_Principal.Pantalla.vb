' Builds the configuration screen of the main form. PantallaInicial places the general and other
' panels, runs the loading routines, then shows or hides buttons and options based on the selected
' business-type name and on how BackupFolder compares with CappSiNo. It finishes by lining up the
' small LocucionVozMini buttons beside their checkboxes. Each CargarCheck method queries the
' configuracion or tiendas table through _database.ConsultaBD_DataTableReader, looks only at the
' first row and sets a checkbox from it. CargarCheckDobleNumeracion also reads the TicketBai and
' VeriFactu checkboxes, so their state must be loaded before it runs.
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Partial Public Class frm_Principal
    Inherits Form
#Region "Funciones Configuración"

    ''' <summary>
    ''' Both panels share one spot just below cmd_Generales, and fr_Otros starts hidden so
    ''' fr_Generales is seen first. The loading calls run before the business-type rules below.
    ''' Apart from cmdFacturas and lblTapaFacturas, those rules only hide controls, so a later rule
    ''' never brings back what an earlier one hid.
    ''' </summary>
    Sub PantallaInicial()

        fr_Generales.Top = cmd_Generales.Top + cmd_Generales.Height
        fr_Generales.Left = 190
        fr_Otros.Location = fr_Generales.Location
        fr_Otros.Visible = False

        UpdateButtonVisibility()

        Cargaridentificacionregional()

        CargarDatosMigracion()

        MostrarConfiguracion()

        ' Contains matches the text anywhere in the name, so any name holding "Peso" or "Bar"
        ' takes this branch. There lblTapaFacturas is shown at whatever position it already has,
        ' while cmdFacturas is hidden.
        If SelectedLanguageName.Contains("Peso") Or SelectedLanguageName.Contains("Bar") Then
            Frame4.Visible = False                                                 'Avisos/Incidencias/Recordatorios
            lblTapaFacturas.Visible = True
            cmdFacturas.Visible = False

        Else
            ' For other names, ShouldShowFacturas decides whether cmdFacturas is shown. Both
            ' outcomes put lblTapaFacturas 20 to the left of cmdFacturas and keep it hidden; they
            ' differ only in its vertical offset, 140 or 145 below cmdFacturas.Top.
            If Not ShouldShowFacturas() Then
                lblTapaFacturas.Top = cmdFacturas.Top + 140
                lblTapaFacturas.Left = cmdFacturas.Left - 20                       'Avisos/Incidencias/Recordatorios
                lblTapaFacturas.Visible = False
                cmdFacturas.Visible = False
            Else
                lblTapaFacturas.Top = cmdFacturas.Top + 145
                lblTapaFacturas.Left = cmdFacturas.Left - 20                       'Avisos/Incidencias/Recordatorios
                lblTapaFacturas.Visible = False
                cmdFacturas.Visible = True
            End If
        End If

        If SelectedLanguageName.Contains("Peletería") Or SelectedLanguageName.Contains("Deportes") Or SelectedLanguageName.Contains("Semilleros") Or SelectedLanguageName.Contains("Mascotas") Or SelectedLanguageName.Contains("Pescadería") Then
            optAlbaran.Visible = False
            cmdEtiqueta.Visible = False                                                      'Albaranes/Etiquetas
        End If

        If SelectedLanguageName.Contains("Mascotas") Then
            cmdEtiqueta.Visible = False
        End If

        ' Unlike the Contains tests above, this compares whole names. A name that merely contains
        ' "Peso" passes the first check in this method but not this one.
        If SelectedLanguageName = "Peso" Or SelectedLanguageName = "Carnicería" Or SelectedLanguageName = "Frutería" Or SelectedLanguageName = "Charcutería" Or SelectedLanguageName = "Gochera" Or SelectedLanguageName = "Confitería" Or SelectedLanguageName = "Panadería" Then
            cb_balanza.Visible = False
            cmdEtiqueta.Visible = False                                                       'Botón balanza/Botón de Etiquetas
            cmdCierreAño.Visible = False
        End If


        'activamos o desactivamos el menu de VeriFactu
        If BackupFolder.ToLower() = CappSiNo Then
            ' Every branch of this block hides chkVeriFactu, chkTicketBai and LocucionVozMini11,
            ' whatever BackupFolder or the name holds.
            chkVeriFactu.Visible = False
            If SelectedLanguageName.Contains("Bar") Then
                chkTicketBai.Visible = False
                LocucionVozMini11.Visible = False
            Else
                chkTicketBai.Visible = False
                LocucionVozMini11.Visible = False
            End If
        Else
            chkTicketBai.Visible = False
            LocucionVozMini11.Visible = False
            chkVeriFactu.Visible = False
        End If


        'Desactivamos (oculto) el checked(activo/inactivo del control) de Facturas
        If BackupFolder.ToLower() = CappSiNo Then
            ' Only when the lowered BackupFolder equals CappSiNo are chkFacturasRect and
            ' LocucionVozMini12 hidden; otherwise their visibility is left unchanged.
            chkFacturasRect.Visible = False
            LocucionVozMini12.Visible = False
        End If

        'mostramos los colores del fondo
        coloresfondo()

        'LocucionVozMini
        LocucionVozMini1.Top = chkContraseñas.Top + 2
        ' Each voice button sits 18 to the left of chkContraseñas and 2 below the top of the
        ' checkbox it pairs with. For example, with chkContraseñas at Left 200 and Top 40, this
        ' button lands at 182, 42; the later buttons reuse that Left, so all of them form one
        ' column.
        LocucionVozMini1.Left = chkContraseñas.Left - 18
        LocucionVozMini1.ColorFondoBoton = _colorizer.ObtenerColor_MarcoBoton

        LocucionVozMini2.Left = LocucionVozMini1.Left
        LocucionVozMini2.Top = chkEspDinDep.Top + 2
        LocucionVozMini2.ColorFondoBoton = _colorizer.ObtenerColor_MarcoBoton

        LocucionVozMini3.Left = LocucionVozMini1.Left
        LocucionVozMini3.Top = chkPrivacidad.Top + 2
        LocucionVozMini3.ColorFondoBoton = _colorizer.ObtenerColor_MarcoBoton

        LocucionVozMini4.Left = LocucionVozMini1.Left
        LocucionVozMini4.Top = chkCajaDiaria.Top + 2
        LocucionVozMini4.ColorFondoBoton = _colorizer.ObtenerColor_MarcoBoton

        LocucionVozMini5.Left = LocucionVozMini1.Left
        LocucionVozMini5.Top = chkVariosPrecios.Top + 2
        LocucionVozMini5.ColorFondoBoton = _colorizer.ObtenerColor_MarcoBoton

        LocucionVozMini6.Left = LocucionVozMini1.Left
        LocucionVozMini6.Top = chkConteoCierre.Top + 2
        LocucionVozMini6.ColorFondoBoton = _colorizer.ObtenerColor_MarcoBoton

        LocucionVozMini7.Left = LocucionVozMini1.Left
        LocucionVozMini7.Top = chkCierreCiego.Top + 2
        LocucionVozMini7.ColorFondoBoton = _colorizer.ObtenerColor_MarcoBoton

        LocucionVozMini8.Left = LocucionVozMini1.Left
        LocucionVozMini8.Top = chkActivarFiltroTerminal.Top + 2
        LocucionVozMini8.ColorFondoBoton = _colorizer.ObtenerColor_MarcoBoton

        LocucionVozMini9.Left = LocucionVozMini1.Left
        LocucionVozMini9.Top = chkBloqueoSinStock.Top + 2
        LocucionVozMini9.ColorFondoBoton = _colorizer.ObtenerColor_MarcoBoton

        LocucionVozMini10.Left = LocucionVozMini1.Left
        LocucionVozMini10.Top = ChkPedirEmpleado.Top + 2
        LocucionVozMini10.ColorFondoBoton = _colorizer.ObtenerColor_MarcoBoton

        ' LocucionVozMini11 and LocucionVozMini12 are still positioned even when hidden above,
        ' because setting Top and Left does not change Visible.
        LocucionVozMini11.Left = LocucionVozMini1.Left
        LocucionVozMini11.Top = chkTicketBai.Top + 2
        LocucionVozMini11.ColorFondoBoton = _colorizer.ObtenerColor_MarcoBoton

        LocucionVozMini12.Left = LocucionVozMini1.Left
        LocucionVozMini12.Top = chkFacturasRect.Top + 2
        LocucionVozMini12.ColorFondoBoton = _colorizer.ObtenerColor_MarcoBoton

    End Sub
    ''' <summary>
    ''' The checkbox starts unchecked and only the first query can turn it on. The two later checks
    ''' can only uncheck it and hide it along with its boleta fields, so a set prefBoleta or an
    ''' active TicketBai or VeriFactu wins over dobleNumeracionBoleta.
    ''' </summary>
    Public Sub CargarCheckDobleNumeracion()


        chkDobleNumeracion.Checked = False 'Siempre en blanco

        Dim readerGen As System.Data.DataTableReader

        Dim consulta As String

        readerGen = _database.ConsultaBD_DataTableReader("select dobleNumeracionBoleta from configuracion")

        ' A row whose dobleNumeracionBoleta is "1" or "true", in any case, checks the option and
        ' shows the boleta fields. An empty table hides the checkbox.
        If readerGen.Read = True Then
            ' When the value is null or anything else, nothing here hides Label23, Label26 or the
            ' two boleta text boxes, so they keep whatever visibility they already had.
            If Not IsDBNull(readerGen("dobleNumeracionBoleta")) AndAlso (LCase(readerGen("dobleNumeracionBoleta")) = "1" Or LCase(readerGen("dobleNumeracionBoleta")) = "true") Then
                chkDobleNumeracion.Checked = True
                Label23.Visible = True
                Label26.Visible = True
                txtUltBoleta.Visible = True
                txtBoletaInicial.Visible = True
            End If

        Else
            chkDobleNumeracion.Visible = False
        End If
        readerGen.Close()

        'Si hay Doble Numeración activado, no puedes desactivar SmartPos
        consulta = "select ifnull(prefBoleta,null) as prefBoleta from configuracion"
        ' A prefBoleta of "1" or "true", in any case, undoes the first step and also hides the
        ' checkbox itself. A null value or no row leaves things as the first query set them.
        readerGen = _database.ConsultaBD_DataTableReader(consulta)

        If readerGen.Read = True Then
            If Not IsDBNull(readerGen("prefBoleta")) Then
                If LCase(readerGen("prefBoleta")) = "1" Or LCase(readerGen("prefBoleta")) = "true" Then
                    chkDobleNumeracion.Checked = False
                    Label23.Visible = False
                    Label26.Visible = False
                    txtUltBoleta.Visible = False
                    txtBoletaInicial.Visible = False
                    chkDobleNumeracion.Visible = False
                End If
            End If
        End If
        readerGen.Close()

        ' This reads the checkboxes' current Checked state rather than the database. If either is
        ' checked, the double numbering option is hidden.
        If chkTicketBai.Checked = True Or chkVeriFactu.Checked = True Then
            chkDobleNumeracion.Checked = False
            Label23.Visible = False
            Label26.Visible = False
            txtUltBoleta.Visible = False
            txtBoletaInicial.Visible = False
            chkDobleNumeracion.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' chkConteoCierre is checked only when the first configuracion row holds exactly "S". A null,
    ''' an empty value, a lowercase "s" or no row at all leaves it unchecked.
    ''' </summary>
    Public Sub CargarCheckConteoCierreCaja()

        chkConteoCierre.Checked = False

        Dim readerGen As System.Data.DataTableReader
        readerGen = _database.ConsultaBD_DataTableReader("Select ConteoCajas from configuracion")

        If readerGen.Read = True Then
            If IsDBNull(readerGen("ConteoCajas")) = False Then
                If readerGen("ConteoCajas").ToString.Length > 0 Then
                    If readerGen("ConteoCajas").ToString = "S" Then

                        chkConteoCierre.Checked = True
                    End If
                End If
            End If
        End If
        readerGen.Close()

    End Sub

    ''' <summary>
    ''' This reads the same column name, but from the tiendas row with idtienda 1 instead of
    ''' configuracion, and it drives chkCierreCiego. ifnull turns a null into 'n', which, like any
    ''' value other than exactly "S", leaves the box unchecked.
    ''' </summary>
    Public Sub CargarCheckConteoCierreCiego()


        chkCierreCiego.Checked = False


        Dim readerGen As System.Data.DataTableReader
        readerGen = _database.ConsultaBD_DataTableReader("Select ifnull(ConteoCajas,'n') as ConteoCajas from tiendas where idtienda = 1")

        If readerGen.Read = True Then
            If IsDBNull(readerGen("ConteoCajas")) = False Then
                If readerGen("ConteoCajas").ToString.Length > 0 Then
                    If readerGen("ConteoCajas").ToString = "S" Then

                        chkCierreCiego.Checked = True
                    End If
                End If
            End If
        End If
        readerGen.Close()


    End Sub

#End Region

End Class
