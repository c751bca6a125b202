/*
 * Delegate for the elapsed-time event, receiving the time as a float.
 */
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
	[ComVisible(false)]
	public delegate void IGZipXEvents_OnElapsedTimeEventHandler([In] float ElapsedTime);
}
