''' <summary>
''' Data management for the exec modes other than 1. Nothing tells how it differs from
''' DigiV01800F, so it is the same screen.
''' </summary>
Public Class DigiV01810F
    Inherits DigiV01800F
End Class
