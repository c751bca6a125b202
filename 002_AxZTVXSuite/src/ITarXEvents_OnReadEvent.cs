/*
 * Carries the integer offset and filenum from an OnRead callback to handlers.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnReadEvent
    {
        public int offset;
        public int filenum;

        public ITarXEvents_OnReadEvent(int offset, int filenum)
        {
            this.offset = offset;
            this.filenum = filenum;
        }
    }
}
