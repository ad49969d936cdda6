Namespace serviceReference1

    ' Handlers of Service's asynchronous completion events.
    Public Delegate Sub ComprobantesModalidadConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobantesModalidadConsultarCompletedEventArgs)
    ''' <summary>
    ''' Every delegate here pairs a sender with the completed-event arguments named after one
    ''' operation, so a handler is tied to that operation's event and cannot be attached to
    ''' another's.
    ''' </summary>
    Public Delegate Sub ComprobantesTipoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobantesTipoConsultarCompletedEventArgs)
    Public Delegate Sub DocumentosTipoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As DocumentosTipoConsultarCompletedEventArgs)
    Public Delegate Sub OpcionalesTipoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As OpcionalesTipoConsultarCompletedEventArgs)
    Public Delegate Sub ComprobanteConstatarCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobanteConstatarCompletedEventArgs)
    ''' <summary>
    ''' ComprobanteDummy follows the same pairing; another operation would need its own delegate and
    ''' arguments type.
    ''' </summary>
    Public Delegate Sub ComprobanteDummyCompletedEventHandler(ByVal sender As Object, ByVal e As ComprobanteDummyCompletedEventArgs)
End Namespace
