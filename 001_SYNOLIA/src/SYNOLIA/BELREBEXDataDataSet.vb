Namespace SYNOLIA
Partial Public Class BELREBEXDataDataSet
    Inherits Global.System.Data.DataSet

End Class
End Namespace
