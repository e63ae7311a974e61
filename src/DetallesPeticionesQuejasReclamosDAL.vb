' Adds nothing to CapaDatos._DetallesPeticionesQuejasReclamos; callers use all its inherited
' members unchanged.
Option Strict Off
Imports Microsoft.VisualBasic
Imports MyGeneration.dOOdads

Public Class DetallesPeticionesQuejasReclamosDAL
    Inherits CapaDatos._DetallesPeticionesQuejasReclamos

#Region " Class Member Declarations "

#End Region


End Class
