' Declares TBLCONSECUTIVOS as a subclass of _TBLCONSECUTIVOS that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLCONSECUTIVOS
    Inherits _TBLCONSECUTIVOS

End Class
