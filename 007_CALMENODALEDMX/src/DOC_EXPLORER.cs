/*
 * Data holder whose instances can reference others of the same type through DOC_EXPLORER1 and
 * DOC_EXPLORER2.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    using System.Collections.Generic;
    
    public partial class DOC_EXPLORER
    {
        public DOC_EXPLORER()
        {
            // Starts the collection empty so a new instance can be added to or enumerated without
            // a null check.
            this.DOC_EXPLORER1 = new HashSet<DOC_EXPLORER>();
        }
    
        public long CATEG_ID { get; set; }
        public Nullable<long> PARENT_ID { get; set; }
        public string FOLDER_NAME { get; set; }
        public int CLIENT_ID { get; set; }
    
        public virtual ICollection<DOC_EXPLORER> DOC_EXPLORER1 { get; set; }
        public virtual DOC_EXPLORER DOC_EXPLORER2 { get; set; }
    }
}
