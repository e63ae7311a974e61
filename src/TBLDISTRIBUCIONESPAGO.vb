' Declares TBLDISTRIBUCIONESPAGO as a subclass of _formaspago_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDISTRIBUCIONESPAGO
    Inherits _formaspago_2000

End Class
