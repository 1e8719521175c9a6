// Stand-in for SKCLNET, the licence-file check (LFile opens the product's COMPANY.LF and reads the
// serial and the registered company from it). This stand-in never opens a licence file: LFHandle
// stays 0 whatever name, password, type, flags or algorithm are set, the serial and company read
// empty, and nothing is ever granted, so the program's own handling of an unlicensed copy runs.
namespace SKCLNET
{
    public enum SKLFOPENFLAGS
    {
        SK_LFOPENFLAGS_NONE = 0,
        SKLFOPEN_OPENNORMAL = 0,
        OF_READ = 1,
        OF_READ_WITH_SHARE = 2
    }

    public enum SKLFTYPES
    {
        SK_LFTYPES_MAIN = 0,
        LFTYPE_DISK = 1,
        SKLF_DAT = 2,
        TYPE_MULTIUSER = 3,
        SKLF_CLCM = 4
    }

    public class LFile
    {
        public SKLFOPENFLAGS LFOpenFlags { get; set; }
        public SKLFTYPES LFType { get; set; }
        public string LFPassword { get; set; } = "";
        public int CPAlgorithm { get; set; }
        public int CPTolerance { get; set; }
        public string LFName { get; set; } = "";

        public int LFHandle => 0;
        public string SerialText => "";
        public string RegCompany => "";
        public string RegAddress1 => "";
        public string RegAddress2 => "";
        public string RegAddress3 => "";

        public void LFClose() { }
    }
}
