/*
 * Holds two short progress values, per file and per archive, stored as given with no range check.
 */
using StdVCL;
using Microsoft.Win32;
using System.Windows.Forms;
namespace AxZTVXSuite
{
		public class IUnArjXEvents_OnProgressEvent
	{
		public short progressByFile;
		public short progressByArchive;
		
		public IUnArjXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
		{
			this.progressByFile = progressByFile;
			this.progressByArchive = progressByArchive;
		}
	}
}
