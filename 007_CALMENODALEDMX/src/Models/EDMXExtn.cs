/*
 * Declares an empty class, internal because it has no access modifier.
 */
namespace CALMENO.DAL.EDMX.Models
{
    class EDMXExtn
    {

    }
}
