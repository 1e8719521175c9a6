/*
 * Public-field holder for an exception message together with client, file, user and email strings.
 */
namespace CALMENO.DAL.EDMX.Models
{
    public class ExceptionRequest
    {
        public string ClientNo;
        public string FileNo;
        public string BrariZaUser;
        public string Email;
        public string exMessage;
    }
}
