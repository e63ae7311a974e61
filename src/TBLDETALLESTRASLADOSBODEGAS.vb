' Declares TBLDETALLESTRASLADOSBODEGAS as a subclass of _traslados2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESTRASLADOSBODEGAS
    Inherits _traslados2_2000

End Class
