/*
 * Delegate for progress events carrying separate per-file and per-archive short values.
 */
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
	[ComVisible(false)]
	public delegate void IGZipXEvents_OnProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);
}
