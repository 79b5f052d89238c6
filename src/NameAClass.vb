''' <summary>
''' Stores a single string and exposes it unchanged for reading and writing through SetName1.
''' </summary>
Public Class NameAClass
    Private Name1 As String

    Public Property SetName1() As String
        Get
            Return Name1
        End Get
        Set(ByVal value As String)
            Name1 = value
        End Set
    End Property
End Class
