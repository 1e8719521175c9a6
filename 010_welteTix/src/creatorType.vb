''' <summary>
''' Kinds of creator; Customer is 0, so an unset value means Customer.
''' </summary>
Public Enum creatorType
    Customer
    Lender
    ListingBroker
    SellingBroker
End Enum
