' Handles several actions on the product form: choosing a product image under a size limit,
' choosing a button colour, setting a product's total stock to zero, and checking required fields
' before saving. The image handler accepts a file only when TamanoImagenValido passes, and that
' check uses the kilobyte size from getTamFile. Zeroing stock writes through conexionDatos, logs
' an incident and then reloads the screen. FaltanDatosObligatorios validates the tax value with
' the electronic-invoicing library only when both VeriFactu checks return true, then checks the
' remaining required fields and stops at the first empty one.
Imports UtilidadesNet

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shared data access used without a null check by the stock update, the incident log and both
    ''' VeriFactu queries.
    ''' </summary>
    Private conexionDatos As ConexionNet
    Private cc8c8fe2b5c35619ebf858c34c22de56b As Utilidades1Net
    Private c18c0cb159742bf9cc91af470e06d2d03 As Integer
    Private ca23ed19e2adf7c4a0e7d8e0a4fb98075 As String
    ''' <summary>
    ''' Holds the chosen colour as ARGB integer text, copied from Bt_color.Tag and turned back into
    ''' a Color with CInt.
    ''' </summary>
    Private colorElegido As String
    ''' <summary>
    ''' Passed to GenerarIncidencia as the employee code on the stock-zero incident.
    ''' </summary>
    Private codEmpleado As Long
    Private c16ddb025bab8dd7bed06e7bc6ff5b905 As System.Data.OleDb.OleDbConnection
    Private c010df4054a3440f976116b4e82a67aac As RedimensionarNet
    Private c15b4880dfa85a9a37665ac210beea30f As String
    Private c11f2a664e08cfb0fc71385b86c2bdddf As String
    Private c1f0f05b2cad43004687908cb6a642499 As String


    '' color de resaltar campos obligatorios cuando estan vacios.

    Private Sub pic_imagen_Click(sender As Object, e As System.EventArgs) Handles pic_imagen.Click


        Dim openFileDialog1 As New System.Windows.Forms.OpenFileDialog
        openFileDialog1.Title = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8427)
        ' The dialog opens in the application folder, and RestoreDirectory puts the process's
        ' current directory back after the dialog closes.
        openFileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath
        openFileDialog1.Filter = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8490)
        openFileDialog1.FilterIndex = 1
        openFileDialog1.RestoreDirectory = True
        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim filepath As String
            filepath = openFileDialog1.FileName

            If filepath.Length > 0 Then
                ''comprobar imagen y tamaño 
                If Me.TamanoImagenValido(filepath) Then
                    ''tamaño ok
                    Me.pic_imagen.Tag = filepath
                    ' The path is stored in Tag before Load reads the file, so the PictureBox
                    ' carries both the image and its source path.
                    Me.pic_imagen.Load(filepath)
                Else
                    ' When the file is too large, only a notice is shown and the current picture
                    ' is left as it was.
                    Dim answer As MsgBoxResult
                    ''mostrar aviso y salir 
                    answer = MsgBox(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8660), MsgBoxStyle.Information, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8804))

                End If
            End If


        Else
        End If
    End Sub

    ''' <summary>
    ''' Accepts sizes up to and including 50 KB, rounded to two decimals: 51,200 bytes gives 50.0
    ''' and passes, while 51,300 bytes gives 50.1 and fails. A path that does not exist gives 0 and
    ''' therefore passes.
    ''' </summary>
    Private Function TamanoImagenValido(ruta As String) As Boolean
        Dim valido = False

        Dim tam As Double = Me.getTamFile(ruta)

        '' 50 kb
        If tam <= 50 Then
            valido = True
        End If

        Return valido

    End Function

    ''' <summary>
    ''' Returns the file length divided by 1024 and rounded to two decimals, so 1,536 bytes gives
    ''' 1.5. Returns 0 when the file does not exist.
    ''' </summary>
    Function getTamFile(path As String) As Double


        Dim fInfo As New System.IO.FileInfo(path)

        If fInfo.Exists Then
            Return Math.Round(fInfo.Length / 1024, 2)
        End If

        Return 0

    End Function

    Private Sub Bt_color_Click(sender As Object, e As System.EventArgs) Handles Bt_color.Click
        Dim dlgColor As New System.Windows.Forms.ColorDialog()
        If (dlgColor.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            ' ToArgb gives an Integer that becomes text here, for example "-65536" for opaque red.
            Dim colorArgb As String = dlgColor.Color.ToArgb

            If colorArgb.Length > 0 Then
                ' sender is used late-bound, so the clicked control's own Tag and BackColor are
                ' set.
                sender.Tag = colorArgb
                sender.BackColor = dlgColor.Color
            End If

            ' Read from Bt_color.Tag rather than from sender, so it only matches the new choice
            ' when Bt_color raised the click.
            colorElegido = Me.Bt_color.Tag


        End If
        ' Runs even when the dialog is cancelled and reuses the last stored value. The alpha is
        ' forced to 255, so "-65536" becomes opaque red whatever alpha it held.
        Bt_color.BackColor = Color.FromArgb(255, Color.FromArgb(CInt(colorElegido)))

    End Sub


    Private Sub StockCero_Click(sender As Object, e As System.EventArgs)

        Dim tipo As String
        ' The licence type decides the path: a match with the looked-up string opens a modal
        ' notice form, and any other value allows the stock change.
        tipo = Me.cc8c8fe2b5c35619ebf858c34c22de56b.ObtenerTipoLic

        If tipo = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1300) Then

            Dim Formulario As New Avisos.frmModCaducado(Me.c16ddb025bab8dd7bed06e7bc6ff5b905, Me.c15b4880dfa85a9a37665ac210beea30f, Me.c11f2a664e08cfb0fc71385b86c2bdddf, Me.c010df4054a3440f976116b4e82a67aac, Me.c1f0f05b2cad43004687908cb6a642499)


            Dim result As System.Windows.Forms.DialogResult = Formulario.ShowDialog()

        Else

            Dim answer As String
            Dim campos As String = ""
            Dim condicion As String = ""
            ' This field supplies the ID in the update filter. A value of 1 skips the update and
            ' only shows a message.
            If Not c18c0cb159742bf9cc91af470e06d2d03 = 1 Then
                ''preguntar si esta de acuerdo. aparecera un aviso que pondra a cero el campo de stock total pare que quede reflejado en la bd.
                Me.ca23ed19e2adf7c4a0e7d8e0a4fb98075 = True

                ' The field list goes to Update_BD_Local as text, here "Stock_total=0," including
                ' the trailing comma.
                campos = campos & "Stock_total=" & 0 & ","

                Dim msg As String = "¿Confirmar establecer el Stock_total a cero en el producto " & txt_nombre.Text & " ?"


                answer = MsgBox(msg, MsgBoxStyle.OkCancel)
                ' 1 is the numeric value of MsgBoxResult.Ok, so Cancel skips both the update and
                ' the incident.
                If answer = 1 Then
                    ''B.D. Local
                    Me.conexionDatos.Update_BD_Local("TProductos_Servicios", campos, "", False, "ID=" & c18c0cb159742bf9cc91af470e06d2d03, False, "", "", "", -1)
                    ' The incident is recorded only after the update call and includes the product
                    ' name in its text.
                    Me.conexionDatos.GenerarIncidencia("TProductos_Servicios", "", "", "", "Products_actualiza_nombre", codEmpleado, "Stock_total a cero en el producto " & txt_nombre.Text)
                End If



                ' The screen reset and reload run whether or not the user confirmed. The ID is set
                ' to 0 before cargardatosproducto runs.
                Me.PantallaInicial()

                Me.c18c0cb159742bf9cc91af470e06d2d03 = 0
                Me.cargardatosproducto()

            Else
                ''mensaje: actualizar para quitar 
                Dim answer1 As MsgBoxResult
                ' Shows the notice and leaves without any database call or screen reset.
                answer1 = MsgBox(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9073), MsgBoxStyle.OkOnly)
                Return

            End If


        End If



    End Sub

    Function ExisteConsentimientoVeriFactu() As Boolean
        Dim result As Boolean = False
        ' Only whether a row exists matters, so any returned row yields True. The reader is closed
        ' before returning.
        Dim consulta = conexionDatos.ConsultaBD_DataTableReader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9209))

        If consulta.Read Then
            result = True
        End If

        consulta.Close()
        Return result

    End Function
    Function TieneActivadoVeriFactu() As Boolean


        ''en la tabla empresa
        Dim res As Boolean
        Dim consulta = conexionDatos.ConsultaBD_DataTableReader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9359))

        If consulta.Read Then
            ' Returns True only when the first row's column equals the looked-up value.
            If consulta(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9495)) = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9506) Then
                res = True
            Else
                res = False
            End If

        Else
            res = False
            ' When no row is found, a write statement is run through GrabacionBD and the result
            ' stays False.
            conexionDatos.GrabacionBD(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(9511))
        End If

        consulta.Close()

        Return res

    End Function

    ''' <summary>
    ''' Returns True when saving must stop. The offending control gets focus and, for empty fields,
    ''' the color_foco background.
    ''' </summary>
    Private Function FaltanDatosObligatorios() As Boolean

        ''gestio impuesto
        ''si tiene verifactu 
        ''chequeo
        Dim hayError As Boolean = False


        If txt_impuesto.Text.Length > 0 Then
            If Me.TieneActivadoVeriFactu Then
                If Me.ExisteConsentimientoVeriFactu Then

                    ' Wraps the existing underlying connection so the invoicing library queries
                    ' the same database.
                    Dim ConP As New FacturacionElectronicaPV.ConexionNet(Me.conexionDatos._conexion)
                    If FacturacionElectronicaPeru.FuncionesComunes.ComprobarImpuesto(ConP, txt_impuesto.Text, False) = False Then


                        Dim answer As MsgBoxResult
                        answer = MsgBox(String.Concat("El impuesto " & Me.txt_impuesto.Text, " no es un impuesto válido"), MsgBoxStyle.Information, "Aviso. Error en el valor de impuesto .")

                        Dim ret As Boolean = txt_impuesto.Focus()

                        ' An invalid tax value stops here without the background highlight, before
                        ' the empty-field checks run.
                        Return True

                    End If

                End If


            End If
        End If


        ' Checks run in the order name, tax, price, zone, unit. Only the first missing one is
        ' reported.
        If txt_nombre.Text.Length > 0 Then
            If txt_impuesto.Text.Length > 0 Then
                If txt_precioventa.Text.Length > 0 Then
                    If List_zonas.Text.Length > 0 Then
                        If cb_unidadesdemedia.Text.Length > 0 Then
                            ' Reached only when all five fields have text, so hayError is still
                            ' False.
                            Return hayError
                        Else
                            Dim answer As MsgBoxResult
                            answer = MsgBox("El producto debe de tener alguna unidad de venta seleccionada!", MsgBoxStyle.Information, "Aviso. Producto mal guardado.")
                            hayError = True
                            Dim ret As Boolean = cb_unidadesdemedia.Focus()
                            Me.cb_unidadesdemedia.BackColor = Me.color_foco
                            Return hayError
                        End If
                    Else
                        Dim answer As MsgBoxResult
                        answer = MsgBox("El producto debe de estar asignado a una Zona o Familia!", MsgBoxStyle.Information, "Aviso. Producto mal guardado.")
                        hayError = True
                        Dim ret As Boolean = List_zonas.Focus()

                        Me.List_zonas.BackColor = Me.color_foco
                        Return hayError


                    End If

                Else
                    MsgBox("El producto debe de tener precio!", MsgBoxStyle.Information, "Aviso. Producto mal guardado.")
                    hayError = True
                    Dim ret As Boolean = txt_precioventa.Focus()

                    Me.txt_precioventa.BackColor = Me.color_foco

                    Return hayError


                End If
            Else
                Dim answer As MsgBoxResult
                answer = MsgBox("El producto debe de tener impuesto!", MsgBoxStyle.Information, "Aviso. Producto mal guardado.")
                hayError = True

                Dim ret As Boolean = txt_impuesto.Focus()

                Me.txt_impuesto.BackColor = Me.color_foco

                Return hayError



            End If

        Else
            MsgBox("El producto debe de tener nombre!", MsgBoxStyle.Information, "Aviso. Producto mal guardado.")
            hayError = True
            'avisamos 
            Dim ret As Boolean = txt_nombre.Focus()

            Me.txt_nombre.BackColor = Me.color_foco

            Return hayError


        End If

        Return hayError

    End Function

End Class
