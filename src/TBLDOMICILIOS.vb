' Declares TBLDOMICILIOS as a subclass of _TBLDOMICILIOS that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDOMICILIOS
    Inherits _TBLDOMICILIOS

End Class
