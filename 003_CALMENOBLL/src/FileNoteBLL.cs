/*
 * Adds and reads FileNotes for a file number through a per-call DBF data-access object. Unlike the
 * other classes here, it copies HelperBLL.SaveToDBF once at construction, so changing the flag
 * later does not affect an existing instance.
 */
using System.Collections.Generic;
using CALMENO.DAL;
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using CALMENO.DAL.EDMX.Models;

namespace CALMENO.BLL
{
    public class FileNoteBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;
        bool _SaveToDBF;
        private string _dataPath = string.Empty;

        public FileNoteBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
            _SaveToDBF = HelperBLL.SaveToDBF;
        }

        public bool AddRecord(FileNotes note, string fileNo)
        {
            // With the flag off the note is not stored and false is returned.
            return _SaveToDBF == true ? new DAL.DBF.FileNotesDAL(_dataPath, _dbEngine).AddRecord(note, fileNo) : false;
        }

        public List<FileNotes> GetRecord(string fileNo, string NoteType)
        {
            return _SaveToDBF == true ? new DAL.DBF.FileNotesDAL(_dataPath, _dbEngine).GetRecord(fileNo, NoteType) : null;
        }
        /// <summary>
        /// Adds a Key to narrow the lookup, passed to the DAL unchanged.
        /// </summary>
        public List<FileNotes> GetRecord(string fileNo, string NoteType, string Key)
        {
            return _SaveToDBF == true ? new DAL.DBF.FileNotesDAL(_dataPath, _dbEngine).GetRecord(fileNo, NoteType, Key) : null;
        }
    }
}
