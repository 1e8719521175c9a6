/*
 * Lists the follow-up actions a response can request; COM sees these as ints from 0 (None) to 4
 * (PremiumCalculator).
 */
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [ComVisible(true)]
    public enum EventsToLaunch : int
    {
        None,
        EditNotes,
        Borrower,
        FileNotes,
        PremiumCalculator
    };
}
