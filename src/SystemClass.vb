''' <summary>
''' Holds a date and an integer amount, each stored and returned unchanged through the read-write
''' properties SetSystemDate and SetMoney.
''' </summary>
Public Class SystemClass
    Private SystemDate As Date
    Private Money As Integer

    Public Property SetSystemDate() As Date
        Get
            Return SystemDate
        End Get
        Set(ByVal value As Date)
            SystemDate = value
        End Set
    End Property

    Public Property SetMoney() As Integer
        Get
            Return Money
        End Get
        Set(ByVal value As Integer)
            Money = value
        End Set
    End Property
End Class
