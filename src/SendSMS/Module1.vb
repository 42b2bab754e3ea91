Namespace SendSMS
Module Module1

    ''' <summary>
    ''' The remote post helper that SMSForm keeps as a field; nothing calls it further.
    ''' </summary>
    Public Class remotePost_dll
    End Class

End Module
End Namespace
