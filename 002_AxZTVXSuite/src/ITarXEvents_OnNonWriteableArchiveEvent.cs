/*
 * Carries OnNonWriteableArchive data. Handlers may change writeToFile, which is then copied back
 * to the caller's ref parameter.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnNonWriteableArchiveEvent
    {
        public string archiveFile;
        public bool writeToFile;

        public ITarXEvents_OnNonWriteableArchiveEvent(string archiveFile, bool writeToFile)
        {
            this.archiveFile = archiveFile;
            this.writeToFile = writeToFile;
        }
    }
}
