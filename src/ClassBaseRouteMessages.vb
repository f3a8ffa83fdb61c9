''' <summary>
''' Abstract base that requires subclasses to implement a parameterless RouteMessages.
''' </summary>
Public MustInherit Class ClassBaseRouteMessages

    Public MustOverride Sub RouteMessages()

End Class
