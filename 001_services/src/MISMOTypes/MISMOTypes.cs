/*
 * Plain data classes that mirror elements of the MISMO 3.2 residential XML schema, so messages can
 * be built in code or read from XML into objects. Most properties carry both an XmlSerializer
 * element attribute and a DataContract member marking, so the same objects can go through either
 * serializer under the schema's namespace. Plural container classes hold arrays of singular
 * element classes, and leaf classes hold text or numeric values, which together form the nested
 * tree of a message. No class has logic, validation or shared state; unset reference properties
 * stay null and the one numeric property defaults to 0.
 */
namespace www.mismo.org.residential._2009.schemas.v32
{
    /// <summary>
    /// OTHER is the only class here whose property has no DataMember marking, so
    /// DataContractSerializer sees a contract with no members and skips Any. Any holds raw XmlNode
    /// values, and the getter hands back the stored array itself, so changes made through it reach
    /// this object.
    /// </summary>
    [System.Runtime.Serialization.DataContract(Name="OTHER", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class OTHER
    {
        private System.Xml.XmlNode[] anyField;

        public System.Xml.XmlNode[] Any
        {
            get
            {
                return this.anyField;
            }
            set
            {
                this.anyField = value;
            }
        }
    }

    /// <summary>
    /// Each of the three strings is independent, and nothing checks that they agree. XmlSerializer
    /// writes no element for a property left null, so a partly filled identification produces only
    /// the elements that were set.
    /// </summary>
    [System.Runtime.Serialization.DataContract(Name="PARCEL_IDENTIFICATION", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class PARCEL_IDENTIFICATION
    {
        [System.Xml.Serialization.XmlElementAttribute("ParcelIdentificationType")]
        [System.Runtime.Serialization.DataMember]
        public string ParcelIdentificationType { get; set; }

        [System.Xml.Serialization.XmlElementAttribute("ParcelIdentificationTypeOtherDescription")]
        [System.Runtime.Serialization.DataMember]
        public string ParcelIdentificationTypeOtherDescription { get; set; }

        [System.Xml.Serialization.XmlElementAttribute("ParcelIdentifier")]
        [System.Runtime.Serialization.DataMember]
        public string ParcelIdentifier { get; set; }
    }

    [System.Runtime.Serialization.DataContract(Name="PARCEL_IDENTIFICATIONS", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class PARCEL_IDENTIFICATIONS
    {
        /// <summary>
        /// With the element attribute on an array property, XmlSerializer writes every item as its
        /// own PARCEL_IDENTIFICATION element directly inside PARCEL_IDENTIFICATIONS, with no extra
        /// wrapper element. For example, two items produce two sibling elements, and a null array
        /// produces none. The other plural containers in this file follow the same pattern.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("PARCEL_IDENTIFICATION")]
        [System.Runtime.Serialization.DataMember]
        public PARCEL_IDENTIFICATION[] PARCEL_IDENTIFICATION { get; set; }
    }

    [System.Runtime.Serialization.DataContract(Name="PARSED_LEGAL_DESCRIPTION", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class PARSED_LEGAL_DESCRIPTION
    {
        /// <summary>
        /// PLATTED_LANDS and UNPLATTED_LANDS are separate references, so either one, both or
        /// neither may be set. The class does not enforce a choice between them.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("PLATTED_LANDS")]
        [System.Runtime.Serialization.DataMember]
        public PLATTED_LANDS PLATTED_LANDS { get; set; }

        [System.Xml.Serialization.XmlElementAttribute("UNPLATTED_LANDS")]
        [System.Runtime.Serialization.DataMember]
        public UNPLATTED_LANDS UNPLATTED_LANDS { get; set; }
    }

    /// <summary>
    /// The property name matches its item type, so PARTY here refers to the array and PARTY inside
    /// the brackets refers to the element class.
    /// </summary>
    [System.Runtime.Serialization.DataContract(Name="PARTIES", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class PARTIES
    {
        [System.Xml.Serialization.XmlElementAttribute("PARTY")]
        [System.Runtime.Serialization.DataMember]
        public PARTY[] PARTY { get; set; }
    }

    [System.Runtime.Serialization.DataContract(Name="PARTY_ROLE_IDENTIFIER", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class PARTY_ROLE_IDENTIFIER
    {
        [System.Xml.Serialization.XmlElementAttribute("PartyRoleIdentifier")]
        [System.Runtime.Serialization.DataMember]
        public string PartyRoleIdentifier { get; set; }
    }

    [System.Runtime.Serialization.DataContract(Name="PARTY_ROLE_IDENTIFIERS", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class PARTY_ROLE_IDENTIFIERS
    {
        [System.Xml.Serialization.XmlElementAttribute("PARTY_ROLE_IDENTIFIER")]
        [System.Runtime.Serialization.DataMember]
        public PARTY_ROLE_IDENTIFIER[] PARTY_ROLE_IDENTIFIER { get; set; }
    }

    [System.Runtime.Serialization.DataContract(Name="PLATTED_LANDS", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class PLATTED_LANDS
    {
        [System.Xml.Serialization.XmlElementAttribute("PLATTED_LAND")]
        [System.Runtime.Serialization.DataMember]
        public PLATTED_LAND[] PLATTED_LAND { get; set; }
    }

    [System.Runtime.Serialization.DataContract(Name="PROPERTIES", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class PROPERTIES
    {
        [System.Xml.Serialization.XmlElementAttribute("PROPERTY")]
        [System.Runtime.Serialization.DataMember]
        public PROPERTY[] PROPERTY { get; set; }
    }

    [System.Runtime.Serialization.DataContract(Name="PROPERTY_SELLER", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class PROPERTY_SELLER
    {
        [System.Xml.Serialization.XmlElementAttribute("MaritalStatusType")]
        [System.Runtime.Serialization.DataMember]
        public string MaritalStatusType { get; set; }
    }

    /// <summary>
    /// OriginalCreatorDigestValue is carried as an opaque string, and nothing here computes it or
    /// checks its format.
    /// </summary>
    [System.Runtime.Serialization.DataContract(Name="REFERENCE", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class REFERENCE
    {
        [System.Xml.Serialization.XmlElementAttribute("OriginalCreatorDigestValue")]
        [System.Runtime.Serialization.DataMember]
        public string OriginalCreatorDigestValue { get; set; }
    }

    [System.Runtime.Serialization.DataContract(Name="RELATIONSHIPS", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class RELATIONSHIPS
    {
        [System.Xml.Serialization.XmlElementAttribute("RELATIONSHIP")]
        [System.Runtime.Serialization.DataMember]
        public RELATIONSHIP[] RELATIONSHIP { get; set; }
    }

    [System.Runtime.Serialization.DataContract(Name="REQUESTING_PARTY", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class REQUESTING_PARTY
    {
        [System.Xml.Serialization.XmlElementAttribute("InternalAccountIdentifier")]
        [System.Runtime.Serialization.DataMember]
        public string InternalAccountIdentifier { get; set; }

        [System.Xml.Serialization.XmlElementAttribute("RequestedByName")]
        [System.Runtime.Serialization.DataMember]
        public string RequestedByName { get; set; }

        [System.Xml.Serialization.XmlElementAttribute("RequestingPartyBranchIdentifier")]
        [System.Runtime.Serialization.DataMember]
        public string RequestingPartyBranchIdentifier { get; set; }

        /// <summary>
        /// RequestingPartySequenceNumber is a long rather than a nullable type, so it can't be left
        /// unset. XmlSerializer writes it even when it is 0, and reading XML that lacks the element
        /// leaves it at 0. Callers therefore can't tell a missing number from an explicit zero.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("RequestingPartySequenceNumber")]
        [System.Runtime.Serialization.DataMember]
        public long RequestingPartySequenceNumber { get; set; }
    }

    [System.Runtime.Serialization.DataContract(Name="RESPONDING_PARTY", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class RESPONDING_PARTY
    {
        [System.Xml.Serialization.XmlElementAttribute("RespondingPartyTransactionIdentifier")]
        [System.Runtime.Serialization.DataMember]
        public string RespondingPartyTransactionIdentifier { get; set; }
    }

    [System.Runtime.Serialization.DataContract(Name="ROLES", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class ROLES
    {
        [System.Xml.Serialization.XmlElementAttribute("ROLE")]
        [System.Runtime.Serialization.DataMember]
        public ROLE[] ROLE { get; set; }
    }

    /// <summary>
    /// PartyRoleTypeOtherDescription is stored separately from PartyRoleType, and no code links the
    /// two. Any rule about when the description should be filled has to be kept by the code that
    /// builds the object.
    /// </summary>
    [System.Runtime.Serialization.DataContract(Name="ROLE_DETAIL", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class ROLE_DETAIL
    {
        [System.Xml.Serialization.XmlElementAttribute("PartyRoleType")]
        [System.Runtime.Serialization.DataMember]
        public string PartyRoleType { get; set; }

        [System.Xml.Serialization.XmlElementAttribute("PartyRoleTypeOtherDescription")]
        [System.Runtime.Serialization.DataMember]
        public string PartyRoleTypeOtherDescription { get; set; }
    }

    [System.Runtime.Serialization.DataContract(Name="SALES_CONTRACT", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class SALES_CONTRACT
    {
        /// <summary>
        /// SALES_CONTRACT wraps a single SALES_CONTRACT_DETAIL, not an array, so at most one detail
        /// element is written. Setting the property again replaces the earlier value.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("SALES_CONTRACT_DETAIL")]
        [System.Runtime.Serialization.DataMember]
        public SALES_CONTRACT_DETAIL SALES_CONTRACT_DETAIL { get; set; }
    }
}
