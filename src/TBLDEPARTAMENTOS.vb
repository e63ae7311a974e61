' Declares TBLDEPARTAMENTOS as a subclass of _TBLDEPARTAMENTOS that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDEPARTAMENTOS
    Inherits _TBLDEPARTAMENTOS

End Class
