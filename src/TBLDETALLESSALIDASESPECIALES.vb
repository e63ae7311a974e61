' Declares TBLDETALLESSALIDASESPECIALES as a subclass of _TBLDETALLESSALIDASESPECIALES that adds
' no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESSALIDASESPECIALES
    Inherits _TBLDETALLESSALIDASESPECIALES

End Class
