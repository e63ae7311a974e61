' Declares TBLCONTROL as a subclass of _control10 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLCONTROL
    Inherits _control10

End Class
