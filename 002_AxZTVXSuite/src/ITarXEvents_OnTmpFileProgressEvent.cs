/*
 * Holds the two short progress values of an OnTmpFileProgress callback. It has the same shape as
 * the OnProgress data but is a distinct type.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnTmpFileProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public ITarXEvents_OnTmpFileProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }
}
