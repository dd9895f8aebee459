''' <summary>
''' Empty class with no members or behaviour.
''' </summary>
Public Class Inventory

End Class
