/*
 * Turns a state given as a name or code into a two-letter postal code; the class is internal, so
 * only this assembly can call it.
 */
using System;

namespace CALMENO.DAL
{
    internal  class Helper
    {
        #region Public

        /// <summary>
        /// The state must not be null, because its Length is read before anything else.
        /// </summary>
        public static string GetStateCode (string state)

        {
            switch (state.Length)
            {
                // An empty input returns an empty string without reaching the name lookup.
                case 0:
                    return string.Empty;
                // Any two-character input is returned as given, without uppercasing or checking it
                // against the list, so "fl" stays "fl" and "ZZ" stays "ZZ".
                case 2:
                    return state;
                default:
                    {
                        // Longer input is matched case-insensitively by uppercasing it first:
                        // "Florida" becomes "FLORIDA" and returns "FL".
                        switch (state.ToUpper())
                        {
                            // FLA reaches this switch because it has three characters, not two,
                            // and gets the same result as the full name.
                            case "FLORIDA":
                            case "FLA": return "FL";
                            case "GEORGIA": return "GA";
                            case "SOUTH CAROLINA": return "SC";
                            case "NORTH CAROLINA": return "NC";
                            case "VIRGINIA": return "VA";
                            case "MARYLAND": return "MD";
                            // D.C. keeps its periods, so "DC" is caught by the two-character case
                            // instead, while "D.C" without the last period is unmatched.
                            case "D.C.": return "DC";
                            case "ALABAMA": return "AL";
                            case "LOUISIANA": return "LA";
                            case "MISSISSIPPI": return "MS";
                            case "TEXAS": return "TX";
                            case "ALASKA": return "AK";
                            case "ARIZONA": return "AZ";
                            case "ARKANSAS": return "AR";
                            case "CALIFORNIA": return "CA";
                            case "COLORADO": return "CO";
                            case "CONNECTICUT": return "CT";
                            case "DELAWARE": return "DE";
                            case "HAWAII": return "HI";
                            case "IDAHO": return "ID";
                            case "ILLINOIS": return "IL";
                            case "INDIANA": return "IN";
                            case "IOWA": return "IA";
                            case "KANSAS": return "KS";
                            case "KENTUCKY": return "KY";
                            case "MAINE": return "ME";
                            case "WYOMING": return "WY";
                            // MASS is accepted as a short form alongside the full name and also
                            // maps to MA.
                            case "MASSACHUSETTS":
						    case "MASS": return "MA";
                            case "MICHIGAN": return "MI";
                            case "MINNESOTA": return "MN";
                            case "MISSOURI": return "MO";
                            case "MONTANA": return "MT";
                            case "NEBRASKA": return "NE";
                            case "NEVADA": return "NV";
                            case "NEW HAMPSHIRE": return "NH";
                            case "NEW JERSEY": return "NJ";
                            case "NEW MEXICO": return "NM";
                            case "NEW YORK": return "NY";
                            case "NORTH DAKOTA": return "ND";
                            case "OHIO": return "OH";
                            case "OKLAHOMA": return "OK";
                            case "OREGON": return "OR";
                            case "PENNSYLVANIA": return "PA";
                            case "PUERTO RICO": return "PR";
                            case "RHODE ISLAND": return "RI";
                            case "SOUTH DAKOTA": return "SD";
                            case "TENNESSEE": return "TN";
                            case "UTAH": return "UT";
                            case "VERMONT": return "VT";
                            case "WASHINGTON": return "WA";
                            case "WEST VIRGINIA": return "WV";
                            case "WISCONSIN": return "WI";
                            // Any unrecognized name returns an empty string, the same result as
                            // empty input; spaces are not trimmed, so "TEXAS " with a trailing
                            // space lands here.
                            default:
                                return "";
                        }
                    }

  }
        }
        #endregion
    }
}
