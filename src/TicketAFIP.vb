Public Module TicketAFIP

    Public Function ObtenerDatosAFIP(ByVal CUIT As Long) As ServiciosPadron5.personaReturn
        Return Nothing
    End Function

End Module
