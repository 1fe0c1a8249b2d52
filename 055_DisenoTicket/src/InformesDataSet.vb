' El informe de la factura (frmGrafico) usa el DataSet del mismo informe de Stock (009_Stock/src/EstadoEInformes.vb): estas
' clases son aquél con los nombres con que las crea el diseñador de frmGrafico.
Public Class InformesDataSet
    Inherits Stock.InformesDataSet
End Class

Namespace InformesDataSetTableAdapters
    Public Class InformesTableAdapter
        Inherits Stock.InformesDataSetTableAdapters.InformesTableAdapter
    End Class

    Public Class SubInformesTableAdapter
        Inherits Stock.InformesDataSetTableAdapters.SubInformesTableAdapter
    End Class
End Namespace
