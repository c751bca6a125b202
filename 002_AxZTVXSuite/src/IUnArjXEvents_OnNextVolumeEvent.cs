/*
 * Groups a volume name, numeric volume ID and two flags in one object; the constructor copies each
 * argument into its field.
 */
using StdVCL;
using Microsoft.Win32;
using System.Windows.Forms;
namespace AxZTVXSuite
{
	public class IUnArjXEvents_OnNextVolumeEvent
	{
		public string volumeName;
		public int	volumeID;
		public bool fExists;
		public bool cancel;
		
		public IUnArjXEvents_OnNextVolumeEvent(string volumeName, int volumeID, bool fExists, bool cancel)
		{
			this.volumeName = volumeName;
			this.volumeID = volumeID;
			this.fExists = fExists;
			this.cancel = cancel;
		}
	}
}
