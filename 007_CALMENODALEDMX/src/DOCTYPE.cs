/*
 * Plain data holder with get/set properties and no logic; ID, TYPE and COPIES are non-nullable
 * ints that read 0 until set, while the four flags can also be null.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class DOCTYPE
    {
        public int ID { get; set; }
        public string DOCNAME { get; set; }
        public string DOCPATH { get; set; }
        public string DOCSUFFIX { get; set; }
        public string DOCCLASS { get; set; }
        public int TYPE { get; set; }
        public int COPIES { get; set; }
        public Nullable<bool> BUYERDOC { get; set; }
        public Nullable<bool> SELLERDOC { get; set; }
        public Nullable<bool> NOTARYDOC { get; set; }
        public Nullable<bool> AUTOPUB { get; set; }
        public string PUBTYPE { get; set; }
    }
}
