/*
 * Wraps card lookups, updates, deletes and the notes check over CardsDAL, building a new DAL
 * object on each call from the stored data path and engine. Each instance method first reads
 * HelperBLL.SaveToDBF. When it is false, single and list lookups return null and the boolean
 * methods return false, so a caller cannot tell disabled saving from a missing card or a failed
 * write. The static Initalize builds a blank Card without touching any data store.
 */
using CALMENO.DAL.EDMX.Models;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class CardsBLL
    {
        private DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public CardsBLL(string dataPath, DAL.DBF.DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<Card> GetRecord()
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.CardsDAL(_dataPath, _dbEngine).GetRecord();
            }

            return null;
        }

        /// <summary>
        /// The group ID is passed unchanged to the DAL lookup.
        /// </summary>
        public List<Card> GetRecord(int cardGrpID)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.CardsDAL(_dataPath, _dbEngine).GetRecord(cardGrpID);
            }

            return null;
        }
        public Card GetRecord(string CardCode)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.CardsDAL(_dataPath, _dbEngine).GetRecord(CardCode);
            }

            return null;
        }

        /// <summary>
        /// Looks the card up by access code rather than by card code, and with DBF saving off it
        /// returns null like the card-code overload.
        /// </summary>
        public Card GetRecordByAccessCode(string AccessCode)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.CardsDAL(_dataPath, _dbEngine).GetRecordByAccessCode(AccessCode);
            }

            return null;
        }

        public bool UpdateRecord(Card entItem)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.CardsDAL(_dataPath, _dbEngine).UpdateRecord(entItem);
            }

            return false;
        }

        public bool DeleteRecord(string cardCode, int cardId)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.CardsDAL(_dataPath, _dbEngine).DeleteRecord(cardCode);
            }

            return false;
        }

        /// <summary>
        /// A false result means either that the DAL reported no notes or that DBF saving is off.
        /// </summary>
        public bool CardCodeHasNotes (string sCardCode)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.CardsDAL(_dataPath, _dbEngine).CardCodeHasNotes(sCardCode);
            }

            return false;
        }

        /// <summary>
        /// Static, so it needs no data path or engine. It reads no settings, and every call returns
        /// a new Card.
        /// </summary>
        public static Card Initalize()
        {
            Card card = new Card();

            // Text properties start as empty strings rather than null, so each text property set
            // here is non-null on a new card.
            card.MCARDCODE = string.Empty;
            card.ACCODE = string.Empty;
            card.AGENTMEMO = string.Empty;
            card.AGNTMISC = false;
            card.AGNTNUMBER = string.Empty;
            card.AGNTREMIT = false;
            // Decimal fields start at 0.00m, boolean flags at false, and plain integer fields such
            // as CARDSALES at 0.
            card.AGNTSEARCH = 0.00m;
            card.AGNTSIGNER = string.Empty;
            card.AGNTUWRATE = 0.00m;
            card.AUTONOTICE = false;
            card.CARDCITY = string.Empty;
            card.CARDCONTCT = string.Empty;
            card.CARDCOUNTY = string.Empty;
            card.CARDCREDIT = 0.00m;
            card.CARDEMAIL = string.Empty;
            card.CARDFAX = string.Empty;
            // CARDGROUP and CARDKEYMGR are the only fields set to -1, and all other numeric fields
            // set here start at zero.
            card.CARDGROUP = -1;
            card.CARDINACT = false;
            card.CARDKEYMGR = -1;
            card.CARDNAME = string.Empty;
            card.CARDNOTES = string.Empty;
            card.CARDPHEXT1 = string.Empty;
            card.CARDPHEXT2 = string.Empty;
            card.CARDPHONE1 = string.Empty;
            card.CARDPHONE2 = string.Empty;
            card.CARDRPTPKG = string.Empty;
            card.CARDSALES = 0;
            card.CARDSTATE = string.Empty;
            card.CARDSTATEM = string.Empty;
            card.CARDSTATRP = false;
            card.CARDSTRET1 = string.Empty;
            card.CARDSTRET2 = string.Empty;
            card.CARDTAXID = string.Empty;
            card.CARDZIP = string.Empty;
            card.NMLSSTLIC = string.Empty;
            card.NMLSSTLICC = string.Empty;
            card.STLIC = string.Empty;
            card.STLICC = string.Empty;
            card.CPLCITY = string.Empty;
            card.CPLNAME = string.Empty;
            card.CPLSTATE = string.Empty;
            card.CPLSTRET1 = string.Empty;
            card.CPLSTRET2 = string.Empty;
            card.CPLZIP = string.Empty;
            card.CRD2CITY = string.Empty;
            card.CRD2COUNTY = string.Empty;
            card.CRD2STATE = string.Empty;
            card.CRD2STRET1 = string.Empty;
            card.CRD2STRET2 = string.Empty;
            card.CRD2ZIP = string.Empty;
            card.INFEMAILS = string.Empty;
            card.INFGROUPS = false;
            card.INFORMANT = 0;
            card.LENDATTACH = string.Empty;
            card.LENDDAYINS = 0;
            card.LENDLATDAY = 0;
            card.LENDLATPCT = 0.00m;
            card.LENDPAYAT = string.Empty;
            card.LENDSHNAME = string.Empty;
            card.LENDTRUSTE = string.Empty;
            card.LENDVACLS = false;
            card.ORDMAKER = false;
            card.PASSWORD = string.Empty;
            card.REMINDER = false;
            card.STATEOFINC = string.Empty;

            // Properties of Card not assigned above keep the values the Card type gives them on
            // construction.
            return card;
        }
    }
}
