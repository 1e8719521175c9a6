/*
 * Declares an internal class with no fields and an empty constructor.
 */
namespace CALMENO.COM.Model
{
    internal class InteropDataTypes
    {
        public InteropDataTypes()
        {
        }
    }
}
