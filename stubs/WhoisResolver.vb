' Stand-in for the Mentalis.org WhoisResolver, which no package registry serves.
Namespace Org.Mentalis.Utilities
    Public Class WhoisResolver
        Public Shared Function Whois(ByVal domain As String) As String
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace
