/*
 * Bundles the four OnError callback arguments, including the integer eCode, for handlers. The
 * multicaster copies none of these fields back to the caller.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public ITarXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }
}
