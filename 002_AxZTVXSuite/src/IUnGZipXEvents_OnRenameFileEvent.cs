/*
 * Carries a file name and a new file name as public, writable strings set by the constructor.
 */
namespace AxZTVXSuite
{
	public class IUnGZipXEvents_OnRenameFileEvent
	{
		public string fileName;

		public string newFileName;

		public IUnGZipXEvents_OnRenameFileEvent(string fileName, string newFileName)
		{
			this.fileName = fileName;
			this.newFileName = newFileName;
		}
	}
}
