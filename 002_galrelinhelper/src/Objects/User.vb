' Shapes of a user record as JSON. A User holds profile and location strings plus an array of
' Firm. Each Firm carries its own location, backup files and payments.
Imports galrelin.helper.common
Imports Newtonsoft.Json

Namespace Objects
Public Class User
    Public Property cid As String
    Public Property username As String
    Public Property fullname As String
    Public Property phone As String
    Public Property subscription As String
    Public Property aid As String
    Public Property city As String
    Public Property district As String
    Public Property province As String
    Public Property country As String
    Public Property sync As String
    Public Property ref_number As String
    Public Property last_seen As String

    ''' <summary>
    ''' Kept separate from the Firm contact field.
    ''' </summary>
    Public Property _contact As String

    Public Property firms As Firm()

    ''' <summary>
    ''' The JSON covers the nested firms, files and payments too.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return JsonConvert.SerializeObject(Me)
    End Function

End Class


Public Class Firm
    Public Property id As Integer
    ''' <summary>
    ''' Firm strings default to "", so an unset field serializes as "" rather than null. User fields
    ''' do not.
    ''' </summary>
    Public Property firm As String = ""
    Public Property tag As String = ""
    Public Property address As String = ""
    Public Property tm As String = ""
    Public Property category As String = ""
    Public Property type As String = ""
    Public Property contact As String = ""
    Public Property expiry As Boolean = False
    Public Property image As String = ""
    Public Property popup As String = ""

    Public Property city As String = ""
    Public Property district As String = ""
    Public Property province As String = ""
    Public Property location As String = ""
    Public Property drate As Integer
    Public Property featured As Integer

    ''' <summary>
    ''' Not initialized, so this stays Nothing until it is assigned.
    ''' </summary>
    Public Property files As BackupFile()

    Public Property payments As firm_payments()

End Class

Public Class BackupFile
    ''' <summary>
    ''' Every field is a string, including timestamp, and no format is checked here.
    ''' </summary>
    Public Property timestamp As String
    Public Property desc As String
    Public Property file As String
End Class

Public Class firm_payments
    ''' <summary>
    ''' amount and validity are strings too, so any arithmetic on them needs parsing first.
    ''' </summary>
    Public Property timestamp As String
    Public Property desc As String
    Public Property type As String
    Public Property validity As String
    Public Property amount As String
End Class

End Namespace
