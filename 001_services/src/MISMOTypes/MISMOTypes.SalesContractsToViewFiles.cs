using System;
using System.Runtime.Serialization;
using System.Xml.Serialization;

namespace www.mismo.org.residential._2009.schemas.v32 {
/// <summary>
/// DataMember has no Order, so DataContractSerializer writes members in alphabetical order, while
/// XmlSerializer follows declaration order. Property names equal the element names, so both
/// serializers use the same local names.
/// </summary>
[DataContract(Name = "SALES_CONTRACTS", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SALES_CONTRACTS {
    /// <summary>
    /// XmlElement on an array makes each item a repeated sibling SALES_CONTRACT element with no
    /// wrapper around them. A null or empty array writes nothing. Reading a document with no such
    /// element leaves the property null, not an empty array.
    /// </summary>
    [XmlElement("SALES_CONTRACT"), DataMember()] // DataMember so WCF can recognize proper element
    public SALES_CONTRACT[] SALES_CONTRACT {
        get;
        set;
    }
}

#if MISMOTYPES_REPEATS // SALES_CONTRACT_DETAIL: the copy in www/.../v32/SALES_CONTRACT_DETAIL.cs is built
[DataContract(Name = "SALES_CONTRACT_DETAIL", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SALES_CONTRACT_DETAIL {
    /// <summary>
    /// The decimal is written in invariant form whatever the thread culture, e.g. 250000.50 with a
    /// dot separator.
    /// </summary>
    [XmlElement("SalesContractAmount"), DataMember()] // DataMember so WCF can recognize proper element
    public decimal SalesContractAmount {
        get;
        set;
    }
}
#endif

[DataContract(Name = "SERVICE", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SERVICE {
    /// <summary>
    /// XmlSerializer writes this as a label attribute in the XLink namespace.
    /// DataContractSerializer cannot write attributes, so under WCF the same value travels as a
    /// child element named xlinklabel in the contract namespace.
    /// </summary>
    [XmlAttribute(Namespace = "http://www.w3.org/1999/xlink", AttributeName = "label"), DataMember()] // DataMember so WCF can recognize proper element
    public string xlinklabel {
        get;
        set;
    }
    
    [XmlElement("SERVICE_PRODUCT"), DataMember()] // DataMember so WCF can recognize proper element
    public SERVICE_PRODUCT SERVICE_PRODUCT {
        get;
        set;
    }
    
    [XmlElement("STATUSES"), DataMember()] // DataMember so WCF can recognize proper element
    public STATUSES STATUSES {
        get;
        set;
    }
}

[DataContract(Name = "SERVICES", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SERVICES {
    [XmlElement("SERVICE"), DataMember()] // DataMember so WCF can recognize proper element
    public SERVICE[] SERVICE {
        get;
        set;
    }
}

/// <summary>
/// Request and response are separate members, and either may be null. XmlSerializer leaves a null
/// member out, while DataContractSerializer writes it as a nil element.
/// </summary>
[DataContract(Name = "SERVICE_PRODUCT", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SERVICE_PRODUCT {
    [XmlElement("SERVICE_PRODUCT_REQUEST"), DataMember()] // DataMember so WCF can recognize proper element
    public SERVICE_PRODUCT_REQUEST SERVICE_PRODUCT_REQUEST {
        get;
        set;
    }
    
    [XmlElement("SERVICE_PRODUCT_RESPONSE"), DataMember()] // DataMember so WCF can recognize proper element
    public SERVICE_PRODUCT_RESPONSE SERVICE_PRODUCT_RESPONSE {
        get;
        set;
    }
}

[DataContract(Name = "SERVICE_PRODUCT_DETAIL", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SERVICE_PRODUCT_DETAIL {
    [XmlElement("ServiceProductDescription"), DataMember()] // DataMember so WCF can recognize proper element
    public string ServiceProductDescription {
        get;
        set;
    }
    
    [XmlElement("ServiceProductIdentifier"), DataMember()] // DataMember so WCF can recognize proper element
    public string ServiceProductIdentifier {
        get;
        set;
    }
}

/// <summary>
/// This class has no members, so only the empty element round-trips and any content inside it is
/// skipped on read.
/// </summary>
[DataContract(Name = "SERVICE_PRODUCT_NAME", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SERVICE_PRODUCT_NAME {
}

[DataContract(Name = "SERVICE_PRODUCT_NAMES", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SERVICE_PRODUCT_NAMES {
    [XmlElement("SERVICE_PRODUCT_NAME"), DataMember()] // DataMember so WCF can recognize proper element
    public SERVICE_PRODUCT_NAME[] SERVICE_PRODUCT_NAME {
        get;
        set;
    }
}

[DataContract(Name = "SERVICE_PRODUCT_REQUEST", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SERVICE_PRODUCT_REQUEST {
    [XmlElement("SERVICE_PRODUCT_DETAIL"), DataMember()] // DataMember so WCF can recognize proper element
    public SERVICE_PRODUCT_DETAIL SERVICE_PRODUCT_DETAIL {
        get;
        set;
    }
    
    [XmlElement("SERVICE_PRODUCT_NAMES"), DataMember()] // DataMember so WCF can recognize proper element
    public SERVICE_PRODUCT_NAMES SERVICE_PRODUCT_NAMES {
        get;
        set;
    }

    [XmlElement("EXTENSION"), DataMember()] // DataMember so WCF can recognize proper element
    public SERVICE_PRODUCT_REQUEST_EXTENSION EXTENSION
    {
        get;
        set;
    }
}

[DataContract(Name = "SERVICE_PRODUCT_REQUEST_EXTENSION", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SERVICE_PRODUCT_REQUEST_EXTENSION {
    [XmlElement("OTHER"), DataMember()] // DataMember so WCF can recognize proper element
    public SERVICE_PRODUCT_REQUEST_OTHER OTHER {
        get;
        set;
    }
}

#if MISMOTYPES_REPEATS // SERVICE_PRODUCT_REQUEST_OTHER: the copy in www/.../v32/SERVICE_PRODUCT_REQUEST_OTHER.cs is built
[DataContract(Name = "SERVICE_PRODUCT_REQUEST_OTHER", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SERVICE_PRODUCT_REQUEST_OTHER {
    /// <summary>
    /// XmlSerializer puts this element in the separate agent namespace set here.
    /// DataContractSerializer ignores that setting and uses this contract's namespace, so the two
    /// serializers give the element different qualified names.
    /// </summary>
    [XmlElement(ElementName = "AGENTNET_PRODUCT_REQUEST", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0"), DataMember()] // DataMember so WCF can recognize proper element
    public AGENTNET_PRODUCT_REQUEST AGENTNET_PRODUCT_REQUEST {
        get;
        set;
    }

    /// <summary>
    /// This member has the same namespace split as the one above. Keep both on one namespace so a
    /// request reads back the same way under either serializer.
    /// </summary>
    [XmlElement(ElementName = "AGENTNET_PRODUCT_PRICING_REQUESTS", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0"), DataMember()] // DataMember so WCF can recognize proper element
    public AGENTNET_PRODUCT_PRICING_REQUESTS AGENTNET_PRODUCT_PRICING_REQUESTS
    {
        get;
        set;
    }
}
#endif

[DataContract(Name = "SERVICE_PRODUCT_RESPONSE", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SERVICE_PRODUCT_RESPONSE {
    [XmlElement("SERVICE_PRODUCT_DETAIL"), DataMember()] // DataMember so WCF can recognize proper element
    public SERVICE_PRODUCT_DETAIL SERVICE_PRODUCT_DETAIL {
        get;
        set;
    }
    
    [XmlElement("SERVICE_PRODUCT_NAMES"), DataMember()] // DataMember so WCF can recognize proper element
    public SERVICE_PRODUCT_NAMES SERVICE_PRODUCT_NAMES {
        get;
        set;
    }

    [XmlElement("EXTENSION"), DataMember()] // DataMember so WCF can recognize proper element
    public SERVICE_PRODUCT_RESPONSE_EXTENSION EXTENSION
    {
        get;
        set;
    }
}

[DataContract(Name = "SERVICE_PRODUCT_RESPONSE_EXTENSION", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SERVICE_PRODUCT_RESPONSE_EXTENSION {
    [XmlElement("OTHER"), DataMember()] // DataMember so WCF can recognize proper element
    public SERVICE_PRODUCT_RESPONSE_OTHER OTHER {
        get;
        set;
    }
}

#if MISMOTYPES_REPEATS // SERVICE_PRODUCT_RESPONSE_OTHER: the copy in www/.../v32/SERVICE_PRODUCT_RESPONSE_OTHER.cs is built
[DataContract(Name = "SERVICE_PRODUCT_RESPONSE_OTHER", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SERVICE_PRODUCT_RESPONSE_OTHER {
    /// <summary>
    /// XmlSerializer looks for this element only in the agent namespace, while a WCF message
    /// carries it in the contract namespace. A document written by one serializer therefore does
    /// not bind this member when read by the other.
    /// </summary>
    [XmlElement(ElementName = "AGENTNET_PRODUCT_RESPONSE", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0"), DataMember()] // DataMember so WCF can recognize proper element
    public AGENTNET_PRODUCT_RESPONSE AGENTNET_PRODUCT_RESPONSE {
        get;
        set;
    }

    [XmlElement(ElementName = "AGENTNET_PRODUCT_PRICING_RESPONSES", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0"), DataMember()] // DataMember so WCF can recognize proper element
    public AGENTNET_PRODUCT_PRICING_RESPONSES AGENTNET_PRODUCT_PRICING_RESPONSES
    {
        get;
        set;
    }
}
#endif

[DataContract(Name = "STATUS", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class STATUS {
    [XmlElement("StatusCode"), DataMember()] // DataMember so WCF can recognize proper element
    public string StatusCode {
        get;
        set;
    }
    
    [XmlElement("StatusConditionDescription"), DataMember()] // DataMember so WCF can recognize proper element
    public string StatusConditionDescription {
        get;
        set;
    }
    
    [XmlElement("StatusDescription"), DataMember()] // DataMember so WCF can recognize proper element
    public string StatusDescription {
        get;
        set;
    }
    
    [XmlElement("StatusName"), DataMember()] // DataMember so WCF can recognize proper element
    public string StatusName {
        get;
        set;
    }
}

[DataContract(Name = "STATUSES", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class STATUSES {
    [XmlElement("STATUS"), DataMember()] // DataMember so WCF can recognize proper element
    public STATUS[] STATUS {
        get;
        set;
    }
}

[DataContract(Name = "SUBMITTING_PARTY", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class SUBMITTING_PARTY {
    /// <summary>
    /// As with the amounts, an unset sequence number is sent as 0 and cannot be told apart from
    /// absent.
    /// </summary>
    [XmlElement("SubmittingPartySequenceNumber"), DataMember()] // DataMember so WCF can recognize proper element
    public long SubmittingPartySequenceNumber {
        get;
        set;
    }
    
    [XmlElement("SubmittingPartyTransactionIdentifier"), DataMember()] // DataMember so WCF can recognize proper element
    public string SubmittingPartyTransactionIdentifier {
        get;
        set;
    }
}

#if MISMOTYPES_REPEATS // TERMS_OF_LOAN: the copy in www/.../v32/TERMS_OF_LOAN.cs is built
[DataContract(Name = "TERMS_OF_LOAN", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class TERMS_OF_LOAN {
    /// <summary>
    /// Value-type members are always written by XmlSerializer. An unset amount goes out as 0, and a
    /// missing element reads back as 0, so zero cannot be told apart from absent.
    /// </summary>
    [XmlElement("BaseLoanAmount"), DataMember()] // DataMember so WCF can recognize proper element
    public decimal BaseLoanAmount {
        get;
        set;
    }
    
    [XmlElement("DisclosedFullyIndexedRatePercent"), DataMember()] // DataMember so WCF can recognize proper element
    public decimal DisclosedFullyIndexedRatePercent {
        get;
        set;
    }
    
    [XmlElement("DisclosedIndexRatePercent"), DataMember()] // DataMember so WCF can recognize proper element
    public decimal DisclosedIndexRatePercent {
        get;
        set;
    }
    
    [XmlElement("DisclosedMarginRatePercent"), DataMember()] // DataMember so WCF can recognize proper element
    public decimal DisclosedMarginRatePercent {
        get;
        set;
    }
    
    [XmlElement("LienPriorityType"), DataMember()] // DataMember so WCF can recognize proper element
    public string LienPriorityType {
        get;
        set;
    }
    
    [XmlElement("LienPriorityTypeOtherDescription"), DataMember()] // DataMember so WCF can recognize proper element
    public string LienPriorityTypeOtherDescription {
        get;
        set;
    }
    
    [XmlElement("LoanPurposeType"), DataMember()] // DataMember so WCF can recognize proper element
    public string LoanPurposeType {
        get;
        set;
    }
    
    [XmlElement("LoanPurposeTypeOtherDescription"), DataMember()] // DataMember so WCF can recognize proper element
    public string LoanPurposeTypeOtherDescription {
        get;
        set;
    }
    
    [XmlElement("MortgageType"), DataMember()] // DataMember so WCF can recognize proper element
    public string MortgageType {
        get;
        set;
    }
    
    [XmlElement("MortgageTypeOtherDescription"), DataMember()] // DataMember so WCF can recognize proper element
    public string MortgageTypeOtherDescription {
        get;
        set;
    }
    
    [XmlElement("NoteAmount"), DataMember()] // DataMember so WCF can recognize proper element
    public decimal NoteAmount {
        get;
        set;
    }
    
    /// <summary>
    /// DataType "date" makes XmlSerializer write only the calendar date, so any time of day is
    /// dropped on output. An unset value is still written, as DateTime.MinValue (0001-01-01).
    /// </summary>
    [XmlElement(ElementName = "NoteDate", DataType = "date", Type = typeof(System.DateTime)), DataMember()] // DataMember so WCF can recognize proper element
    public System.DateTime NoteDate {
        get;
        set;
    }
    
    [XmlElement("NoteRatePercent"), DataMember()] // DataMember so WCF can recognize proper element
    public decimal NoteRatePercent {
        get;
        set;
    }
    
    [XmlElement("OriginalInterestRateDiscountPercent"), DataMember()] // DataMember so WCF can recognize proper element
    public decimal OriginalInterestRateDiscountPercent {
        get;
        set;
    }
    
    [XmlElement("SupplementalMortgageType"), DataMember()] // DataMember so WCF can recognize proper element
    public string SupplementalMortgageType {
        get;
        set;
    }
    
    [XmlElement("SupplementalMortgageTypeOtherDescription"), DataMember()] // DataMember so WCF can recognize proper element
    public string SupplementalMortgageTypeOtherDescription {
        get;
        set;
    }
    
    [XmlElement("UPBChangeFrequencyType"), DataMember()] // DataMember so WCF can recognize proper element
    public string UPBChangeFrequencyType {
        get;
        set;
    }
}
#endif

[DataContract(Name = "UNPARSED_LEGAL_DESCRIPTION", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class UNPARSED_LEGAL_DESCRIPTION {
    [XmlElement("UnparsedLegalDescription"), DataMember()] // DataMember so WCF can recognize proper element
    public string UnparsedLegalDescription {
        get;
        set;
    }
}

[DataContract(Name = "UNPARSED_LEGAL_DESCRIPTIONS", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class UNPARSED_LEGAL_DESCRIPTIONS {
    [XmlElement("UNPARSED_LEGAL_DESCRIPTION"), DataMember()] // DataMember so WCF can recognize proper element
    public UNPARSED_LEGAL_DESCRIPTION[] UNPARSED_LEGAL_DESCRIPTION {
        get;
        set;
    }
}

[DataContract(Name = "UNPLATTED_LANDS", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class UNPLATTED_LANDS {
    [XmlElement("UNPLATTED_LAND"), DataMember()] // DataMember so WCF can recognize proper element
    public UNPLATTED_LAND[] UNPLATTED_LAND {
        get;
        set;
    }
}

[DataContract(Name = "VIEW", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class VIEW {
    [XmlElement("VIEW_FILES"), DataMember()] // DataMember so WCF can recognize proper element
    public VIEW_FILES VIEW_FILES {
        get;
        set;
    }
}

[DataContract(Name = "VIEWS", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class VIEWS {
    [XmlElement("VIEW"), DataMember()] // DataMember so WCF can recognize proper element
    public VIEW[] VIEW {
        get;
        set;
    }
}

[DataContract(Name = "VIEW_FILE", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class VIEW_FILE {
    [XmlElement("FOREIGN_OBJECT"), DataMember()] // DataMember so WCF can recognize proper element
    public FOREIGN_OBJECT FOREIGN_OBJECT {
        get;
        set;
    }
}

[DataContract(Name = "VIEW_FILES", Namespace = "http://www.mismo.org/residential/2009/schemas/v32")]
public class VIEW_FILES {
    [XmlElement("VIEW_FILE"), DataMember()] // DataMember so WCF can recognize proper element
    public VIEW_FILE[] VIEW_FILE {
        get;
        set;
    }
}

}
