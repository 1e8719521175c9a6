/*
 * Adds date, user and flag properties to the FILENOTE entity.
 */
using System;

namespace CALMENO.DAL.EDMX.Models
{
    public class FileNotes : FILENOTE
    {
        public DateTime Date { get; set; }
        public string User { get; set; }
        public string Flag { get; set; }
    }
}
