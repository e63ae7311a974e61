' Subclass of _TBLPUCSUBCUENTAS whose only added member is a base-calling constructor.
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads


Public Class TBLPUCSUBCUENTAS
    Inherits _TBLPUCSUBCUENTAS
    Public Sub New()
        MyBase.New()
    End Sub
End Class
