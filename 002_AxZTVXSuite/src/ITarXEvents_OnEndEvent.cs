/*
 * Carries an OnEnd callback's file name and cRC_PASS flag to handlers; nothing is copied back.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnEndEvent
    {
        public string fileName;
        public bool cRC_PASS;

        public ITarXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }
}
