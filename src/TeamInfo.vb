''' <summary>
''' A form with no members beyond those it inherits.
''' </summary>
Public Class TeamInfo
    Inherits System.Windows.Forms.Form

End Class
