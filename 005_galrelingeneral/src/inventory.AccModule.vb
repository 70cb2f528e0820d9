Namespace Global.galrelin.inventory
''' <summary>
''' The one connection DynamicMenu hands on to the inventory screens.
''' </summary>
Public Module AccModule
    Public _db As helper.dbcontroller.dbConnectionController
End Module
End Namespace
