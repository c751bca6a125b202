/*
 * Delegate type for a handler of the parameterless activation event.
 */
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
	[ComVisible(false)]
	public delegate void IGZipXEvents_OnActivateEventHandler();
}
