' Declares TBLEMPRESAS as a subclass of _empresas that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLEMPRESAS
    Inherits _empresas

End Class
