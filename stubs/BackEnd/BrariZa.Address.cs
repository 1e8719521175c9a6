// Part of the plain stand-in for the product's back end: the postal address check (ccData.ValidateAddress).
//   users/validateAddressFromUSPS   the postal service can't be had: the address sent comes back in the
//       service's shape (AddressValidateResponse/Address with Address1 the unit line, Address2 the street,
//       City, State, Zip5, Zip4), standardized from what was sent alone: capitals, single spaces, no
//       punctuation, the usual street suffix, direction and unit abbreviations; an Error with a Description
//       when there is no street, or neither a 5-digit ZIP nor a city and state
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        private static readonly Dictionary<string, string> PostalWords = new Dictionary<string, string>
        {
            ["STREET"] = "ST", ["AVENUE"] = "AVE", ["ROAD"] = "RD", ["DRIVE"] = "DR", ["BOULEVARD"] = "BLVD", ["LANE"] = "LN",
            ["COURT"] = "CT", ["CIRCLE"] = "CIR", ["PLACE"] = "PL", ["TERRACE"] = "TER", ["HIGHWAY"] = "HWY", ["PARKWAY"] = "PKWY",
            ["NORTH"] = "N", ["SOUTH"] = "S", ["EAST"] = "E", ["WEST"] = "W", ["APARTMENT"] = "APT", ["SUITE"] = "STE",
        };

        private static string PostalLine(string text, bool abbreviate)
        {
            var words = Regex.Replace(text.ToUpperInvariant(), @"[.,]", " ").Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
            return string.Join(" ", words.Select(w => abbreviate && PostalWords.ContainsKey(w) ? PostalWords[w] : w));
        }

        private static readonly Dictionary<string, Func<Args, JToken>> AddressRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["users/validateaddressfromusps"] = a =>
            {
                var address = new JObject
                {
                    ["Address1"] = PostalLine(a.S("Address1"), true), ["Address2"] = PostalLine(a.S("Address2"), true),
                    ["City"] = PostalLine(a.S("City"), false), ["State"] = PostalLine(a.S("State"), false), ["Zip5"] = a.S("Zip5"), ["Zip4"] = a.S("Zip4")
                };
                var zip = Regex.IsMatch(a.S("Zip5"), @"^\d{5}$");
                if (address.Str("Address2") == "" || !zip && (address.Str("City") == "" || address.Str("State") == ""))
                    address = new JObject { ["Error"] = new JObject { ["Number"] = "-2147219401", ["Description"] = "Address Not Found." } };
                return new JObject { ["AddressValidateResponse"] = new JObject { ["Address"] = address } };
            },
        };
    }
}
