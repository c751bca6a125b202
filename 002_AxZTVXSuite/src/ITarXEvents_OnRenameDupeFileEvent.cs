/*
 * Carries OnRenameDupeFile data. Handlers may change both newFileName and rename, and both are
 * copied back to the caller.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnRenameDupeFileEvent
    {
        public string fileName;
        public string newFileName;
        public bool rename;

        public ITarXEvents_OnRenameDupeFileEvent(string fileName, string newFileName, bool rename)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.rename = rename;
        }
    }
}
