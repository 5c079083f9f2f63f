Option Strict Off
Option Explicit On

Namespace SYNOLIA
Partial Public Class SYNOLIADataSet
    Inherits Global.System.Data.DataSet
End Class
End Namespace
