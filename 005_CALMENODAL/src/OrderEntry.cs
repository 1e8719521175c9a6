/*
 * Builds the lookup lists an order entry screen needs for one client within a single context,
 * copying only each row's key or name into new entity objects gathered in one OrderEntryLoad.
 */
using CALMENO.DAL.EDMX;
using System;
using System.Collections.Generic;
using System.Data.Entity;
using System.Linq;

namespace CALMENO.DAL
{
    public class OrderEntry
    {
        /// <summary>
        /// Each list is filled by one query and is empty, not null, when the client has no rows;
        /// the returned objects are never added to the context that is disposed here.
        /// </summary>
        public OrderEntryLoad GetScreenLoadValues ( int ClientID)

        {
            OrderEntryLoad load = new OrderEntryLoad();
            try
            {
                using (TelteNexEntities e = new TelteNexEntities())
                {

                    // Operators are sorted by name, then copied into a dictionary of ID to name;
                    // ToDictionary throws if two rows share an OperatorsID.
                    var operatorDictionary = e.OPERATORS.AsNoTracking().Where(i => i.ClientID == ClientID).OrderBy(i=>i.OPERNAME).ToDictionary(i=>i.OperatorsID,i=>i.OPERNAME);
                    load.operators = new List<OPERATOR>();
                    foreach (int key in operatorDictionary.Keys)
                    {
                        // Only OperatorsID and OPERNAME are set; every other OPERATOR property
                        // keeps its default value.
                        OPERATOR op = new OPERATOR();
                        op.OperatorsID = key;
                        op.OPERNAME = operatorDictionary[key];
                        load.operators.Add(op);
                    }
                    // The same dictionary variable is reused for salespeople, since both map an
                    // int ID to a name; no ordering is applied here.
                    operatorDictionary = e.SALESPERSNs.AsNoTracking().Where(i => i.ClientID == ClientID).ToDictionary(i=>i.SalesPersnID,i=>i.SALESNAME);
                    load.SalesPerson = new List<SALESPERSN>();
                    foreach (int key in operatorDictionary.Keys)
                    {
                        SALESPERSN sp = new SALESPERSN();
                        sp.SalesPersnID = key;
                        sp.SALESNAME = operatorDictionary[key];
                        load.SalesPerson.Add(sp);
                    }

                    
                    // Underwriter codes are read for all clients, unlike the other lists, and are
                    // keyed by MUWCODE, so a repeated code makes ToDictionary throw.
                    Dictionary<string, string> uwCodeDictionary = e.UWCODES.AsNoTracking().ToDictionary(i=>i.MUWCODE, i=>i.UWNAME);
                    load.uwCodes = new List<UWCODE>();
                    foreach (string key in uwCodeDictionary.Keys)
                    {
                        UWCODE uw = new UWCODE();
                        uw.MUWCODE = key;
                        uw.UWNAME = uwCodeDictionary[key];
                        load.uwCodes.Add(uw);
                    }
                    List<string> orderTypes = new List<string>();
                    // Order types, and the order classes, customer classes and search types below,
                    // carry only a text value, so each is read as a plain string list and wrapped
                    // with no dictionary step; duplicates are kept.
                    orderTypes = e.ORDERTYPEs.AsNoTracking().Where(i => i.ClientID == ClientID).Select(i => i.ORDERTYPE1).ToList();
                    load.orderTypes = new List<ORDERTYPE>();
                    foreach (string key in orderTypes)
                    {
                        ORDERTYPE o = new ORDERTYPE();
                        o.ORDERTYPE1 = key;
                        load.orderTypes.Add(o);
                    }


                    List<string> ordClass = new List<string>();
                    ordClass = e.ORDERCLASSes.AsNoTracking().Where(i => i.ClientID == ClientID).Select(i => i.ORDERCLASS1).ToList();
                    load.orderClass = new List<ORDERCLASS>();
                    foreach (string key in ordClass)
                    {
                        ORDERCLASS o = new ORDERCLASS();
                        o.ORDERCLASS1 = key;
                        load.orderClass.Add(o);
                    }

                    List<string> custClass = new List<string>();
                    custClass = e.CUSTSCLASSes.AsNoTracking().Where(i => i.ClientID == ClientID).Select(i => i.CUSTCLASS).ToList();
                    load.CustClass = new List<CUSTSCLASS>();
                    foreach (string key in custClass)
                    {
                        CUSTSCLASS o = new CUSTSCLASS();
                        o.CUSTCLASS = key;
                        load.CustClass.Add(o);
                    }

                    List<string> searchType = new List<string>();
                    searchType = e.SEARCHTYPES.AsNoTracking().Where(i => i.ClientID == ClientID).Select(i => i.SEARCHTYPE1).ToList();
                    load.SearchTypes = new List<SEARCHTYPE>();
                    foreach (string key in searchType)
                    {
                        SEARCHTYPE o = new SEARCHTYPE();
                        o.SEARCHTYPE1 = key;
                        load.SearchTypes.Add(o);
                    }
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
            // Reached only when every query succeeded; any failure leaves through the catch
            // instead of returning a partly filled load.
            return load;
        }
    }
    /// <summary>
    /// This class is for screen load in Order Entry
    /// </summary>
    public class OrderEntryLoad
    {
        /// <summary>
        /// Public fields, not properties, holding one list per lookup; GetScreenLoadValues assigns
        /// a new list to each.
        /// </summary>
        public List<OPERATOR> operators;
        public  List<SALESPERSN> SalesPerson;
        public  List<UWCODE> uwCodes;
        public  List<ORDERTYPE> orderTypes;
        public  List<ORDERCLASS> orderClass;
        public  List<CUSTSCLASS> CustClass;
        public  List<SEARCHTYPE> SearchTypes;
    }
}
