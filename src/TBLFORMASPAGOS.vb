' Declares TBLFORMASPAGOS as a subclass of _TBLFORMASPAGOS that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLFORMASPAGOS
    Inherits _TBLFORMASPAGOS

End Class
