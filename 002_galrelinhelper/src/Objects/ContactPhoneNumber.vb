' Plain holder pairing a name with a phone number string.
Namespace Objects
Public Class ContactPhoneNumber
    Public Property name As String
    Public Property phone As String
End Class
End Namespace
