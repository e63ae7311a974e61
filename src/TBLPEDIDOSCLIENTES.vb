' Subclass of _pedidosc1_2000 whose only added member is a base-calling constructor.
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads


Public Class TBLPEDIDOSCLIENTES
    Inherits _pedidosc1_2000
    Public Sub New()
        MyBase.New()
    End Sub
End Class
