''' <summary>
''' Immutable entry holding a text note, its date and the employee who wrote it, as both a numeric
''' id and a name. Its shape matches the foto entry field for field, and every value is fixed when
''' the constructor runs.
''' </summary>
Public Class HistorialTexto
    ''' <summary>
    ''' Copies the arguments unchanged with no checks, so an empty or Nothing texto is kept as
    ''' passed, and the id and name may disagree.
    ''' </summary>
    Public Sub New(texto As String, fecha As Date, empleado As Long, nomEmpleado As String)
        Me._texto = texto
        Me._fecha = fecha
        Me._empleado = empleado
        Me._nomEmpleado = nomEmpleado
    End Sub

    Private ReadOnly _texto As String
    Public ReadOnly Property texto() As String
        Get
            Return Me._texto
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
