/*
 * Carries OnRenameFile data. newFileName starts as the caller's value, and whatever is left in it
 * is returned.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnRenameFileEvent
    {
        public string fileName;
        public string newFileName;

        public ITarXEvents_OnRenameFileEvent(string fileName, string newFileName)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
        }
    }
}
