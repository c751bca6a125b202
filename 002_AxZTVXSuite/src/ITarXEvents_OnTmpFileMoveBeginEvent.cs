/*
 * Carries OnTmpFileMoveBegin data. A handler can set cancel, which is copied back to the caller's
 * ref parameter after the raise.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnTmpFileMoveBeginEvent
    {
        public string archive;
        public string tempFileName;
        public bool cancel;

        public ITarXEvents_OnTmpFileMoveBeginEvent(string archive, string tempFileName, bool cancel)
        {
            this.archive = archive;
            this.tempFileName = tempFileName;
            this.cancel = cancel;
        }
    }
}
