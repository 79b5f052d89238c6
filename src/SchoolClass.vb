''' <summary>
''' An empty class with no members, so its instances carry no state or behavior.
''' </summary>
Public Class SchoolClass

End Class
