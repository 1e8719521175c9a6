' Shapes a void request: FidelityVoidJacket carries a policy number and a reason, and
' JacketVoidRequest adds it to the userToken it inherits.
Namespace Jackets
<Runtime.Serialization.DataContract>
Public Class FidelityVoidJacket
    <Runtime.Serialization.DataMember>
    Public Property policyNumber As String
    <Runtime.Serialization.DataMember>
    Public Property reason As String

End Class

<Runtime.Serialization.DataContract>
Public Class JacketVoidRequest
    Inherits userToken
    <Runtime.Serialization.DataMember>
    Public voidJacket As FidelityVoidJacket
End Class
End Namespace
