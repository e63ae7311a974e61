' Declares TBLFACTURASR as a subclass of _TBLFACTURAS that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLFACTURASR
    Inherits _TBLFACTURAS

End Class
