/*
 * Pairs a volume name with a cancel flag; the constructor copies both into public fields that
 * remain writable.
 */
namespace AxZTVXSuite {
    
    
    public class IZipKeyXEvents_OnGetZipNextDiskEvent {
        
        public string volumeName;
        
        public bool cancel;
        
        public IZipKeyXEvents_OnGetZipNextDiskEvent(string volumeName, bool cancel) {
            this.volumeName = volumeName;
            this.cancel = cancel;
        }
    }
}
