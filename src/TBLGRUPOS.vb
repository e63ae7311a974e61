' Declares TBLGRUPOS as a subclass of _TBLGRUPOS that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLGRUPOS
    Inherits _TBLGRUPOS

End Class
