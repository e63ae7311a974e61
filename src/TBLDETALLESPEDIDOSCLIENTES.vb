' Declares TBLDETALLESPEDIDOSCLIENTES as a subclass of _pedidosc2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESPEDIDOSCLIENTES
    Inherits _pedidosc2_2000

End Class
