using System.Linq;
using www.mismo.org.residential._2009.schemas.v32;

namespace AgentNetInterfaceHelper.v2
{
    /// <summary>
    /// Builds the MISMO pieces of a deal request that welteTix fills from its forms: a party with
    /// its name and role, and its contact points.
    /// </summary>
    public class DEALRequest
    {
        /// <summary>
        /// A party with one role of type "Other" described by roleDescription (the CPL closing
        /// attorney roles are described this way). An individual gets a NAME whose FullName is the
        /// non-empty name parts joined by single spaces; otherwise a legal entity named
        /// legalEntityName. The address and contact points are attached when given.
        /// </summary>
        public PARTY CreateParty(string firstName, string middleName, string lastName, string legalEntityName,
            bool isIndividual, string roleDescription, ADDRESS address, CONTACT_POINT[] contactPoints)
        {
            var party = new PARTY();
            var points = contactPoints == null ? null : new CONTACT_POINTS { CONTACT_POINT = contactPoints };
            if (isIndividual)
            {
                string fullName = string.Join(" ", new[] { firstName, middleName, lastName }.Where(p => !string.IsNullOrEmpty(p)));
                party.INDIVIDUAL = new INDIVIDUAL
                {
                    NAME = new NAME { FirstName = firstName, MiddleName = middleName, LastName = lastName, FullName = fullName },
                    CONTACT_POINTS = points
                };
            }
            else
            {
                party.LEGAL_ENTITY = new LEGAL_ENTITY
                {
                    LEGAL_ENTITY_DETAIL = new LEGAL_ENTITY_DETAIL { FullName = legalEntityName },
                    CONTACTS = points == null ? null : new CONTACTS { CONTACT = new[] { new CONTACT { CONTACT_POINTS = points } } }
                };
            }
            party.ROLES = new ROLES
            {
                ROLE = new[] { new ROLE { ROLE_DETAIL = new ROLE_DETAIL { PartyRoleType = "Other", PartyRoleTypeOtherDescription = roleDescription } } }
            };
            if (address != null)
                party.ADDRESSES = new ADDRESSES { ADDRESS = new[] { address } };
            return party;
        }

        /// <summary>
        /// A contact point holding value as a telephone ("P"), fax ("F") or email ("E") number.
        /// </summary>
        public static CONTACT_POINT CreateContactPoint(string value, string contactType)
        {
            switch (contactType)
            {
                case "P":
                    return new CONTACT_POINT { CONTACT_POINT_TELEPHONE = new CONTACT_POINT_TELEPHONE { ContactPointTelephoneValue = value } };
                case "F":
                    return new CONTACT_POINT { CONTACT_POINT_TELEPHONE = new CONTACT_POINT_TELEPHONE { ContactPointFaxValue = value } };
                case "E":
                    return new CONTACT_POINT { CONTACT_POINT_EMAIL = new CONTACT_POINT_EMAIL { ContactPointEmailValue = value } };
                default:
                    throw new System.ArgumentException("Contact type must be P, F or E: " + contactType, "contactType");
            }
        }
    }
}
