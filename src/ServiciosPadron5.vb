' The taxpayer registry's answer (padrón A5, getPersona): only the members that the program reads.
Namespace ServiciosPadron5

    Public Class personaReturn
        Public Property datosGenerales As datosGenerales
    End Class

    Public Class datosGenerales
        Public Property estadoClave As String
    End Class

End Namespace
