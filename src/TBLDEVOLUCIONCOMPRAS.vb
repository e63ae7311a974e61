' Declares TBLDEVOLUCIONCOMPRAS as a subclass of _dev_comp1_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDEVOLUCIONCOMPRAS
    Inherits _dev_comp1_2000

End Class
