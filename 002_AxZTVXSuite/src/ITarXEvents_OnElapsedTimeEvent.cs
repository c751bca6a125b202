/*
 * Carries the float elapsed time from an OnElapsedTime callback to handlers.
 */
namespace AxZTVXSuite
{
    public class ITarXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public ITarXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }
}
