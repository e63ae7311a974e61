' Declares TBLMESAS as a subclass of _TBLMESAS that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLMESAS
    Inherits _TBLMESAS

End Class
