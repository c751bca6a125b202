/*
 * Carries the directory string from an OnRecurseDir callback to handlers.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnRecurseDirEvent
    {
        public string directory;

        public ITarXEvents_OnRecurseDirEvent(string directory)
        {
            this.directory = directory;
        }
    }
}
