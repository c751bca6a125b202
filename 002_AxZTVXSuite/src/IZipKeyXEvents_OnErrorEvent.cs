/*
 * Groups error details, namely a file name, an extended message, a volume ID and an integer code,
 * each stored as given, null included.
 */
namespace AxZTVXSuite {
    
    
    public class IZipKeyXEvents_OnErrorEvent {
        
        public string fileName;
        
        public string extendedMsg;
        
        /// <summary>
        /// Kept as a string here, unlike the int volumeID in IZipKeyXEvents_OnNextVolumeEvent.
        /// </summary>
        public string volumeID;
        
        public int eCode;
        
        public IZipKeyXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode) {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }
}
