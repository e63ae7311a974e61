' Declares TBLMONEDAS as a subclass of _TBLMONEDAS that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLMONEDAS
    Inherits _TBLMONEDAS

End Class
