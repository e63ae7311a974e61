' Declares TBLFACTURASTMP as a subclass of _TBLFACTURASTMP that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLFACTURASTMP
    Inherits _TBLFACTURASTMP

End Class
