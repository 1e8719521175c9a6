/*
 * Declares an empty internal class with no members.
 */
namespace CALMENO.DAL.EDMX.Models
{
    class ServiceModels
    {
    }
}
