/*
 * Holds the two short progress values from an OnProgress callback for handlers. OnTmpFileProgress
 * uses a separate class of the same shape.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public ITarXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }
}
