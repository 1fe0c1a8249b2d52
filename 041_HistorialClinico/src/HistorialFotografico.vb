''' <summary>
''' Immutable entry holding a foto string, its date and the employee who recorded it, as both a
''' numeric id and a name. The constructor sets every field once, and the read-only properties only
''' return them, so an entry never changes after it is built.
''' </summary>
Public Class HistorialFotografico

    ''' <summary>
    ''' Stores the arguments exactly as given, with no validation: Nothing strings remain Nothing,
    ''' and the id is never checked against the name.
    ''' </summary>
    Public Sub New(foto As String, fecha As Date, empleado As Long, nomEmpleado As String)
        Me._foto = foto
        Me._fecha = fecha
        Me._empleado = empleado
        Me._nomEmpleado = nomEmpleado
    End Sub

    Private ReadOnly _foto As String
    Public ReadOnly Property foto() As String
        Get
            Return Me._foto
        End Get
    End Property

    Private ReadOnly _fecha As Date
    Public ReadOnly Property fecha() As Date
        Get
            Return Me._fecha
        End Get
    End Property

    Private ReadOnly _empleado As Long
    Public ReadOnly Property empleado() As Long
        Get
            Return Me._empleado
        End Get
    End Property

    Private ReadOnly _nomEmpleado As String
    Public ReadOnly Property nomEmpleado() As String
        Get
            Return Me._nomEmpleado
        End Get
    End Property
End Class
