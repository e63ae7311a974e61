' Declares TBLENSAMBLADOS as a subclass of _ensamble1 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLENSAMBLADOS
    Inherits _ensamble1

End Class
