/*
 * Pairs a file name with a boolean flag, both copied in through the constructor and left as public
 * fields.
 */
namespace AxZTVXSuite
{
	public class IUnGZipXEvents_OnEndEvent
	{
		public string fileName;

		public bool cRC_PASS;

		public IUnGZipXEvents_OnEndEvent(string fileName, bool cRC_PASS)
		{
			this.fileName = fileName;
			this.cRC_PASS = cRC_PASS;
		}
	}
}
