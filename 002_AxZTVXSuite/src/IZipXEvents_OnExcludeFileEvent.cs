/*
 * Holds the file name passed with an OnExcludeFile callback for handlers.
 */
namespace AxZTVXSuite
{
    public class IZipXEvents_OnExcludeFileEvent
    {
        public string fileName;

        public IZipXEvents_OnExcludeFileEvent(string fileName)
        {
            this.fileName = fileName;
        }
    }
}
