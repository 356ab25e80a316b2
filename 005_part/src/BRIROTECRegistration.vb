''' <summary>
''' Stand-in for the licence-key routine, which is not part of this source. It makes no key: the
''' value it returns starts with a space, so it never equals a trimmed key and every registration
''' check refuses.
''' </summary>
Public Class BRIROTECRegistration
    Public Shared Function GetLicenseKey(ByVal company As String, ByVal owner As String, ByVal seats As Integer) As String
        Return " "
    End Function
End Class
