using www.mismo.org.residential._2009.schemas.v32;
using services.rennomex.com.entity.agentnet.v2._0;

namespace AgentNetInterfaceHelper.v2
{
    public static class MISMOHelper
    {
        /// <summary>
        /// Gives each role of the party the one party role identifier given, in place of any it had.
        /// </summary>
        public static void SetPartyRoleIdentifier(PARTY party, string partyRoleIdentifier)
        {
            if (party.ROLES == null || party.ROLES.ROLE == null)
                return;
            foreach (ROLE role in party.ROLES.ROLE)
            {
                role.PARTY_ROLE_IDENTIFIERS = new PARTY_ROLE_IDENTIFIERS
                {
                    PARTY_ROLE_IDENTIFIER = new[] { new PARTY_ROLE_IDENTIFIER { PartyRoleIdentifier = partyRoleIdentifier } }
                };
            }
        }
    }

    /// <summary>
    /// Reads a contact point's email, fax and telephone values; a value the point does not hold
    /// reads as an empty string, never null.
    /// </summary>
    public class ContactPointhelper
    {
        private readonly CONTACT_POINT contactPoint;

        public ContactPointhelper(CONTACT_POINT contactPoint)
        {
            this.contactPoint = contactPoint;
        }

        public string ContactPointEmailValue
        {
            get { return contactPoint.CONTACT_POINT_EMAIL?.ContactPointEmailValue ?? string.Empty; }
        }

        public string ContactPointFaxValue
        {
            get { return contactPoint.CONTACT_POINT_TELEPHONE?.ContactPointFaxValue ?? string.Empty; }
        }

        public string ContactPointTelephoneValue
        {
            get { return contactPoint.CONTACT_POINT_TELEPHONE?.ContactPointTelephoneValue ?? string.Empty; }
        }
    }

    /// <summary>
    /// The product response of a MISMO service and the AgentNet response carried in its extension
    /// (SERVICE_PRODUCT / SERVICE_PRODUCT_RESPONSE / EXTENSION / OTHER); null where the service
    /// lacks a level of that path.
    /// </summary>
    public class ServiceHelper
    {
        public ServiceHelper(SERVICE service)
        {
            SERVICE_PRODUCT_RESPONSE = service.SERVICE_PRODUCT?.SERVICE_PRODUCT_RESPONSE;
            AGENTNET_PRODUCT_RESPONSE = SERVICE_PRODUCT_RESPONSE?.EXTENSION?.OTHER?.AGENTNET_PRODUCT_RESPONSE;
        }

        public SERVICE_PRODUCT_RESPONSE SERVICE_PRODUCT_RESPONSE { get; private set; }

        public AGENTNET_PRODUCT_RESPONSE AGENTNET_PRODUCT_RESPONSE { get; private set; }
    }
}
