/*
 * Extends the ENDORSEMNT entity with prefix, code, state and area strings plus document details;
 * the context declares a set only for the base type.
 */
namespace CALMENO.DAL.EDMX.Models
{
    public  class Endorsement : ENDORSEMNT
    {
        public string PREFIX { get; set; }
        /// <summary>
        /// UWCODE, STATE and AREA are public fields while PREFIX is a property, so reflection over
        /// properties, including property-based data binding, sees PREFIX but not these three.
        /// </summary>
        public string UWCODE;
        public string STATE;
        public string AREA;
        private string _endorseDocExists;
        public string endorseDocExists
        {
            get
            {
                return _endorseDocExists;
            }
            set
            {
                _endorseDocExists = value;
            }
        }

        private bool _endorseUWOwnerPolicy;
        public bool endorseUWOwnerPolicy
        {
            get
            {
                return _endorseUWOwnerPolicy;
            }
            set
            {
                _endorseUWOwnerPolicy = value;
            }
        }

        private string _endorseDocFullName;
        public string endorseDocFullName
        {
            get
            {
                return _endorseDocFullName;
            }
            set
            {
                _endorseDocFullName = value;
            }
        }
    }
}
