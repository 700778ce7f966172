''' <summary>
''' Data management for the exec modes other than 1: the same screen as DigiV01800F.
''' </summary>
Public Class DigiV01810F
    Inherits DigiV01800F
End Class
