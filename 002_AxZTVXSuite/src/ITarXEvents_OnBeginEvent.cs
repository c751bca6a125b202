/*
 * Carries OnBegin data; extract is the one field read back into the caller's ref parameter.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public ITarXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }
}
