/*
 * Carries a single float elapsed-time value, set once by the constructor.
 */
namespace AxZTVXSuite
{
	public class IUnGZipXEvents_OnElapsedTimeEvent
	{
		public float elapsedTime;

		public IUnGZipXEvents_OnElapsedTimeEvent(float elapsedTime)
		{
			this.elapsedTime = elapsedTime;
		}
	}
}
