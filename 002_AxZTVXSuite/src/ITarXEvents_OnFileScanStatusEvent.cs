/*
 * Bundles OnFileScanStatus data for handlers. The size travels as a string and the count as an
 * int, and nothing is copied back.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnFileScanStatusEvent
    {
        public string fileName;
        public int filesCount;
        public string filesSize;

        public ITarXEvents_OnFileScanStatusEvent(string fileName, int filesCount, string filesSize)
        {
            this.fileName = fileName;
            this.filesCount = filesCount;
            this.filesSize = filesSize;
        }
    }
}
