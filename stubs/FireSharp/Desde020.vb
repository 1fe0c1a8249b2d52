' Sustituto de la biblioteca FireSharp (cliente de Firebase), que no sirve ningún registro: los dos tipos con que la
' caja de restaurante de 020 (frmCajaTpv) declara su cliente de Firebase y su escucha. La caja no los usa más; no hay
' Firebase aquí.
Namespace FireSharp.Interfaces
    ''' <summary>El cliente de Firebase de la caja.</summary>
    Public Interface IFirebaseClient
    End Interface
End Namespace

Namespace FireSharp.Response
    ''' <summary>La escucha de cambios de Firebase de la caja.</summary>
    Public Class EventStreamResponse
    End Class
End Namespace
