' Two-button on/off switch: the On and Off buttons swap their background colours to show the
' current state, and a centred checkbox is shown only while on. Clicks raise CambiaValor only when
' the state actually changes, while setting Valor from code repaints but raises nothing.
Namespace VisorCocina
Public Class btnOnOff
    Dim colorenci As Color = Color.FromArgb(&HC0, &HFF, &HC0)
    Dim colordesenci As Color = Color.Silver

    Dim Valorl As Boolean

    ''' <summary>
    ''' Stays -1 until a caller assigns Linea; the control itself never reads it.
    ''' </summary>
    Dim ValorLinea As Integer = -1

    Public Event CambiaValor()
    Public Event Centrado_CheckedChanged()

    Public Property Valor() As Boolean
        Get
            Return Valorl
        End Get
        Set(ByVal value As Boolean)
            Valorl = value
            If value Then
                Me.cmdOn.BackColor = colorenci
                Me.cmdOff.BackColor = colordesenci
                Me.chkCentrado.Visible = True
            Else
                Me.cmdOn.BackColor = colordesenci
                Me.cmdOff.BackColor = colorenci
                Me.chkCentrado.Visible = False
                ' Unchecking here can still raise Centrado_CheckedChanged through the checkbox
                ' handler, even though CambiaValor is not raised.
                Me.chkCentrado.Checked = False
            End If
        End Set
    End Property
    Public Property Linea As Integer
        Get
            Return ValorLinea
        End Get
        Set(ByVal value As Integer)
            ValorLinea = value
        End Set
    End Property

    Private Sub cmdOn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOn.Click
        If Not Valorl Then
            Me.cmdOn.BackColor = colorenci
            Me.cmdOff.BackColor = colordesenci

            Me.chkCentrado.Visible = True

            Valorl = True

            RaiseEvent CambiaValor()
        End If
    End Sub

    Private Sub cmdOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOff.Click
        If Valorl Then
            Me.cmdOn.BackColor = colordesenci
            Me.cmdOff.BackColor = colorenci

            Me.chkCentrado.Visible = False

            ' Valorl is cleared before unchecking, so a Centrado_CheckedChanged listener already
            ' reads Valor as False.
            Valorl = False
            Me.chkCentrado.Checked = False

            RaiseEvent CambiaValor()
        End If
    End Sub

    Private Sub chkCentrado_CheckedChanged(sender As Object, e As EventArgs) Handles chkCentrado.CheckedChanged
        RaiseEvent Centrado_CheckedChanged()
    End Sub
End Class
End Namespace
