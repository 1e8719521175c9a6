' xsd-generated kinds of escrow party, serialized by member name; Individual is 0 and is the
' default.
Namespace Classes.SafeEscrowModel

    <System.Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.81.0")> _
    Public Enum BorrowerSellerType

        Individual

        Corporation

        Estate

        Guardianship

        LLC

        Partnership

        Trust
    End Enum

End Namespace
