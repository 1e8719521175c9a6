/*
 * Public-field shapes for a message send and its outcome: the request carries text, phone numbers,
 * optional base64 file data and identifiers, and the response pairs a success flag with error
 * text.
 */
using System.Collections.Generic;

namespace CALMENO.DAL.EDMX.Models
{
    class APIModels
    {
    }
    public class SendMessageRequest
    {
        public string Message;
        public string UserID;
        public List<string> SendToPhoneNumbers;
        public string ImageBase64;
        public string fileExtn;
        public string ClientNumber;
        public long DocumentID;
        public bool SaveasTemplate;
        public string fileNo;
    }
    public class Response
    {
        public bool success;
        public string errormessage;
    }
}
