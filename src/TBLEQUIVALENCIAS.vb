' Declares TBLEQUIVALENCIAS as a subclass of _TBLEQUIVALENCIAS that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLEQUIVALENCIAS
    Inherits _TBLEQUIVALENCIAS

End Class
