' Adds nothing to CapaDatos._ControlTemperaturaInyectora; callers use its inherited members
' unchanged.
Imports Microsoft.VisualBasic

Public Class ControlTemperaturaInyectoraDAL
    Inherits CapaDatos._ControlTemperaturaInyectora

#Region " Class Member Declarations "

#End Region

End Class
