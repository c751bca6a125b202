/*
 * Carries the single file name from an OnExcludeFile callback to handlers.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnExcludeFileEvent
    {
        public string fileName;

        public ITarXEvents_OnExcludeFileEvent(string fileName)
        {
            this.fileName = fileName;
        }
    }
}
