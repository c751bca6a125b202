// Stands in for NETLock.Master, the licence library that frmMain.Trialware asks for the
// registration status. No licence can be had here: the status is never "Registered".
namespace NETLock
{
    public class Master
    {
        public string SoftwareName { get; set; }
        public string SoftwareVersion { get; set; }
        public string SoftwareCode { get; set; }
        public string strRegStatus { get; private set; }

        public void GetRegistrationStatus()
        {
            strRegStatus = "Unregistered";
        }
    }
}
