/*
 * Bundles a file name, password and retry flag into one object whose public fields stay writable
 * after construction.
 */
using StdVCL;
using Microsoft.Win32;
using System.Windows.Forms;
namespace AxZTVXSuite
{
		public class IUnArjXEvents_OnGetPasswordEvent
	{
		public string fileName;
		public string password;
		public bool tryAgain;
		public IUnArjXEvents_OnGetPasswordEvent(string fileName, string password, bool tryAgain)
		{
			this.fileName = fileName;
			this.password = password;
			this.tryAgain = tryAgain;
		}
	}
}
