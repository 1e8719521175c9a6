// MISMO 3.2 contract types that the generated files here and in services/ name, in the style of
// their neighbours (same
// contract namespace, IExtensibleDataObject), with the members the code reads and writes: the
// MESSAGE > DEAL_SETS > DEAL_SET > DEALS path that RateAndFee reads, and the party's individual,
// legal entity, name, contact points and role that welteTix and the helpers build and read. The
// rest of what a peer sends in these elements is kept in ExtensionData.
namespace www.mismo.org.residential._2009.schemas.v32 {
    using System.Runtime.Serialization;

    [DataContract(Name="MESSAGE", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class MESSAGE : IExtensibleDataObject {
        /// <summary>
        /// On read, DataContractSerializer stores here every element it cannot bind, and writes
        /// them back when this same instance is serialized again. An instance built in code starts
        /// with null here and adds nothing.
        /// </summary>
        public ExtensionDataObject ExtensionData { get; set; }
        /// <summary>
        /// This stays null when the message has no DEAL_SETS, so code that walks down to DEALS must
        /// check each level.
        /// </summary>
        [DataMember()]
        public DEAL_SETS DEAL_SETS { get; set; }
    }

    [DataContract(Name="DEAL_SETS", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class DEAL_SETS : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        /// <summary>
        /// This is written as a DEAL_SET element with one child per item, named by DEAL_SET's
        /// contract name, so the path reads DEAL_SETS, DEAL_SET, DEAL_SET. A missing element reads
        /// back as null and an empty one as a zero-length array.
        /// </summary>
        [DataMember()]
        public DEAL_SET[] DEAL_SET { get; set; }
    }

    [DataContract(Name="DEAL_SET", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class DEAL_SET : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        /// <summary>
        /// DEALS sits under each DEAL_SET item, so several deal sets give several separate DEALS to
        /// read.
        /// </summary>
        [DataMember()]
        public DEALS DEALS { get; set; }
    }

    [DataContract(Name="DEALS", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class DEALS : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        /// <summary>
        /// An empty DEALS element gives a zero-length array, so index 0 needs a bounds check as
        /// well as a null check.
        /// </summary>
        [DataMember()]
        public DEAL[] DEAL { get; set; }
    }

    [DataContract(Name="FOREIGN_OBJECTS", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class FOREIGN_OBJECTS : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        /// <summary>
        /// Items keep document order: two FOREIGN_OBJECT entries arrive as indexes 0 and 1.
        /// </summary>
        [DataMember()]
        public FOREIGN_OBJECT[] FOREIGN_OBJECT { get; set; }
    }

    [DataContract(Name="INDIVIDUAL", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class INDIVIDUAL : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        /// <summary>
        /// With no Order, members are written and expected in ordinal alphabetical order, so
        /// CONTACT_POINTS comes before NAME. If a peer sends NAME first, CONTACT_POINTS is then out
        /// of sequence. It is not bound, it lands in ExtensionData, and this property stays null.
        /// </summary>
        [DataMember()]
        public CONTACT_POINTS CONTACT_POINTS { get; set; }
        [DataMember()]
        public NAME NAME { get; set; }
    }

    [DataContract(Name="NAME", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class NAME : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        /// <summary>
        /// The four names are declared in the order the serializer uses: FirstName, FullName,
        /// LastName, MiddleName. A null member goes out as a nil element.
        /// </summary>
        [DataMember()]
        public string FirstName { get; set; }
        [DataMember()]
        public string FullName { get; set; }
        [DataMember()]
        public string LastName { get; set; }
        [DataMember()]
        public string MiddleName { get; set; }
    }

    [DataContract(Name="LEGAL_ENTITY", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class LEGAL_ENTITY : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        /// <summary>
        /// CONTACTS sorts before LEGAL_ENTITY_DETAIL, so a peer must send it first for both to
        /// bind.
        /// </summary>
        [DataMember()]
        public CONTACTS CONTACTS { get; set; }
        [DataMember()]
        public LEGAL_ENTITY_DETAIL LEGAL_ENTITY_DETAIL { get; set; }
    }

    [DataContract(Name="LEGAL_ENTITY_DETAIL", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class LEGAL_ENTITY_DETAIL : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        [DataMember()]
        public string FullName { get; set; }
    }

    [DataContract(Name="CONTACTS", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class CONTACTS : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        [DataMember()]
        public CONTACT[] CONTACT { get; set; }
    }

    [DataContract(Name="CONTACT", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class CONTACT : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        /// <summary>
        /// A CONTACT holds its points directly, using the same CONTACT_POINTS type that INDIVIDUAL
        /// uses.
        /// </summary>
        [DataMember()]
        public CONTACT_POINTS CONTACT_POINTS { get; set; }
    }

    [DataContract(Name="CONTACT_POINTS", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class CONTACT_POINTS : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        [DataMember()]
        public CONTACT_POINT[] CONTACT_POINT { get; set; }
    }

    [DataContract(Name="CONTACT_POINT", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class CONTACT_POINT : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        /// <summary>
        /// Email and telephone are separate optional members of one point. Either, both or neither
        /// may be set, and an unset one is written as nil.
        /// </summary>
        [DataMember()]
        public CONTACT_POINT_EMAIL CONTACT_POINT_EMAIL { get; set; }
        [DataMember()]
        public CONTACT_POINT_TELEPHONE CONTACT_POINT_TELEPHONE { get; set; }
    }

    [DataContract(Name="CONTACT_POINT_EMAIL", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class CONTACT_POINT_EMAIL : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        [DataMember()]
        public string ContactPointEmailValue { get; set; }
    }

    [DataContract(Name="CONTACT_POINT_TELEPHONE", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class CONTACT_POINT_TELEPHONE : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        [DataMember()]
        public string ContactPointFaxValue { get; set; }
        /// <summary>
        /// By name, fax sorts before telephone, so ContactPointFaxValue must come first in a
        /// message for both to bind.
        /// </summary>
        [DataMember()]
        public string ContactPointTelephoneValue { get; set; }
    }

    [DataContract(Name="ROLE", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class ROLE : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
        [DataMember()]
        public PARTY_ROLE_IDENTIFIERS PARTY_ROLE_IDENTIFIERS { get; set; }
        /// <summary>
        /// PARTY_ROLE_IDENTIFIERS sorts before ROLE_DETAIL, so it is written first.
        /// </summary>
        [DataMember()]
        public ROLE_DETAIL ROLE_DETAIL { get; set; }
    }

    [DataContract(Name="RELATIONSHIP", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class RELATIONSHIP : IExtensibleDataObject {
        /// <summary>
        /// This class has no data members, so the whole content of the element is kept in
        /// ExtensionData. A new instance serializes as an empty RELATIONSHIP element.
        /// </summary>
        public ExtensionDataObject ExtensionData { get; set; }
    }

    [DataContract(Name="PROPERTY", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class PROPERTY : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
    }

    [DataContract(Name="LOANS", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class LOANS : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
    }

    [DataContract(Name="COLLATERALS", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class COLLATERALS : IExtensibleDataObject {
        public ExtensionDataObject ExtensionData { get; set; }
    }

    [DataContract(Name="DEAL_EXTENSION", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class DEAL_EXTENSION : IExtensibleDataObject {
        /// <summary>
        /// As with the other member-less classes here, the element's content survives only when the
        /// same instance that was read is serialized again.
        /// </summary>
        public ExtensionDataObject ExtensionData { get; set; }
    }
}
