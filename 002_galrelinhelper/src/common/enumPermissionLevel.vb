' What a menu routine asks Permission to check (DynamicMenu passes OpenOnly).
Public Module enumPermissionLevel
    ''' <summary>
    ''' OpenOnly: the routine checks only the open right (first letter of users_permission.value).
    ''' </summary>
    Public Enum enumPermissionLevel
        OpenOnly = 0
    End Enum
End Module
