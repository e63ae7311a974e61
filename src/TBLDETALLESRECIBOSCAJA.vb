' Declares TBLDETALLESRECIBOSCAJA as a subclass of _recibos2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESRECIBOSCAJA
    Inherits _recibos2_2000

End Class
