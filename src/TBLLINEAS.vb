' Declares TBLLINEAS as a subclass of _TBLLINEAS that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLLINEAS
    Inherits _TBLLINEAS

End Class
