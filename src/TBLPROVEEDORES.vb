' Subclass of _TBLPROVEEDORESN whose only added member is a base-calling constructor.
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads


Public Class TBLPROVEEDORES
    Inherits _TBLPROVEEDORESN
    Public Sub New()
        MyBase.New()
    End Sub
End Class
