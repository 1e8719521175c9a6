/*
 * Checks the service contracts and their helper code by round trips through
 * DataContractSerializer. Write turns an object into an XElement so element names, namespaces and
 * nesting can be inspected, and Read parses a hand-built XML string back into an object. The first
 * tests build a party, a question answer and contact points with the request helpers and check
 * where each value lands. The last three feed one shared response, assembled from the Service,
 * Jacket and CoveredParties pieces, to RateAndFee and check which jackets and CPLs come back and
 * which fields they take.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.Serialization;
using System.Xml;
using System.Xml.Linq;
using AgentNetInterfaceHelper.v2;
using services.rennomex.com.entity.agentnet.v2._0;
using www.mismo.org.residential._2009.schemas.v32;
using Xunit;

namespace EnterpriseTests.Services
{
    // 001's contracts on the wire (DataContractSerializer, as WCF uses them) and its helpers' rules.
    public class AgentNetContractTests
    {
        static readonly XNamespace M = "http://www.mismo.org/residential/2009/schemas/v32";
        static readonly XNamespace A = "http://services.rennomex.com/entity/agentnet/v2.0";

        static XElement Write<T>(T value)
        {
            var s = new MemoryStream();
            new DataContractSerializer(typeof(T)).WriteObject(s, value);
            // WriteObject leaves the stream at its end; without rewinding, Load would find nothing
            // to read.
            s.Position = 0;
            return XElement.Load(s);
        }

        static T Read<T>(string xml)
        {
            using (var r = XmlReader.Create(new StringReader(xml)))
                return (T)new DataContractSerializer(typeof(T)).ReadObject(r);
        }

        // The closing attorney as JALROVIOSecondParty's Add builds it.
        [Fact]
        public void APartyBuiltAsWelteTixBuildsItWritesTheMismoElements()
        {
            // true builds an individual from the name parts; the contact point test passes false
            // with only the fourth argument filled and gets a legal entity instead.
            PARTY party = new DEALRequest().CreateParty("Ann", "", "Lee", "", true, "CPLMyClosingAttorney", null, null);
            MISMOHelper.SetPartyRoleIdentifier(party, "-1");
            party.ADDRESSES = new ADDRESSES { ADDRESS = new[] { new ADDRESS { CityName = "Dover", StateCode = "DE" } } };

            XElement x = Write(party);
            Assert.Equal(M + "PARTY", x.Name);
            // First and last name are joined by one space; the empty middle name adds none.
            Assert.Equal("Ann Lee", (string)x.Element(M + "INDIVIDUAL").Element(M + "NAME").Element(M + "FullName"));
            // Each list is written as a wrapper holding an element named after the item, which
            // holds the items themselves, so ROLE appears twice.
            XElement role = x.Element(M + "ROLES").Element(M + "ROLE").Element(M + "ROLE");
            // The role is written as Other, with the given role name carried in the description.
            Assert.Equal("Other", (string)role.Element(M + "ROLE_DETAIL").Element(M + "PartyRoleType"));
            Assert.Equal("CPLMyClosingAttorney", (string)role.Element(M + "ROLE_DETAIL").Element(M + "PartyRoleTypeOtherDescription"));
            Assert.Equal("-1", (string)role.Element(M + "PARTY_ROLE_IDENTIFIERS").Element(M + "PARTY_ROLE_IDENTIFIER")
                .Element(M + "PARTY_ROLE_IDENTIFIER").Element(M + "PartyRoleIdentifier"));
            Assert.Equal("DE", (string)x.Element(M + "ADDRESSES").Element(M + "ADDRESS").Element(M + "ADDRESS").Element(M + "StateCode"));
        }

        // A list wrapper taken from the second run writes its items in the contract namespace of its siblings.
        [Fact]
        public void AJoinedWrapperWritesItsItemsInTheAgentNetNamespace()
        {
            var q = new AGENTNET_ADDITIONAL_QUESTION
            {
                AGENTNET_ADDITIONAL_QUESTION_ANSWERS = new AGENTNET_ADDITIONAL_QUESTION_ANSWERS
                {
                    AGENTNET_ADDITIONAL_QUESTION_ANSWER = new[] { new AGENTNET_ADDITIONAL_QUESTION_ANSWER { AnswerID = "Y" } }
                }
            };
            // The wrapper, the item list and the item all sit in the A namespace, not in M.
            XElement answer = Write(q).Element(A + "AGENTNET_ADDITIONAL_QUESTION_ANSWERS")
                .Element(A + "AGENTNET_ADDITIONAL_QUESTION_ANSWER").Element(A + "AGENTNET_ADDITIONAL_QUESTION_ANSWER");
            Assert.Equal("Y", (string)answer.Element(A + "AnswerID"));
        }

        [Fact]
        public void ContactPointsReadBackByKindAndLandWhereTheFormReadsThem()
        {
            // P, F and E are the three kinds the helper accepts.
            var points = new[] { DEALRequest.CreateContactPoint("555-1", "P"), DEALRequest.CreateContactPoint("555-2", "F"),
                DEALRequest.CreateContactPoint("a@b.c", "E") };
            PARTY firm = new DEALRequest().CreateParty("", "", "", "Lee Law", false, "CPLClosingAttorney", null, points);

            // With false and no personal name, the party gets a legal entity and no individual.
            Assert.Null(firm.INDIVIDUAL);
            Assert.Equal("Lee Law", firm.LEGAL_ENTITY.LEGAL_ENTITY_DETAIL.FullName);
            var read = firm.LEGAL_ENTITY.CONTACTS.CONTACT[0].CONTACT_POINTS.CONTACT_POINT.Select(p => new ContactPointhelper(p)).ToList();
            // Each helper fills only the value of its own kind and leaves the other two as empty
            // strings, not null.
            Assert.Equal(new[] { "555-1", "", "" }, new[] { read[0].ContactPointTelephoneValue, read[0].ContactPointFaxValue, read[0].ContactPointEmailValue });
            Assert.Equal(new[] { "", "555-2", "" }, new[] { read[1].ContactPointTelephoneValue, read[1].ContactPointFaxValue, read[1].ContactPointEmailValue });
            Assert.Equal("a@b.c", read[2].ContactPointEmailValue);
            // Any other kind letter is refused with ArgumentException.
            Assert.Throws<ArgumentException>(() => DEALRequest.CreateContactPoint("x", "M"));
        }

        /// <summary>
        /// Builds one service element from its type, detail and status; ProductResponseId is always
        /// 9 and the product id defaults to 101. The a: prefix is declared only on the root of
        /// Response, so these pieces parse only inside it.
        /// </summary>
        static string Service(string type, string detail, string status, string id = "101") =>
            "<SERVICE><SERVICE_PRODUCT><SERVICE_PRODUCT_RESPONSE><EXTENSION><OTHER><AGENTNET_PRODUCT_RESPONSE>" +
            "<a:AGENTNET_PRODUCT_DETAIL_RESPONSE>" + detail + "<a:ProductResponseId>9</a:ProductResponseId>" +
            "<a:ProductStatus>" + status + "</a:ProductStatus></a:AGENTNET_PRODUCT_DETAIL_RESPONSE>" +
            "<a:AgentNetServiceType>" + type + "</a:AgentNetServiceType></AGENTNET_PRODUCT_RESPONSE></OTHER></EXTENSION>" +
            "<SERVICE_PRODUCT_DETAIL><ServiceProductDescription>ALTA Loan</ServiceProductDescription>" +
            "<ServiceProductIdentifier>" + id + "</ServiceProductIdentifier></SERVICE_PRODUCT_DETAIL>" +
            "</SERVICE_PRODUCT_RESPONSE></SERVICE_PRODUCT></SERVICE>";

        /// <summary>
        /// A jacket detail with fixed date, jacket id 77, amount 250000.50 and category Loan;
        /// nameValues is put first when given.
        /// </summary>
        static string Jacket(string number, string nameValues = "") =>
            "<a:AGENTNET_JACKET_DETAIL>" + nameValues + "<a:EffectiveDate>2024-03-01T00:00:00</a:EffectiveDate>" +
            "<a:FileServiceJacketId>77</a:FileServiceJacketId><a:PolicyAmount>250000.50</a:PolicyAmount>" +
            "<a:PolicyNumber>" + number + "</a:PolicyNumber><a:PolicyTypeCategory>Loan</a:PolicyTypeCategory></a:AGENTNET_JACKET_DETAIL>";

        /// <summary>
        /// Kept as a constant so the CPL test can strip it out of Response with Replace.
        /// </summary>
        const string CoveredParties = "<a:AGENTNET_CPL_COVERRED_PARTIES><a:AGENTNET_CPL_COVERRED_PARTY><a:AGENTNET_CPL_COVERRED_PARTY>" +
            "<a:CoveredPartyId>5</a:CoveredPartyId><a:CoveredPartyTypeName>Lender</a:CoveredPartyTypeName></a:AGENTNET_CPL_COVERRED_PARTY>" +
            "</a:AGENTNET_CPL_COVERRED_PARTY></a:AGENTNET_CPL_COVERRED_PARTIES>";

        /// <summary>
        /// Four services under the SERVICES/SERVICE wrapper: P-1 typed Jacket and Open with a
        /// policycategory value, P-2 typed JACKET and Closed, a CPL marked OPEN with product id
        /// 202, and P-3 typed Jacket with status open in lower case.
        /// </summary>
        static readonly string Response =
            "<MESSAGE xmlns='http://www.mismo.org/residential/2009/schemas/v32' xmlns:a='http://services.rennomex.com/entity/agentnet/v2.0'>" +
            "<DEAL_SETS><DEAL_SET><DEAL_SET><DEALS><DEAL><DEAL><SERVICES><SERVICE>" +
            Service("Jacket", Jacket("P-1", "<a:AGENTNET_NAME_VALUES><a:AGENTNET_NAME_VALUE><a:AGENTNET_NAME_VALUE><a:Name>policycategory</a:Name>" +
                "<a:Value>Standard</a:Value></a:AGENTNET_NAME_VALUE></a:AGENTNET_NAME_VALUE></a:AGENTNET_NAME_VALUES>"), "Open") +
            Service("JACKET", Jacket("P-2"), "Closed") +
            Service("CPL", "<a:AGENTNET_CPL_DETAIL>" + CoveredParties + "<a:ClosingDate>2024-03-01T00:00:00</a:ClosingDate></a:AGENTNET_CPL_DETAIL>", "OPEN", "202") +
            Service("Jacket", Jacket("P-3"), "open") +
            "</SERVICE></SERVICES></DEAL></DEAL></DEALS></DEAL_SET></DEAL_SET></DEAL_SETS></MESSAGE>";

        [Fact]
        public void AResponseReadsBackIntoTheOpenJacketsNumberedInTurn()
        {
            List<RatesPolicy> jackets = RateAndFee.GetJackets(Read<MESSAGE>(Response));

            // P-2 is not returned, while P-3, whose status is open in lower case, is.
            Assert.Equal(new[] { "P-1", "P-3" }, jackets.Select(j => j.AgentNetPolicyNumber));
            // Numbering counts only the returned jackets, so P-3, the fourth service, is Policy
            // #2.
            Assert.Equal(new[] { "Policy #1", "Policy #2" }, jackets.Select(j => j.PolicySequence));
            Assert.Equal("Standard", jackets[0].PolicyCategory);
            // P-3 carries no name values, so its category stays null.
            Assert.Null(jackets[1].PolicyCategory);
            // Taken from PolicyAmount, 250000.50.
            Assert.Equal(250000.50m, jackets[0].LiabilityAmount);
            // The product id comes from ServiceProductIdentifier, the default 101.
            Assert.Equal("101", jackets[0].AgentNetProductId);
            Assert.Equal("77", jackets[0].AgentNetFileServiceJacketId);
            Assert.Equal("Loan", jackets[0].ProductType);
        }

        [Fact]
        public void KnownPoliciesAreUpdatedInPlaceAndUnknownJacketsLeftOut()
        {
            var known = new RatesPolicy { AgentNetPolicyNumber = "P-3" };
            List<RatesPolicy> jackets = RateAndFee.GetJackets(Read<MESSAGE>(Response), new List<RatesPolicy> { known });

            // Only the known policy comes back, as the same object filled in place; P-1, not in
            // the list, is left out.
            Assert.Same(known, Assert.Single(jackets));
            // Numbered #1 because it is the first policy returned, not by its place in the
            // response.
            Assert.Equal("Policy #1", known.PolicySequence);
            // The status is copied as written, in lower case.
            Assert.Equal("open", known.AgentNetProductStatus);
        }

        [Fact]
        public void AResponseReadsBackIntoTheOpenCplsWithTheirCoveredParties()
        {
            // Only the service typed CPL is read as a CPL.
            CPLDetail cpl = Assert.Single(RateAndFee.GetCPLs(Read<MESSAGE>(Response)));

            // From ServiceProductIdentifier 202, while the service product id below comes from
            // ProductResponseId 9.
            Assert.Equal(202, cpl.AgentNetProductId);
            Assert.Equal(9, cpl.AgentNetServiceProductId);
            // The date is kept as a short date string in the current culture, so the expected
            // value is formatted the same way.
            Assert.Equal(new DateTime(2024, 3, 1).ToShortDateString(), cpl.ClosingDate);
            CPLCoveredParty party = Assert.Single(cpl.cplCoveredParty);
            Assert.Equal("5", party.CoveredPartyId);
            Assert.Equal("Lender", party.CoveredPartyName);

            // The same response with the covered parties removed still gives the CPL.
            CPLDetail noParties = Assert.Single(RateAndFee.GetCPLs(Read<MESSAGE>(Response.Replace(CoveredParties, ""))));
            Assert.Equal(202, noParties.AgentNetProductId);
            // With no covered parties the list is empty, not null.
            Assert.Empty(noParties.cplCoveredParty);
        }
    }
}
