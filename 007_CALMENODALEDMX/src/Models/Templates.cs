/*
 * Four public string fields, all null until assigned.
 */
namespace CALMENO.DAL.EDMX.Models
{
    public class Templates
    {
        public string ID;
        public string NAME;
        public string TYPE;
        public string TEXT;
    }
}
