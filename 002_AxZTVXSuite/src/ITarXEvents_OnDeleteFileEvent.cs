/*
 * Holds the arguments of an OnDeleteFile callback for handlers; nothing in it is returned to the
 * caller.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnDeleteFileEvent
    {
        public string fileName;
        public int count;
        public int maxCount;

        public ITarXEvents_OnDeleteFileEvent(string fileName, int count, int maxCount)
        {
            this.fileName = fileName;
            this.count = count;
            this.maxCount = maxCount;
        }
    }
}
