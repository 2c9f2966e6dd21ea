''' <summary>
''' Declares a class with no members, only the implicit parameterless constructor.
''' </summary>
Public Class NaviMenu

End Class
