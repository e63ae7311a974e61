''' <summary>
''' Adds nothing to CapaDatos._DetallesVerificacionConductorEstañado; callers use its inherited
''' members unchanged.
''' </summary>
Public Class DetallesVerificacionConductorEstañadoDAL
    Inherits CapaDatos._DetallesVerificacionConductorEstañado

#Region " Class Member Declarations "

#End Region


End Class
