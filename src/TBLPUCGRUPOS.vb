' Subclass of _TBLPUCGRUPOS whose only added member is a base-calling constructor.
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads


Public Class TBLPUCGRUPOS
    Inherits _TBLPUCGRUPOS
    Public Sub New()
        MyBase.New()
    End Sub
End Class
