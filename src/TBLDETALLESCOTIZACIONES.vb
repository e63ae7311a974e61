' Declares TBLDETALLESCOTIZACIONES as a subclass of _cotiza2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESCOTIZACIONES
    Inherits _cotiza2_2000

End Class
