' Los textos de Resource.resx: los nombres de las columnas del listado de análisis facial (ListadoAnalisisFacial2).
Namespace My.Resources
    Friend Class Resource
        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Friend Shared ReadOnly Property ResourceManager As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("Clinicas.Resource", GetType(Resource).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property Barbilla As String
            Get
                Return ResourceManager.GetString("Barbilla")
            End Get
        End Property

        Friend Shared ReadOnly Property Bigote As String
            Get
                Return ResourceManager.GetString("Bigote")
            End Get
        End Property

        Friend Shared ReadOnly Property Br_barbas As String
            Get
                Return ResourceManager.GetString("Br_barbas")
            End Get
        End Property

        Friend Shared ReadOnly Property Cap As String
            Get
                Return ResourceManager.GetString("Cap")
            End Get
        End Property

        Friend Shared ReadOnly Property Cdi As String
            Get
                Return ResourceManager.GetString("Cdi")
            End Get
        End Property

        Friend Shared ReadOnly Property Cine As String
            Get
                Return ResourceManager.GetString("Cine")
            End Get
        End Property

        Friend Shared ReadOnly Property ClienteP As String
            Get
                Return ResourceManager.GetString("ClienteP")
            End Get
        End Property

        Friend Shared ReadOnly Property Cosméticos As String
            Get
                Return ResourceManager.GetString("Cosméticos")
            End Get
        End Property

        Friend Shared ReadOnly Property Crema As String
            Get
                Return ResourceManager.GetString("Crema")
            End Get
        End Property

        Friend Shared ReadOnly Property Cuello As String
            Get
                Return ResourceManager.GetString("Cuello")
            End Get
        End Property

        Friend Shared ReadOnly Property D_Poros_10_50 As String
            Get
                Return ResourceManager.GetString("D_Poros_10_50")
            End Get
        End Property

        Friend Shared ReadOnly Property Descamacion_No_Si As String
            Get
                Return ResourceManager.GetString("Descamacion_No_Si")
            End Get
        End Property

        Friend Shared ReadOnly Property EVBebe As String
            Get
                Return ResourceManager.GetString("EVBebe")
            End Get
        End Property

        Friend Shared ReadOnly Property EVDep As String
            Get
                Return ResourceManager.GetString("EVDep")
            End Get
        End Property

        Friend Shared ReadOnly Property EVFumador As String
            Get
                Return ResourceManager.GetString("EVFumador")
            End Get
        End Property

        Friend Shared ReadOnly Property EVQuir As String
            Get
                Return ResourceManager.GetString("EVQuir")
            End Get
        End Property

        Friend Shared ReadOnly Property Enrojecimiento As String
            Get
                Return ResourceManager.GetString("Enrojecimiento")
            End Get
        End Property

        Friend Shared ReadOnly Property G_Piel_1_10 As String
            Get
                Return ResourceManager.GetString("G_Piel_1_10")
            End Get
        End Property

        Friend Shared ReadOnly Property Ma As String
            Get
                Return ResourceManager.GetString("Ma")
            End Get
        End Property

        Friend Shared ReadOnly Property Mancha_Piel_1_10 As String
            Get
                Return ResourceManager.GetString("Mancha_Piel_1_10")
            End Get
        End Property

        Friend Shared ReadOnly Property Medica As String
            Get
                Return ResourceManager.GetString("Medica")
            End Get
        End Property

        Friend Shared ReadOnly Property Ovalo As String
            Get
                Return ResourceManager.GetString("Ovalo")
            End Get
        End Property

        Friend Shared ReadOnly Property Palpebra As String
            Get
                Return ResourceManager.GetString("Palpebra")
            End Get
        End Property

        Friend Shared ReadOnly Property Punta_de_Nariz As String
            Get
                Return ResourceManager.GetString("Punta_de_Nariz")
            End Get
        End Property

        Friend Shared ReadOnly Property Rostro As String
            Get
                Return ResourceManager.GetString("Rostro")
            End Get
        End Property

        Friend Shared ReadOnly Property Sol As String
            Get
                Return ResourceManager.GetString("Sol")
            End Get
        End Property

        Friend Shared ReadOnly Property TPiel As String
            Get
                Return ResourceManager.GetString("TPiel")
            End Get
        End Property

        Friend Shared ReadOnly Property Venta As String
            Get
                Return ResourceManager.GetString("Venta")
            End Get
        End Property

    End Class
End Namespace
