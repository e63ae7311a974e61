' Subclass of _remision1_2000 whose only added member is a base-calling constructor.
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

Public Class TBLREMISIONES
    Inherits _remision1_2000
    Public Sub New()
        MyBase.New()
    End Sub

End Class
