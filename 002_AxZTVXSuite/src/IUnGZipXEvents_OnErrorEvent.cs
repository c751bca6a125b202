/*
 * Bundles three strings and an integer code describing an error, stored as public fields that the
 * constructor fills in argument order.
 */
namespace AxZTVXSuite
{
	public class IUnGZipXEvents_OnErrorEvent
	{
		public string fileName;

		public string extendedMsg;

		public string volumeID;

		public int eCode;

		public IUnGZipXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
		{
			this.fileName = fileName;
			this.extendedMsg = extendedMsg;
			this.volumeID = volumeID;
			this.eCode = eCode;
		}
	}
}
