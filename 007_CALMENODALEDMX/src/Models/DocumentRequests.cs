/*
 * Two request shapes for document calls, each carrying credentials plus file and client numbers.
 * The list request takes many document IDs; the bytes request takes one ID and a name.
 */
using System;
using System.Collections.Generic;

namespace CALMENO.DAL.EDMX.Models
{
    public class GetDocumentListRequest
    {
        public string EmailID;
        public string Password;
        public string FileNo;
        public string ClientNo;
        public List<Int64> documentID;
    }

    
    public class GetDocumentBytesRequest
    {
        public string EmailID;
        public string Password;
        public string FileNo;
        public string ClientNo;
        public Int64 documentID;
        public String documentName;
    }

    
}
