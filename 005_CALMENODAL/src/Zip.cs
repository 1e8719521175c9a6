/*
 * Keeps the ZIPCODES table as a State, County, City and Zip hierarchy, where each row holds one
 * combination and a deeper level may still be blank. Each method opens and disposes its own
 * TelteNexEntities context, so calls share no state and each write commits through its own
 * SaveChanges. Each add method first rejects an exact duplicate with a message. It then fills a
 * row whose next level is still blank, and only inserts a new row if none is found. An empty
 * string means success. The getters read with AsNoTracking and return distinct values of one
 * column, or whole rows.
 */
using CALMENO.DAL.EDMX;
using System;
using System.Collections.Generic;
using System.Linq;

namespace CALMENO.DAL
{
    public class Zip
    {
        public static void test()
        {
        }
        /// <summary>
        /// Returns an empty string on success, or a duplicate message. The duplicate check compares
        /// trimmed arguments, while the reuse and insert steps below use the raw arguments.
        /// </summary>
        public static string AddCity(string State, string County, string City)
        {
            string strValidation = string.Empty;
            using (TelteNexEntities context = new TelteNexEntities())
            {
                //Validation
                if (context.ZIPCODES.AsNoTracking().Where(i => i.CITY == City.Trim() && i.STATE == State.Trim() && i.COUNTY == County.Trim()).ToList().Count() > 0)
                {
                    strValidation = string.Format("There is already a City {0} in State {1}'", City, State);
                    return strValidation;
                }
                // Reuses a county row that has no city yet. For example,
                // AddCounty("Texas","Travis") inserts a row with CITY unset. A later
                // AddCity("Texas","Travis","Austin") finds that row and sets its CITY, so no
                // second row is added.
                var data = context.ZIPCODES.Where(i => i.STATE == State && i.COUNTY == County && (i.CITY == null || i.CITY == "")).FirstOrDefault();
                if (data != null && data.ZipCodesID > 0)
                {
                    data.CITY = City;
                    context.SaveChanges();
                    return strValidation;
                }
                // No blank-city row exists, so a new row is inserted with STATEABBR taken from
                // Helper.GetStateCode. ZIP is left unset here, to be filled later by AddZip.
                ZIPCODE obj = new ZIPCODE();
                obj.STATE = State;
                obj.STATEABBR = Helper.GetStateCode(State);
                obj.CITY = City;
                obj.COUNTY = County;
                context.ZIPCODES.Add(obj);
                context.SaveChanges();
            }

            return strValidation;
        }
        /// <summary>
        /// Follows the same check, reuse, insert order as AddCity, but one level up.
        /// </summary>
        public static string AddCounty(string State, string County)
        {
            string strValidation = string.Empty;
            using (TelteNexEntities context = new TelteNexEntities())
            {
                //Validation
                if (context.ZIPCODES.AsNoTracking().Where(i => i.STATE == State.Trim() && i.COUNTY == County.Trim()).ToList().Count() > 0)
                {
                    strValidation = string.Format("There is already a County {0} in State {1}'", County, State);
                    return strValidation;
                }
                // Only rows whose COUNTY is an empty string are reused here. A row with a null
                // COUNTY does not match.
                var data = context.ZIPCODES.Where(i => i.STATE == State && i.COUNTY == "").FirstOrDefault();
                if (data != null && data.ZipCodesID > 0)
                {
                    data.COUNTY = County;
                    context.SaveChanges();
                    return strValidation;
                }
                ZIPCODE obj = new ZIPCODE();
                obj.STATE = State;
                obj.STATEABBR = Helper.GetStateCode(State);
                obj.COUNTY = County;
                context.ZIPCODES.Add(obj);
                context.SaveChanges();
            }

            return strValidation;
        }
        /// <summary>
        /// Removes every row for that state, county and city, which includes all of the city's
        /// zips. Returns true even when no row matched.
        /// </summary>
        public static bool DeleteCity(string State, string County, string City)
        {
            using (var db = new TelteNexEntities())
            {
                var rows = db.ZIPCODES.Where(i => i.CITY == City.Trim() && i.STATE == State.Trim() && i.COUNTY == County.Trim()).ToList();
                db.ZIPCODES.RemoveRange(rows);
                db.SaveChanges();
            }
            return true;
        }
        /// <summary>
        /// Removes all rows of the county, so all of its cities and zips go with it.
        /// </summary>
        public static bool DeleteCounty(string State, string County)
        {
            using (var db = new TelteNexEntities())
            {
                var rows = db.ZIPCODES.Where(i =>  i.STATE == State.Trim() && i.COUNTY == County.Trim()).ToList();
                db.ZIPCODES.RemoveRange(rows);
                db.SaveChanges();
            }
            return true;
        }
        /// <summary>
        /// Matches on ZIP alone, so rows with that zip are removed in every state and county.
        /// </summary>
        public static bool DeleteZip(string ZipCode)
        {
            using (var db = new TelteNexEntities())
            {
                var rows = db.ZIPCODES.Where(i => i.ZIP == ZipCode.Trim()).ToList();
                db.ZIPCODES.RemoveRange(rows);
                db.SaveChanges();
            }
            return true;
        }
        /// <summary>
        /// Unlike AddCity and AddCounty, the duplicate check here compares all four arguments
        /// untrimmed.
        /// </summary>
        public static string AddZip(string state, string county, string City, string Zip)
        {
            string strValidation = string.Empty;
            using (TelteNexEntities context = new TelteNexEntities())
            {
                //Validation
                if (context.ZIPCODES.AsNoTracking().Where(i => i.STATE == state &&  i.COUNTY == county && i.CITY == City && i.ZIP == Zip).ToList().Count() > 0)
                {
                    strValidation = string.Format("There is already ZipCode {0} in County {1}'", Zip, county);
                    return strValidation;
                }
                // Fills a city row that has no zip yet, such as one created by AddCity, before
                // falling back to an insert.
                var data = context.ZIPCODES.Where(i => i.STATE == state && i.COUNTY == county && i.CITY == City &&  (i.ZIP == null || i.ZIP == "")).FirstOrDefault();
                if (data != null && data.ZipCodesID > 0)
                {
                    data.ZIP = Zip;
                    context.SaveChanges();
                    return strValidation;
                }
                ZIPCODE obj = new ZIPCODE();
                obj.STATE = state;
                obj.STATEABBR = Helper.GetStateCode(state);
                obj.COUNTY = county;
                obj.ZIP = Zip;
                obj.CITY = City;
                context.ZIPCODES.Add(obj);
                context.SaveChanges();
            }

            return strValidation;
        }
        /// <summary>
        /// Returns false when no row has the trimmed zip. If several rows share it, only the first
        /// one found is moved to the new state, county and city.
        /// </summary>
        public static bool UpdateZipCode(string state, string county, string City, string Zip)
        {
            using (TelteNexEntities context = new TelteNexEntities())
            {
                ZIPCODE zip = context.ZIPCODES.Where(i => i.ZIP == Zip.Trim()).FirstOrDefault();
                if (zip == null)
                {
                    return false;
                }
                zip.STATE = state;
                zip.COUNTY = county;
                zip.CITY = City;
                // Stores the zip as passed in, untrimmed, even though the lookup trimmed it.
                zip.ZIP = Zip;

                context.SaveChanges();
            }
            return true;
        }
        /// <summary>
        /// A city row added without a zip has an unset ZIP, and that value also appears in the
        /// returned list.
        /// </summary>
        public static List<string> GetZipCodes(string State, string County, string City)
        {
            List<string> lst = new List<string>();
            using (TelteNexEntities context = new TelteNexEntities())
            {
                lst = context.ZIPCODES.AsNoTracking().Where(i => i.STATE == State && i.COUNTY == County && i.CITY == City).Select(i => i.ZIP).Distinct().ToList();
            }
            return lst;
        }
        /// <summary>
        /// A county row added without a city likewise contributes its unset CITY value to the list.
        /// </summary>
        public static List<string> GetCities(string State, string County)
        {
            List<string> lst = new List<string>();
            using (TelteNexEntities context = new TelteNexEntities())
            {
                lst = context.ZIPCODES.AsNoTracking().Where(i => i.STATE == State && i.COUNTY == County).Select(i => i.CITY).Distinct().ToList();
            }
            return lst;
        }
        /// <summary>
        /// Distinct collapses the many rows per county into one entry per county name.
        /// </summary>
        public static List<string> GetCounties(string State)
        {
            List<string> lst = new List<string>();
            using (TelteNexEntities context = new TelteNexEntities())
            {
                lst = context.ZIPCODES.AsNoTracking().Where(i => i.STATE == State).Select(i => i.COUNTY).Distinct().ToList();
            }
            return lst;
        }
        /// <summary>
        /// Returns full rows, one for each state, county and city that carries this exact zip. The
        /// argument is not trimmed here.
        /// </summary>
        public static List<ZIPCODE> GetZipInfoByZipCode(string ZipCode)
        {
            List<ZIPCODE> lst = new List<ZIPCODE>();
            using (TelteNexEntities context = new TelteNexEntities())
            {
                lst = context.ZIPCODES.AsNoTracking().Where(i => i.ZIP == ZipCode).ToList();
            }
            return lst;
        }
        /// <summary>
        /// Returns every row of the state, including placeholder rows whose county, city or zip is
        /// still blank.
        /// </summary>
        public static List<ZIPCODE> GetZipInfoByState(string State)
        {
            List<ZIPCODE> lst = new List<ZIPCODE>();
            using (CALMENO.DAL.EDMX.TelteNexEntities context = new CALMENO.DAL.EDMX.TelteNexEntities())
            {
                lst = context.ZIPCODES.AsNoTracking().Where(i => i.STATE == State).ToList();
            }
            return lst;
        }
    }
}
