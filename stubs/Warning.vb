' Stand-in for the maker's subscription service: the subscription is unpaid (NO_Abonnement is
' True). Only the tests' own call may change it.
Namespace GARTALIN
    Public Module Warning
        Private _noAbonnement As Boolean = True

        Public Property NO_Abonnement As Boolean
            Get
                Return _noAbonnement
            End Get
            Friend Set(value As Boolean)
                _noAbonnement = value
            End Set
        End Property
    End Module
End Namespace
