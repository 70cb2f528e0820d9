''' <summary>
''' The one connection DynamicMenu hands on to this part's screens.
''' </summary>
Public Module AccModule
    Public _db As helper.dbcontroller.dbConnectionController
End Module
