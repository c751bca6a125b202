/*
 * Pairs a file name with a new file name; both public fields remain writable after construction.
 */
using StdVCL;
using Microsoft.Win32;
using System.Windows.Forms;
namespace AxZTVXSuite
{
		public class IUnArjXEvents_OnRenameFileEvent
	{
		public string fileName;
		public string newFileName;
		
		public IUnArjXEvents_OnRenameFileEvent(string fileName, string newFileName)
		{
			this.fileName = fileName;
			this.newFileName = newFileName;
		}
	}
	
}
