/*
 * Delegate for read events, receiving an int offset and file number.
 */
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
	[ComVisible(false)]
	public delegate void IGZipXEvents_OnReadEventHandler([In] int Offset, [In] int Filenum);
}
