/*
 * Carries a volume name, a numeric volume ID, the fExists flag and a cancel flag, all copied by
 * the constructor into public fields.
 */
namespace AxZTVXSuite {
    
    
    public class IZipKeyXEvents_OnNextVolumeEvent {
        
        public string volumeName;
        
        /// <summary>
        /// An int here, whereas IZipKeyXEvents_OnErrorEvent keeps its volume ID as a string.
        /// </summary>
        public int volumeID;
        
        public bool fExists;
        
        public bool cancel;
        
        public IZipKeyXEvents_OnNextVolumeEvent(string volumeName, int volumeID, bool fExists, bool cancel) {
            this.volumeName = volumeName;
            this.volumeID = volumeID;
            this.fExists = fExists;
            this.cancel = cancel;
        }
    }
}
