/*
 * Pairs a file name with a boolean flag; the constructor sets both, and both stay publicly
 * writable.
 */
namespace AxZTVXSuite
{
	public class IUnGZipXEvents_OnNestedTarFileEvent
	{
		public string fileName;

		public bool doUnTar;

		public IUnGZipXEvents_OnNestedTarFileEvent(string fileName, bool doUnTar)
		{
			this.fileName = fileName;
			this.doUnTar = doUnTar;
		}
	}
}
