// Contract types that the generated files here name (as member types or KnownType), in the style
// of their neighbours: the same
// contract namespace, derived from BaseDataContract as BaseDataContract's KnownType list says, a
// list wrapper holding its items, and no other members, since no code reads or writes any; what
// a peer sends beyond that is kept in ExtensionData.
namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;

    [DataContract(Name="AGENTNET_NAME_VALUES", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_NAME_VALUES : BaseDataContract {
        /// <summary>
        /// DataContractSerializer writes this array as one AGENTNET_NAME_VALUE element with a child
        /// per item, each named by the item type's contract name, not as repeated siblings. A null
        /// array goes out as a nil element, and a missing element reads back as null.
        /// </summary>
        [DataMember()]
        public AGENTNET_NAME_VALUE[] AGENTNET_NAME_VALUE { get; set; }
    }

    [DataContract(Name="AGENTNET_POLICY_IMAGE_DETAILS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_POLICY_IMAGE_DETAILS : BaseDataContract {
        /// <summary>
        /// With no Name set, the element takes the property name. It is the only member declared
        /// here, so no Order is needed to fix its position.
        /// </summary>
        [DataMember()]
        public AGENTNET_POLICY_IMAGE_DETAIL[] AGENTNET_POLICY_IMAGE_DETAIL { get; set; }
    }

    [DataContract(Name="AGENTNET_RATEFEE_FILESERVICES", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_RATEFEE_FILESERVICES : BaseDataContract {
        /// <summary>
        /// Check for null before indexing, since a peer that leaves the element out leaves this
        /// property null, not an empty array.
        /// </summary>
        [DataMember()]
        public AGENTNET_RATEFEE_FILESERVICE[] AGENTNET_RATEFEE_FILESERVICE { get; set; }
    }

    [DataContract(Name="AGENTNET_RATEFEE_LINEITEMS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_RATEFEE_LINEITEMS : BaseDataContract {
        /// <summary>
        /// Items are written and read back in index order, so the item at position 0 stays first.
        /// </summary>
        [DataMember()]
        public AGENTNET_RATEFEE_LINEITEM[] AGENTNET_RATEFEE_LINEITEM { get; set; }
    }

    [DataContract(Name="AGENTNET_SDN_SEARCH_REQUEST", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_SDN_SEARCH_REQUEST : BaseDataContract {
    }

    [DataContract(Name="AGENTNET_TITLE_SERVICE_DETAIL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_TITLE_SERVICE_DETAIL : BaseDataContract {
    }

    [DataContract(Name="AGENTNET_TITLE_SERVICE_DOCS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_TITLE_SERVICE_DOCS : BaseDataContract {
    }

    [DataContract(Name="AGENTNET_TITLE_SERVICE_COMPL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_TITLE_SERVICE_COMPL : BaseDataContract {
    }

    [DataContract(Name="AGENTNET_TITLE_SERVICE_COMPLS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_TITLE_SERVICE_COMPLS : BaseDataContract {
        /// <summary>
        /// AGENTNET_TITLE_SERVICE_COMPL's contract name matches this property name. Two items
        /// therefore nest as AGENTNET_TITLE_SERVICE_COMPLS, then AGENTNET_TITLE_SERVICE_COMPL, then
        /// two AGENTNET_TITLE_SERVICE_COMPL children.
        /// </summary>
        [DataMember()]
        public AGENTNET_TITLE_SERVICE_COMPL[] AGENTNET_TITLE_SERVICE_COMPL { get; set; }
    }

    [DataContract(Name="AGENTNET_TITLE_SERVICE_UPDATE_DETAIL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_TITLE_SERVICE_UPDATE_DETAIL : BaseDataContract {
    }

    [DataContract(Name="AGENTNET_TITLE_SERVICE_UPDATE_DETAILS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_TITLE_SERVICE_UPDATE_DETAILS : BaseDataContract {
        /// <summary>
        /// The same shape applies here: the reader meets the name
        /// AGENTNET_TITLE_SERVICE_UPDATE_DETAIL twice in a row, first as the member and then as
        /// each item.
        /// </summary>
        [DataMember()]
        public AGENTNET_TITLE_SERVICE_UPDATE_DETAIL[] AGENTNET_TITLE_SERVICE_UPDATE_DETAIL { get; set; }
    }

    [DataContract(Name="AGENTNET_BOSERVICE_DETAIL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_BOSERVICE_DETAIL : BaseDataContract {
    }

    [DataContract(Name="AGENTNET_BOSERVICE_DETAILS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_BOSERVICE_DETAILS : BaseDataContract {
        /// <summary>
        /// A zero-length array and a null array differ on the wire. The first is an empty element,
        /// the second carries a nil marker, and each reads back as it was sent.
        /// </summary>
        [DataMember()]
        public AGENTNET_BOSERVICE_DETAIL[] AGENTNET_BOSERVICE_DETAIL { get; set; }
    }

    [DataContract(Name="AGENTNET_BOSERVICE_NOTE", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_BOSERVICE_NOTE : BaseDataContract {
    }

    [DataContract(Name="AGENTNET_BOSERVICE_PROCESSE_STEP", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_BOSERVICE_PROCESSE_STEP : BaseDataContract {
    }

    [DataContract(Name="AGENTNET_BOSERVICE_PROCESSE_STEPS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_BOSERVICE_PROCESSE_STEPS : BaseDataContract {
        /// <summary>
        /// The property name is the element name, so renaming it without setting Name on DataMember
        /// breaks exchange with peers that use the current name.
        /// </summary>
        [DataMember()]
        public AGENTNET_BOSERVICE_PROCESSE_STEP[] AGENTNET_BOSERVICE_PROCESSE_STEP { get; set; }
    }

    [DataContract(Name="AGENTNET_BOSERVICE_STATUS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_BOSERVICE_STATUS : BaseDataContract {
    }

    [DataContract(Name="AGENTNET_BOSERVICE_STATUSES", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_BOSERVICE_STATUSES : BaseDataContract {
        /// <summary>
        /// Each item is read into a new object. Identical items stay as separate entries, in
        /// document order.
        /// </summary>
        [DataMember()]
        public AGENTNET_BOSERVICE_STATUS[] AGENTNET_BOSERVICE_STATUS { get; set; }
    }
}
