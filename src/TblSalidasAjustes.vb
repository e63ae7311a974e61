' Subclass of _SalidasAjustes_Encabezado whose only added member is a base-calling constructor.
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads


Public Class TblSalidasAjustes
    Inherits _SalidasAjustes_Encabezado
    Public Sub New()
        MyBase.New()
    End Sub
End Class
