/*
 * Holds a file name, a second name, a size, a date and an overwrite mode from the ZTVXSuite
 * library, all set by the constructor.
 */
using System;
using ZTVXSuite;

namespace AxZTVXSuite
{
	public class IUnGZipXEvents_OnFileExistsEvent
	{
		public string fileName;

		public string newFileName;

		public int fSize;

		public DateTime fDate;

		/// <summary>
		/// Public and not readonly, so any holder of this object can change it after construction.
		/// </summary>
		public ztvOverwriteMode overwriteMode;

		public IUnGZipXEvents_OnFileExistsEvent(string fileName, string newFileName, int fSize, DateTime fDate, ztvOverwriteMode overwriteMode)
		{
			this.fileName = fileName;
			this.newFileName = newFileName;
			this.fSize = fSize;
			this.fDate = fDate;
			this.overwriteMode = overwriteMode;
		}
	}
}
