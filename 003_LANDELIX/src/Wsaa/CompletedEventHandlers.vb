Namespace Wsaa

    ''' <summary>Handler of LoginCMSService's loginCmsCompleted event.</summary>
    Public Delegate Sub loginCmsCompletedEventHandler(ByVal sender As Object, ByVal e As loginCmsCompletedEventArgs)
End Namespace
